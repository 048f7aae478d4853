' Drives a real Form1, with the ElbeVio stand-in, as a user does.
Public Class Form1Tests
    ''' <summary>
    ''' The same encoding writes the inputs and reads the parts back, so the text compares equal.
    ''' </summary>
    Private Shared ReadOnly Sjis As Encoding = Encoding.GetEncoding(932)

    Private Shared Function NewDir() As String
        ' Each call gives a new random folder, so one test's files never show up in another test's
        ' listing.
        Dim d As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Shared Sub DoubleClick(ByVal c As Control)
        ' OnDoubleClick is protected, so reflection calls it to run the control's DoubleClick
        ' handlers as a real double-click would.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ' Sends each character as a WM_CHAR message, as typing does.
    Private Shared Sub TypeKeys(ByVal c As Control, ByVal text As String)
        Dim wndProc As Reflection.MethodInfo = c.GetType().GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each ch As Char In text
            ' Reading c.Handle creates the window handle if needed; each character becomes wParam
            ' of its own message.
            wndProc.Invoke(c, New Object() {Message.Create(c.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
        Next
    End Sub

    ' Writes memo.txt in code page 932, lists its folder with a double-click and selects it.
    Private Shared Function ReadyForm(ByVal lines() As String, ByVal dst As String) As Form1
        Dim src As String = NewDir()
        ' The trailing line ending closes the last line, so every listed line reaches the
        ' splitter.
        File.WriteAllText(Path.Combine(src, "memo.txt"), String.Join(vbCrLf, lines) & vbCrLf, Sjis)
        Dim f As New Form1()
        f.Show()
        f._TB_Src.Text = src
        f._TB_Dst.Text = dst
        DoubleClick(f._TB_Src)
        ' Index 0 is memo.txt, because the fresh folder holds no other file.
        f._LB_Files.SetSelected(0, True)
        Return f
    End Function

    Private Shared Function Part(ByVal dst As String, ByVal name As String) As String
        Return File.ReadAllText(Path.Combine(dst, name), Sjis)
    End Function

    <Fact>
    Public Sub Start_ShowsTitleWithVersion()
        Using f As New Form1()
            f.Show()
            ' ToString(3) keeps major.minor.build, for example 1.2.3 from 1.2.3.4.
            Assert.Equal("BelvaraSplitter Ver " & GetType(Form1).Assembly.GetName().Version.ToString(3), f.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOnSource_ListsFilesWithExtension()
        Dim src As String = NewDir()
        File.WriteAllText(Path.Combine(src, "メモ.txt"), "本文", Sjis)
        File.WriteAllText(Path.Combine(src, "other.csv"), "x", Sjis)
        Using f As New Form1()
            f.Show()
            f._TB_Src.Text = src
            DoubleClick(f._TB_Src)
            ' By default only .txt files are listed, and the non-ASCII name checks that such names
            ' come through intact.
            Assert.Equal(New Object() {"メモ.txt"}, f._LB_Files.Items.Cast(Of Object)().ToArray())

            ' The extension box takes a typed extension of more than one character.
            f._TB_Ext.Text = ""
            TypeKeys(f._TB_Ext, "csv")
            DoubleClick(f._TB_Src)
            Assert.Equal(New Object() {"other.csv"}, f._LB_Files.Items.Cast(Of Object)().ToArray())

            ' A folder that does not exist empties the list rather than failing.
            f._TB_Src.Text = Path.Combine(src, "missing")
            DoubleClick(f._TB_Src)
            Assert.Empty(f._LB_Files.Items)
        End Using
    End Sub

    <Fact>
    Public Sub Start_SplitsAtRunsOfBlankLines_AndAppendsOnSecondStart()
        Dim dst As String = NewDir()
        Using f As Form1 = ReadyForm(New String() {"一行目", "", "", "", "二つ目", "", "", "続き", "  ", "", "", "三つ目"}, dst)
            f._B_Str.PerformClick()
            Assert.Equal("一行目" & Environment.NewLine, Part(dst, "memo_001.txt"))
            ' The two-line blank run stays inside the part; the whitespace-only line plus two
            ' empty lines count as a three-line run and split.
            Assert.Equal("二つ目" & vbCrLf & vbCrLf & vbCrLf & "続き" & Environment.NewLine, Part(dst, "memo_002.txt"))
            Assert.Equal("三つ目" & Environment.NewLine, Part(dst, "memo_003.txt"))
            Assert.Equal(3, Directory.GetFiles(dst).Length)

            f._B_Str.PerformClick()
            ' A second start appends to existing parts instead of replacing them.
            Assert.Equal("一行目" & Environment.NewLine & "一行目" & Environment.NewLine, Part(dst, "memo_001.txt"))
        End Using

        ' A run at the start and a longer run at the end each leave an empty part; indentation stays.
        dst = NewDir()
        Using f As Form1 = ReadyForm(New String() {"", "", "", "  字下げ", "", "", "", "", ""}, dst)
            f._B_Str.PerformClick()
            ' The leading run yields an empty first part written as one line ending; the five
            ' trailing blanks give a single empty part, memo_003.
            Assert.Equal(Environment.NewLine, Part(dst, "memo_001.txt"))
            Assert.Equal("  字下げ" & Environment.NewLine, Part(dst, "memo_002.txt"))
            Assert.Equal(Environment.NewLine, Part(dst, "memo_003.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Start_SplitsAtRunsOfMarkerLines_WithOtherCountAndDigits()
        Dim dst As String = NewDir()
        Using f As Form1 = ReadyForm(New String() {"あ", "", "", "#", " # ", "い", "#", "う"}, dst)
            f._RB_Chr.Checked = True
            f._TB_Chr.Text = "#"
            f._UD_Split.Value = 2
            f._UD_OutLen.Value = 4
            f._B_Str.PerformClick()
            ' With marker mode on, blank lines are plain text; "#" and " # " form a two-line
            ' marker run, so spaces around the marker are ignored.
            Assert.Equal("あ" & vbCrLf & vbCrLf & Environment.NewLine, Part(dst, "memo_0001.txt"))
            ' A single "#" is shorter than the split count of 2 and is kept; four digits give
            ' names like memo_0001.
            Assert.Equal("い" & vbCrLf & "#" & vbCrLf & "う" & Environment.NewLine, Part(dst, "memo_0002.txt"))
            Assert.Equal(2, Directory.GetFiles(dst).Length)
        End Using
    End Sub

    <Fact>
    Public Sub Start_ShowsCompletionNotice_UntilTimerTick()
        Using f As New Form1()
            f.Show()
            f._B_Str.PerformClick()
            Assert.True(f._L_Comp.Visible)
            Dim until As Date = Now.AddSeconds(5)
            ' DoEvents pumps the message queue so the form's timer can tick; the five-second
            ' deadline keeps a broken timer from hanging the test.
            While f._L_Comp.Visible AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            End While
            Assert.False(f._L_Comp.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Quit_ClosesForm()
        Dim f As New Form1()
        f.Show()
        f._B_End.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Start_WithMissingOutputFolder_WritesErrLogOnly()
        Dim cwd As String = Environment.CurrentDirectory
        Dim dir As String = NewDir()
        ' Err.log is expected in the current directory, so the test points it at a fresh folder
        ' and restores it in Finally, because the setting is process-wide.
        Environment.CurrentDirectory = dir
        Try
            Using f As Form1 = ReadyForm(New String() {"あ", "", "", "", "い"}, Path.Combine(dir, "missing"))
                f._B_Str.PerformClick()
                Assert.Contains("DirectoryNotFoundException", File.ReadAllText(Path.Combine(dir, "Err.log"), Sjis))
                ' Only the log appears; no output folder or parts are created.
                Assert.Equal(New String() {Path.Combine(dir, "Err.log")}, Directory.GetFiles(dir))
                Assert.False(f._L_Comp.Visible)
            End Using
        Finally
            Environment.CurrentDirectory = cwd
        End Try
    End Sub
End Class
