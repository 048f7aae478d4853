' Splits each text file selected in the list box into numbered pieces, cutting wherever a run of
' separator lines reaches a set length. The text boxes, radio buttons and up-down controls only
' copy their values into fields: source and destination folders, separator text, extension, run
' length and digit count. _OutFile reads those fields when the start button is pressed.
' Double-clicking the source box fills the list through _MkList, and the start button works only
' on the items selected there. Every handler routes exceptions to _LogOut instead of letting them
' escape.
Imports System.IO
Imports System.Text


Partial Public Class Form1
    Private _SrcFile As String
    Private _DstFileBase As String
    Private _DstFile As String
    Private _SrcDir As String
    Private _DstDir As String
    Private _CutTxt As String
    Private _SrcExt As String
    Private _FmtStr As String


    ''' <summary>
    ''' Number of consecutive separator lines that ends a piece.
    ''' </summary>
    Private _CutLen As Integer
    ''' <summary>
    ''' Digit count for piece numbers; its handler also builds _FmtStr from it.
    ''' </summary>
    Private _OutLen As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Me_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles MyBase.Load

        Try
            Dim _VerStr As String

            _VerStr = "BelvaraSplitter Ver " & System.Reflection.Assembly.GetExecutingAssembly().GetName.Version.ToString()
            _VerStr = _VerStr.Substring(0, _VerStr.LastIndexOf("."))

            Me.Text = _VerStr

            _SrcDir = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            _DstDir = _SrcDir

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _B_Str_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles _B_Str.Click

        Try
            ' _OutFile catches its own exceptions, so the button is re-enabled even when a file
            ' fails.
            _B_Str.Enabled = False
            _OutFile()
            _B_Str.Enabled = True

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _B_End_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles _B_End.Click

        Try
            Me.Close()
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _UD_Split_Changed( _
        ByVal sender As Object, _
        ByVal e As ElbeVio.ValueChangedEventArgs) _
        Handles _UD_Split.ValueChanged

        Try
            _CutLen = CInt(_UD_Split.Value)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _UD_OutLen_Changed( _
        ByVal sender As Object, _
        ByVal e As ElbeVio.ValueChangedEventArgs) _
        Handles _UD_OutLen.ValueChanged

        Try
            _OutLen = CInt(_UD_OutLen.Value)
            ' Builds a zero-padding format, so an _OutLen of 3 gives "000" and piece 7 is named
            ' with "007".
            _FmtStr = StrDup(_OutLen, "0"c)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _TB_Src_DoubleClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles _TB_Src.DoubleClick

        Try
            ' A filled box is treated as a folder already chosen, and double-clicking it just
            ' re-lists; the dialog opens only when the box is blank.
            If Trim(_TB_Src.Text) = "" Then
                Me._FBDlg.SelectedPath = _SrcDir

                If Me._FBDlg.ShowDialog() = DialogResult.OK Then
                    _SrcDir = Me._FBDlg.SelectedPath
                    _TB_Src.Text = _SrcDir
                    ' The destination defaults to the source folder when none has been entered.
                    If _TB_Dst.Text = "" Then
                        _TB_Dst.Text = _SrcDir
                    End If

                    _MkList()
                End If

            Else
                _MkList()
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _TB_Dst_DoubleClick( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles _TB_Dst.DoubleClick

        Try
            If Trim(_TB_Dst.Text) = "" Then
                Me._FBDlg.SelectedPath = _DstDir

                If Me._FBDlg.ShowDialog() = DialogResult.OK Then
                    _DstDir = Me._FBDlg.SelectedPath
                    _TB_Dst.Text = _DstDir
                End If
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _TB_Src_Changed( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles _TB_Src.TextChanged

        Try
            _SrcDir = Trim(_TB_Src.Text)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _TB_Dst_Changed( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles _TB_Dst.TextChanged

        Try
            _DstDir = Trim(_TB_Dst.Text)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _TB_Chr_Changed( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles _TB_Chr.TextChanged

        Try
            _CutTxt = Trim(_TB_Chr.Text)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _TB_Ext_Changed( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles _TB_Ext.TextChanged

        Try
            _SrcExt = Trim(_TB_Ext.Text)
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _RB_Chr_Changed( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles _RB_Chr.CheckedChanged

        Try
            _TB_Chr.Enabled = _RB_Chr.Checked

            ' Here the untrimmed box text is restored, whereas the TextChanged handler stores a
            ' trimmed copy.
            If Not _TB_Chr.Text = "" AndAlso _RB_Chr.Checked Then
                _CutTxt = _TB_Chr.Text
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _RB_NL_Changed( _
        ByVal sender As Object, _
        ByVal e As EventArgs) _
        Handles _RB_NL.CheckedChanged

        Try
            If _RB_NL.Checked Then
                ' ReadLine never returns line-break characters, so in this mode no line can equal
                ' this value, and only blank lines act as separators.
                _CutTxt = vbCrLf
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _Tim_Tick( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles _Tim.Tick

        Try
            ' Stops on the first tick so the completion label shows once for one interval.
            _Tim.Stop()
            _L_Comp.Visible = False
        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _MkList()

        Dim i As Integer
        Dim _Files() As String

        Try
            _LB_Files.Items.Clear()

            If Not Directory.Exists(_SrcDir) Then
                Exit Sub
            End If

            ' The filter is built from the lower-cased extension, for example "*.txt".
            _Files = Directory.GetFiles(_SrcDir, "*." & _SrcExt.ToLower)
            For i = 0 To _Files.Length - 1
                _LB_Files.Items.Add(Path.GetFileName(_Files(i)))
            Next

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _OutFile()

        Dim _CutCount As Integer
        Dim _FileNum As Integer
        Dim _StrText As String
        Dim _RawText As String
        Dim _OutStr As String
        Dim _InFile As String

        Try
            ' Each selected file is handled on its own, with the counters and buffer reset.
            For Each _InFile In _LB_Files.SelectedItems
                _CutCount = 0
                _FileNum = 0
                _OutStr = ""

                Using sr As New StreamReader(_SrcDir & "\" & _InFile, System.Text.Encoding.GetEncoding(932))
                    While sr.Peek() >= 0
                        ' The trimmed copy makes whitespace-only lines count as blank and lets
                        ' a marker with spaces around it still match; other lines are kept as read.
                        _RawText = sr.ReadLine
                        _StrText = Trim(_RawText)

                        ' A blank line counts as a separator only in newline mode; a line equal to
                        ' the marker counts in either mode.
                        If (_RB_NL.Checked AndAlso _StrText = "") OrElse _StrText = _CutTxt Then
                            _CutCount += 1

                            ' Separators below the threshold are buffered in trimmed form, in case
                            ' the run stops short and they become ordinary content.
                            If _CutCount >= _CutLen Then
                                _FileNum += 1

                                ' Piece names add the padded number before the extension, so
                                ' "a.txt" with _FmtStr "000" gives "a_001.txt".
                                Me._DstFile = _DstDir & "\" & System.IO.Path.GetFileNameWithoutExtension(_InFile) & "_" & _
                                                    _FileNum.ToString(_FmtStr) & _
                                                    System.IO.Path.GetExtension(_InFile)

                                If _RB_NL.Checked Then
                                    ' Removes the separators buffered earlier in this run. Each
                                    ' blank line added vbCrLf plus nothing, 2 characters, so with
                                    ' _CutLen 3 the two earlier ones take 4 characters off.
                                    _OutStr = _OutStr.Substring(0, _OutStr.Length - (_CutLen - 1) * 2)
                                Else
                                    ' Marker lines were added as vbCrLf plus the marker, 3
                                    ' characters each for a one-character marker, so with _CutLen
                                    ' 3 this removes 6.
                                    _OutStr = _OutStr.Substring(0, _OutStr.Length - (_CutLen - 1) * 3)
                                End If

                                ' Every buffered line begins with vbCrLf, so the first two
                                ' characters are the leading break of the piece.
                                If _OutStr.Length >= 2 Then _OutStr = _OutStr.Substring(2)

                                ' Opened in append mode, so a piece whose name already exists in
                                ' the destination is extended, not replaced.
                                Using sw1 As New StreamWriter(_DstFile, True, System.Text.Encoding.GetEncoding(932))
                                    sw1.WriteLine(_OutStr)
                                End Using

                                _CutCount = 0
                                _OutStr = ""
                            Else
                                _OutStr = _OutStr & vbCrLf & _StrText
                            End If
                        Else
                            ' Any content line resets the count, so only unbroken runs of
                            ' separators can trigger a cut.
                            _CutCount = 0
                            _OutStr = _OutStr & vbCrLf & _RawText
                        End If
                    End While
                End Using

                ' Text after the last cut becomes the final piece, numbered one past the last.
                If Not _OutStr = "" Then
                    _FileNum += 1

                    Me._DstFile = _DstDir & "\" & System.IO.Path.GetFileNameWithoutExtension(_InFile) & "_" & _
                                        _FileNum.ToString(_FmtStr) & _
                                        System.IO.Path.GetExtension(_InFile)

                    If _RB_NL.Checked Then
                        ' Trailing separators that never reached the threshold are still counted
                        ' in _CutCount and are trimmed with the same 2- or 3-character sizes.
                        _OutStr = _OutStr.Substring(0, _OutStr.Length - _CutCount * 2)
                    Else
                        _OutStr = _OutStr.Substring(0, _OutStr.Length - _CutCount * 3)
                    End If

                    If _OutStr.Length >= 2 Then _OutStr = _OutStr.Substring(2)

                    Using sw2 As New StreamWriter(_DstFile, True, System.Text.Encoding.GetEncoding(932))
                        sw2.WriteLine(_OutStr)
                    End Using
                End If
            Next

            ' Shown only after all selected files are processed; an exception skips it.
            _Tim.Start()
            _L_Comp.Visible = True

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _LogOut(ByVal _OutEx As Exception)

        Dim sw As StreamWriter

        Try
            Debug.WriteLine(_OutEx.ToString())

            ' The log is opened with append off, so only the most recent exception is kept. It
            ' goes to Err.log in the current working directory.
            sw = New StreamWriter("Err.log", False, System.Text.Encoding.GetEncoding(932))
            sw.WriteLine(Now.ToString())
            sw.WriteLine(_OutEx.ToString())
            sw.Close()

        Catch ex As Exception
        End Try

    End Sub
End Class
