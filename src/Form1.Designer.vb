Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents _B_End As System.Windows.Forms.Button
    Friend WithEvents _B_Str As System.Windows.Forms.Button
    Friend WithEvents _L01 As System.Windows.Forms.Label
    Friend WithEvents _TT As System.Windows.Forms.ToolTip
    Friend WithEvents _UD_Split As ElbeVio.ElbeVio
    Friend WithEvents _P_Top As System.Windows.Forms.Panel
    Friend WithEvents _FBDlg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents _RB_Chr As System.Windows.Forms.RadioButton
    Friend WithEvents _RB_NL As System.Windows.Forms.RadioButton
    Friend WithEvents _L02 As System.Windows.Forms.Label
    Friend WithEvents _TB_Dst As System.Windows.Forms.TextBox
    Friend WithEvents _L03 As System.Windows.Forms.Label
    Friend WithEvents _UD_OutLen As ElbeVio.ElbeVio
    Friend WithEvents _L04 As System.Windows.Forms.Label
    Friend WithEvents _TB_Src As System.Windows.Forms.TextBox
    Friend WithEvents _TB_Chr As System.Windows.Forms.TextBox
    Friend WithEvents _LB_Files As System.Windows.Forms.ListBox
    Friend WithEvents _L06 As System.Windows.Forms.Label
    Friend WithEvents _TB_Ext As System.Windows.Forms.TextBox
    Friend WithEvents _L_Comp As System.Windows.Forms.Label
    Friend WithEvents _Tim As System.Windows.Forms.Timer
    Friend WithEvents _L05 As System.Windows.Forms.Label

    '注: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me._B_End = New System.Windows.Forms.Button()
        Me._B_Str = New System.Windows.Forms.Button()
        Me._L01 = New System.Windows.Forms.Label()
        Me._P_Top = New System.Windows.Forms.Panel()
        Me._TB_Ext = New System.Windows.Forms.TextBox()
        Me._TB_Dst = New System.Windows.Forms.TextBox()
        Me._TB_Src = New System.Windows.Forms.TextBox()
        Me._UD_OutLen = New ElbeVio.ElbeVio()
        Me._TB_Chr = New System.Windows.Forms.TextBox()
        Me._RB_Chr = New System.Windows.Forms.RadioButton()
        Me._RB_NL = New System.Windows.Forms.RadioButton()
        Me._UD_Split = New ElbeVio.ElbeVio()
        Me._L04 = New System.Windows.Forms.Label()
        Me._L02 = New System.Windows.Forms.Label()
        Me._L05 = New System.Windows.Forms.Label()
        Me._L06 = New System.Windows.Forms.Label()
        Me._L03 = New System.Windows.Forms.Label()
        Me._TT = New System.Windows.Forms.ToolTip(Me.components)
        Me._FBDlg = New System.Windows.Forms.FolderBrowserDialog()
        Me._LB_Files = New System.Windows.Forms.ListBox()
        Me._L_Comp = New System.Windows.Forms.Label()
        Me._Tim = New System.Windows.Forms.Timer(Me.components)
        Me._P_Top.SuspendLayout()
        Me.SuspendLayout()
        '
        '_B_End
        '
        Me._B_End.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_End.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._B_End.Location = New System.Drawing.Point(490, 4)
        Me._B_End.Name = "_B_End"
        Me._B_End.Size = New System.Drawing.Size(54, 20)
        Me._B_End.TabIndex = 21
        Me._B_End.Text = "終了"
        '
        '_B_Str
        '
        Me._B_Str.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._B_Str.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._B_Str.Location = New System.Drawing.Point(437, 4)
        Me._B_Str.Name = "_B_Str"
        Me._B_Str.Size = New System.Drawing.Size(54, 20)
        Me._B_Str.TabIndex = 20
        Me._B_Str.Text = "開始"
        '
        '_L01
        '
        Me._L01.AutoSize = True
        Me._L01.Location = New System.Drawing.Point(53, 5)
        Me._L01.Name = "_L01"
        Me._L01.Size = New System.Drawing.Size(51, 12)
        Me._L01.TabIndex = 9
        Me._L01.Text = "個以上の"
        '
        '_P_Top
        '
        Me._P_Top.BackColor = System.Drawing.SystemColors.Control
        Me._P_Top.Controls.Add(Me._TB_Ext)
        Me._P_Top.Controls.Add(Me._TB_Dst)
        Me._P_Top.Controls.Add(Me._TB_Src)
        Me._P_Top.Controls.Add(Me._UD_OutLen)
        Me._P_Top.Controls.Add(Me._TB_Chr)
        Me._P_Top.Controls.Add(Me._RB_Chr)
        Me._P_Top.Controls.Add(Me._RB_NL)
        Me._P_Top.Controls.Add(Me._B_End)
        Me._P_Top.Controls.Add(Me._UD_Split)
        Me._P_Top.Controls.Add(Me._B_Str)
        Me._P_Top.Controls.Add(Me._L01)
        Me._P_Top.Controls.Add(Me._L04)
        Me._P_Top.Controls.Add(Me._L02)
        Me._P_Top.Controls.Add(Me._L05)
        Me._P_Top.Controls.Add(Me._L06)
        Me._P_Top.Controls.Add(Me._L03)
        Me._P_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me._P_Top.Location = New System.Drawing.Point(0, 0)
        Me._P_Top.Name = "_P_Top"
        Me._P_Top.Size = New System.Drawing.Size(546, 50)
        Me._P_Top.TabIndex = 23
        '
        '_TB_Ext
        '
        Me._TB_Ext.Location = New System.Drawing.Point(502, 27)
        Me._TB_Ext.MaxLength = 4
        Me._TB_Ext.Name = "_TB_Ext"
        Me._TB_Ext.Size = New System.Drawing.Size(29, 19)
        Me._TB_Ext.TabIndex = 8
        Me._TB_Ext.Text = "txt"
        Me._TB_Ext.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_TB_Dst
        '
        Me._TB_Dst.Location = New System.Drawing.Point(283, 27)
        Me._TB_Dst.Name = "_TB_Dst"
        Me._TB_Dst.Size = New System.Drawing.Size(178, 19)
        Me._TB_Dst.TabIndex = 7
        '
        '_TB_Src
        '
        Me._TB_Src.Location = New System.Drawing.Point(55, 27)
        Me._TB_Src.Name = "_TB_Src"
        Me._TB_Src.Size = New System.Drawing.Size(178, 19)
        Me._TB_Src.TabIndex = 6
        '
        '_UD_OutLen
        '
        Me._UD_OutLen.AddButtonColor = System.Drawing.Color.Gainsboro
        Me._UD_OutLen.AllowKeyInput = True
        Me._UD_OutLen.AutoIncrement = True
        Me._UD_OutLen.BackColor = System.Drawing.SystemColors.Window
        Me._UD_OutLen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._UD_OutLen.CulletPositionOnEnter = ElbeVio.ElbeVio.ENumCulletPosOnEnter.ALL
        Me._UD_OutLen.DecimalPlaces = 0
        Me._UD_OutLen.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._UD_OutLen.ForeColor = System.Drawing.SystemColors.WindowText
        Me._UD_OutLen.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._UD_OutLen.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_OutLen.InputType = ElbeVio.ElbeVio.EnumInputType.Numeric
        Me._UD_OutLen.InsertMode = True
        Me._UD_OutLen.IntDate = 0
        Me._UD_OutLen.IntTime = 0
        Me._UD_OutLen.Location = New System.Drawing.Point(356, 0)
        Me._UD_OutLen.Margin = New System.Windows.Forms.Padding(0)
        Me._UD_OutLen.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me._UD_OutLen.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_OutLen.Name = "_UD_OutLen"
        Me._UD_OutLen.PaddingZeroLength = 0
        Me._UD_OutLen.Preset = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_OutLen.SelectionColor = System.Drawing.Color.RoyalBlue
        Me._UD_OutLen.Size = New System.Drawing.Size(51, 23)
        Me._UD_OutLen.SubButtonColor = System.Drawing.Color.Gray
        Me._UD_OutLen.TabIndex = 5
        Me._UD_OutLen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._UD_OutLen.ThousandsSeparator = False
        Me._UD_OutLen.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me._UD_OutLen.ValueOnEnter = ElbeVio.ElbeVio.ENumValueOnEnter.DIRECT_INPUT
        '
        '_TB_Chr
        '
        Me._TB_Chr.Enabled = False
        Me._TB_Chr.Location = New System.Drawing.Point(198, 2)
        Me._TB_Chr.MaxLength = 1
        Me._TB_Chr.Name = "_TB_Chr"
        Me._TB_Chr.Size = New System.Drawing.Size(24, 19)
        Me._TB_Chr.TabIndex = 4
        '
        '_RB_Chr
        '
        Me._RB_Chr.AutoSize = True
        Me._RB_Chr.Location = New System.Drawing.Point(151, 3)
        Me._RB_Chr.Name = "_RB_Chr"
        Me._RB_Chr.Size = New System.Drawing.Size(47, 16)
        Me._RB_Chr.TabIndex = 3
        Me._RB_Chr.Text = "文字"
        Me._RB_Chr.UseVisualStyleBackColor = True
        '
        '_RB_NL
        '
        Me._RB_NL.AutoSize = True
        Me._RB_NL.Checked = True
        Me._RB_NL.Location = New System.Drawing.Point(104, 3)
        Me._RB_NL.Name = "_RB_NL"
        Me._RB_NL.Size = New System.Drawing.Size(47, 16)
        Me._RB_NL.TabIndex = 2
        Me._RB_NL.TabStop = True
        Me._RB_NL.Text = "改行"
        Me._RB_NL.UseVisualStyleBackColor = True
        '
        '_UD_Split
        '
        Me._UD_Split.AddButtonColor = System.Drawing.Color.Gainsboro
        Me._UD_Split.AllowKeyInput = True
        Me._UD_Split.AutoIncrement = True
        Me._UD_Split.BackColor = System.Drawing.SystemColors.Window
        Me._UD_Split.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._UD_Split.CulletPositionOnEnter = ElbeVio.ElbeVio.ENumCulletPosOnEnter.ALL
        Me._UD_Split.DecimalPlaces = 0
        Me._UD_Split.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._UD_Split.ForeColor = System.Drawing.SystemColors.WindowText
        Me._UD_Split.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._UD_Split.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_Split.InputType = ElbeVio.ElbeVio.EnumInputType.Numeric
        Me._UD_Split.InsertMode = True
        Me._UD_Split.IntDate = 0
        Me._UD_Split.IntTime = 0
        Me._UD_Split.Location = New System.Drawing.Point(2, 0)
        Me._UD_Split.Margin = New System.Windows.Forms.Padding(0)
        Me._UD_Split.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me._UD_Split.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me._UD_Split.Name = "_UD_Split"
        Me._UD_Split.PaddingZeroLength = 0
        Me._UD_Split.Preset = New Decimal(New Integer() {0, 0, 0, 0})
        Me._UD_Split.SelectionColor = System.Drawing.Color.RoyalBlue
        Me._UD_Split.Size = New System.Drawing.Size(51, 23)
        Me._UD_Split.SubButtonColor = System.Drawing.Color.Gray
        Me._UD_Split.TabIndex = 1
        Me._UD_Split.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._UD_Split.ThousandsSeparator = False
        Me._UD_Split.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me._UD_Split.ValueOnEnter = ElbeVio.ElbeVio.ENumValueOnEnter.DIRECT_INPUT
        '
        '_L04
        '
        Me._L04.AutoSize = True
        Me._L04.Location = New System.Drawing.Point(3, 30)
        Me._L04.Name = "_L04"
        Me._L04.Size = New System.Drawing.Size(52, 12)
        Me._L04.TabIndex = 29
        Me._L04.Text = "読込み元"
        '
        '_L02
        '
        Me._L02.AutoSize = True
        Me._L02.Location = New System.Drawing.Point(222, 5)
        Me._L02.Name = "_L02"
        Me._L02.Size = New System.Drawing.Size(39, 12)
        Me._L02.TabIndex = 24
        Me._L02.Text = "で分割"
        '
        '_L05
        '
        Me._L05.AutoSize = True
        Me._L05.Location = New System.Drawing.Point(233, 30)
        Me._L05.Name = "_L05"
        Me._L05.Size = New System.Drawing.Size(50, 12)
        Me._L05.TabIndex = 30
        Me._L05.Text = "書出し先"
        '
        '_L06
        '
        Me._L06.AutoSize = True
        Me._L06.Location = New System.Drawing.Point(461, 30)
        Me._L06.Name = "_L06"
        Me._L06.Size = New System.Drawing.Size(41, 12)
        Me._L06.TabIndex = 32
        Me._L06.Text = "拡張子"
        '
        '_L03
        '
        Me._L03.AutoSize = True
        Me._L03.Location = New System.Drawing.Point(273, 5)
        Me._L03.Name = "_L03"
        Me._L03.Size = New System.Drawing.Size(83, 12)
        Me._L03.TabIndex = 25
        Me._L03.Text = "ナンバリング桁数"
        '
        '_LB_Files
        '
        Me._LB_Files.BackColor = System.Drawing.Color.White
        Me._LB_Files.Dock = System.Windows.Forms.DockStyle.Fill
        Me._LB_Files.FormattingEnabled = True
        Me._LB_Files.HorizontalScrollbar = True
        Me._LB_Files.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._LB_Files.IntegralHeight = False
        Me._LB_Files.ItemHeight = 12
        Me._LB_Files.Location = New System.Drawing.Point(0, 50)
        Me._LB_Files.MultiColumn = True
        Me._LB_Files.Name = "_LB_Files"
        Me._LB_Files.ScrollAlwaysVisible = True
        Me._LB_Files.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me._LB_Files.Size = New System.Drawing.Size(546, 249)
        Me._LB_Files.Sorted = True
        Me._LB_Files.TabIndex = 9
        '
        '_L_Comp
        '
        Me._L_Comp.AutoSize = True
        Me._L_Comp.BackColor = System.Drawing.Color.Transparent
        Me._L_Comp.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._L_Comp.ForeColor = System.Drawing.Color.Blue
        Me._L_Comp.Location = New System.Drawing.Point(143, 138)
        Me._L_Comp.Name = "_L_Comp"
        Me._L_Comp.Size = New System.Drawing.Size(266, 48)
        Me._L_Comp.TabIndex = 24
        Me._L_Comp.Text = "完了しました"
        Me._L_Comp.Visible = False
        '
        '_Tim
        '
        Me._Tim.Interval = 3000
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(546, 299)
        Me.Controls.Add(Me._L_Comp)
        Me.Controls.Add(Me._LB_Files)
        Me.Controls.Add(Me._P_Top)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 300)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BelvaraSplitter"
        Me._P_Top.ResumeLayout(False)
        Me._P_Top.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
