<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.txtA0 = New Cynenia.CustomControl.clsByteTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnA1 = New System.Windows.Forms.Button()
        Me.txtA1 = New Cynenia.CustomControl.clsByteTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtA2 = New Cynenia.CustomControl.clsByteTextBox()
        Me.btnA2 = New System.Windows.Forms.Button()
        Me.btnA3 = New System.Windows.Forms.Button()
        Me.txtA3 = New Cynenia.CustomControl.clsByteTextBox()
        Me.btnB3 = New System.Windows.Forms.Button()
        Me.txtB3 = New Cynenia.CustomControl.clsByteTextBox()
        Me.btnB2 = New System.Windows.Forms.Button()
        Me.txtB2 = New Cynenia.CustomControl.clsByteTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtB1 = New Cynenia.CustomControl.clsByteTextBox()
        Me.btnB1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtB0 = New Cynenia.CustomControl.clsByteTextBox()
        Me.cboA = New System.Windows.Forms.ComboBox()
        Me.lblEnabledA = New System.Windows.Forms.Label()
        Me.btnA4 = New System.Windows.Forms.Button()
        Me.btnB4 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboB = New System.Windows.Forms.ComboBox()
        Me.btnSampleEnd = New System.Windows.Forms.Button()
        Me.btnC4 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboC = New System.Windows.Forms.ComboBox()
        Me.btnC3 = New System.Windows.Forms.Button()
        Me.txtC3 = New Cynenia.CustomControl.clsByteTextBox()
        Me.btnC2 = New System.Windows.Forms.Button()
        Me.txtC2 = New Cynenia.CustomControl.clsByteTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtC1 = New Cynenia.CustomControl.clsByteTextBox()
        Me.btnC1 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtC0 = New Cynenia.CustomControl.clsByteTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'txtA0
        '
        Me.txtA0.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtA0.EnterKeyNextControlFocus = True
        Me.txtA0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtA0.GotFocusAllSelect = True
        Me.txtA0.GotFocusBackColor = System.Drawing.Color.Yellow
        Me.txtA0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtA0.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtA0.Location = New System.Drawing.Point(400, 176)
        Me.txtA0.LostFocusBackColor = System.Drawing.Color.Pink
        Me.txtA0.MaxLength = 10
        Me.txtA0.Name = "txtA0"
        Me.txtA0.Size = New System.Drawing.Size(500, 23)
        Me.txtA0.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(356, 124)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btnA1
        '
        Me.btnA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnA1.Location = New System.Drawing.Point(400, 104)
        Me.btnA1.Name = "btnA1"
        Me.btnA1.Size = New System.Drawing.Size(128, 68)
        Me.btnA1.TabIndex = 12
        Me.btnA1.TabStop = False
        Me.btnA1.Text = "↓"
        Me.btnA1.UseVisualStyleBackColor = True
        '
        'txtA1
        '
        Me.txtA1.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtA1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtA1.GotFocusBackColor = System.Drawing.Color.White
        Me.txtA1.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtA1.Location = New System.Drawing.Point(400, 76)
        Me.txtA1.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtA1.Name = "txtA1"
        Me.txtA1.Size = New System.Drawing.Size(128, 23)
        Me.txtA1.TabIndex = 1
        Me.txtA1.TabStop = False
        Me.txtA1.Text = "1234567890ABCD"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(372, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "→"
        '
        'txtA2
        '
        Me.txtA2.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtA2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtA2.GotFocusBackColor = System.Drawing.Color.White
        Me.txtA2.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtA2.Location = New System.Drawing.Point(532, 76)
        Me.txtA2.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtA2.Name = "txtA2"
        Me.txtA2.Size = New System.Drawing.Size(128, 23)
        Me.txtA2.TabIndex = 2
        Me.txtA2.TabStop = False
        Me.txtA2.Text = "サンプルです"
        '
        'btnA2
        '
        Me.btnA2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnA2.Location = New System.Drawing.Point(532, 104)
        Me.btnA2.Name = "btnA2"
        Me.btnA2.Size = New System.Drawing.Size(128, 68)
        Me.btnA2.TabIndex = 13
        Me.btnA2.TabStop = False
        Me.btnA2.Text = "↓"
        Me.btnA2.UseVisualStyleBackColor = True
        '
        'btnA3
        '
        Me.btnA3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnA3.Location = New System.Drawing.Point(664, 104)
        Me.btnA3.Name = "btnA3"
        Me.btnA3.Size = New System.Drawing.Size(128, 68)
        Me.btnA3.TabIndex = 14
        Me.btnA3.TabStop = False
        Me.btnA3.Text = "↓"
        Me.btnA3.UseVisualStyleBackColor = True
        '
        'txtA3
        '
        Me.txtA3.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtA3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtA3.GotFocusBackColor = System.Drawing.Color.White
        Me.txtA3.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtA3.Location = New System.Drawing.Point(664, 76)
        Me.txtA3.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtA3.Name = "txtA3"
        Me.txtA3.Size = New System.Drawing.Size(128, 23)
        Me.txtA3.TabIndex = 3
        Me.txtA3.TabStop = False
        Me.txtA3.Text = "123456789あい"
        '
        'btnB3
        '
        Me.btnB3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnB3.Location = New System.Drawing.Point(664, 276)
        Me.btnB3.Name = "btnB3"
        Me.btnB3.Size = New System.Drawing.Size(128, 40)
        Me.btnB3.TabIndex = 20
        Me.btnB3.TabStop = False
        Me.btnB3.Text = "↓"
        Me.btnB3.UseVisualStyleBackColor = True
        '
        'txtB3
        '
        Me.txtB3.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtB3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtB3.GotFocusBackColor = System.Drawing.Color.White
        Me.txtB3.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtB3.Location = New System.Drawing.Point(664, 228)
        Me.txtB3.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtB3.Multiline = True
        Me.txtB3.Name = "txtB3"
        Me.txtB3.Size = New System.Drawing.Size(128, 43)
        Me.txtB3.TabIndex = 8
        Me.txtB3.TabStop = False
        Me.txtB3.Text = "12345678" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9あい"
        '
        'btnB2
        '
        Me.btnB2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnB2.Location = New System.Drawing.Point(532, 276)
        Me.btnB2.Name = "btnB2"
        Me.btnB2.Size = New System.Drawing.Size(128, 40)
        Me.btnB2.TabIndex = 19
        Me.btnB2.TabStop = False
        Me.btnB2.Text = "↓"
        Me.btnB2.UseVisualStyleBackColor = True
        '
        'txtB2
        '
        Me.txtB2.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtB2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtB2.GotFocusBackColor = System.Drawing.Color.White
        Me.txtB2.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtB2.Location = New System.Drawing.Point(532, 228)
        Me.txtB2.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtB2.Multiline = True
        Me.txtB2.Name = "txtB2"
        Me.txtB2.Size = New System.Drawing.Size(128, 43)
        Me.txtB2.TabIndex = 7
        Me.txtB2.TabStop = False
        Me.txtB2.Text = "サンプル" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "です"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(372, 356)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "→"
        '
        'txtB1
        '
        Me.txtB1.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtB1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtB1.GotFocusBackColor = System.Drawing.Color.White
        Me.txtB1.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtB1.Location = New System.Drawing.Point(400, 228)
        Me.txtB1.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtB1.Multiline = True
        Me.txtB1.Name = "txtB1"
        Me.txtB1.Size = New System.Drawing.Size(128, 43)
        Me.txtB1.TabIndex = 6
        Me.txtB1.TabStop = False
        Me.txtB1.Text = "12345" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "67890" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ABCD"
        '
        'btnB1
        '
        Me.btnB1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnB1.Location = New System.Drawing.Point(400, 276)
        Me.btnB1.Name = "btnB1"
        Me.btnB1.Size = New System.Drawing.Size(128, 40)
        Me.btnB1.TabIndex = 18
        Me.btnB1.TabStop = False
        Me.btnB1.Text = "↓"
        Me.btnB1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 228)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(5)
        Me.Label4.Size = New System.Drawing.Size(356, 148)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'txtB0
        '
        Me.txtB0.EnabledFalseBackColor = System.Drawing.Color.Gray
        Me.txtB0.EnterKeyNextControlFocus = True
        Me.txtB0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtB0.GotFocusAllSelect = True
        Me.txtB0.GotFocusBackColor = System.Drawing.Color.Yellow
        Me.txtB0.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtB0.Location = New System.Drawing.Point(400, 324)
        Me.txtB0.LostFocusBackColor = System.Drawing.Color.Pink
        Me.txtB0.MaxLength = 10
        Me.txtB0.Multiline = True
        Me.txtB0.Name = "txtB0"
        Me.txtB0.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtB0.Size = New System.Drawing.Size(504, 47)
        Me.txtB0.TabIndex = 10
        '
        'cboA
        '
        Me.cboA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboA.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboA.FormattingEnabled = True
        Me.cboA.Location = New System.Drawing.Point(796, 104)
        Me.cboA.Name = "cboA"
        Me.cboA.Size = New System.Drawing.Size(104, 24)
        Me.cboA.TabIndex = 4
        Me.cboA.TabStop = False
        '
        'lblEnabledA
        '
        Me.lblEnabledA.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblEnabledA.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblEnabledA.Location = New System.Drawing.Point(796, 76)
        Me.lblEnabledA.Name = "lblEnabledA"
        Me.lblEnabledA.Size = New System.Drawing.Size(104, 24)
        Me.lblEnabledA.TabIndex = 15
        Me.lblEnabledA.Text = "Enabled"
        Me.lblEnabledA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnA4
        '
        Me.btnA4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnA4.Location = New System.Drawing.Point(796, 132)
        Me.btnA4.Name = "btnA4"
        Me.btnA4.Size = New System.Drawing.Size(104, 40)
        Me.btnA4.TabIndex = 16
        Me.btnA4.TabStop = False
        Me.btnA4.Text = "↓"
        Me.btnA4.UseVisualStyleBackColor = True
        '
        'btnB4
        '
        Me.btnB4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnB4.Location = New System.Drawing.Point(796, 284)
        Me.btnB4.Name = "btnB4"
        Me.btnB4.Size = New System.Drawing.Size(104, 32)
        Me.btnB4.TabIndex = 22
        Me.btnB4.TabStop = False
        Me.btnB4.Text = "↓"
        Me.btnB4.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(796, 228)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 24)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Enabled"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboB
        '
        Me.cboB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboB.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboB.FormattingEnabled = True
        Me.cboB.Location = New System.Drawing.Point(796, 256)
        Me.cboB.Name = "cboB"
        Me.cboB.Size = New System.Drawing.Size(104, 24)
        Me.cboB.TabIndex = 9
        Me.cboB.TabStop = False
        '
        'btnSampleEnd
        '
        Me.btnSampleEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSampleEnd.Location = New System.Drawing.Point(12, 8)
        Me.btnSampleEnd.Name = "btnSampleEnd"
        Me.btnSampleEnd.Size = New System.Drawing.Size(148, 36)
        Me.btnSampleEnd.TabIndex = 0
        Me.btnSampleEnd.TabStop = False
        Me.btnSampleEnd.Text = "サンプル終了"
        Me.btnSampleEnd.UseVisualStyleBackColor = True
        '
        'btnC4
        '
        Me.btnC4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnC4.Location = New System.Drawing.Point(796, 460)
        Me.btnC4.Name = "btnC4"
        Me.btnC4.Size = New System.Drawing.Size(104, 32)
        Me.btnC4.TabIndex = 35
        Me.btnC4.TabStop = False
        Me.btnC4.Text = "↓"
        Me.btnC4.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(796, 404)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 24)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Enabled"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboC
        '
        Me.cboC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboC.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboC.FormattingEnabled = True
        Me.cboC.Location = New System.Drawing.Point(796, 432)
        Me.cboC.Name = "cboC"
        Me.cboC.Size = New System.Drawing.Size(104, 24)
        Me.cboC.TabIndex = 28
        Me.cboC.TabStop = False
        '
        'btnC3
        '
        Me.btnC3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnC3.Location = New System.Drawing.Point(664, 452)
        Me.btnC3.Name = "btnC3"
        Me.btnC3.Size = New System.Drawing.Size(128, 40)
        Me.btnC3.TabIndex = 33
        Me.btnC3.TabStop = False
        Me.btnC3.Text = "↓"
        Me.btnC3.UseVisualStyleBackColor = True
        '
        'txtC3
        '
        Me.txtC3.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtC3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtC3.GotFocusBackColor = System.Drawing.Color.White
        Me.txtC3.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtC3.Location = New System.Drawing.Point(664, 404)
        Me.txtC3.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtC3.Multiline = True
        Me.txtC3.Name = "txtC3"
        Me.txtC3.Size = New System.Drawing.Size(128, 43)
        Me.txtC3.TabIndex = 27
        Me.txtC3.TabStop = False
        Me.txtC3.Text = "12345678" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "9あい"
        '
        'btnC2
        '
        Me.btnC2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnC2.Location = New System.Drawing.Point(532, 452)
        Me.btnC2.Name = "btnC2"
        Me.btnC2.Size = New System.Drawing.Size(128, 40)
        Me.btnC2.TabIndex = 32
        Me.btnC2.TabStop = False
        Me.btnC2.Text = "↓"
        Me.btnC2.UseVisualStyleBackColor = True
        '
        'txtC2
        '
        Me.txtC2.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtC2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtC2.GotFocusBackColor = System.Drawing.Color.White
        Me.txtC2.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtC2.Location = New System.Drawing.Point(532, 404)
        Me.txtC2.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtC2.Multiline = True
        Me.txtC2.Name = "txtC2"
        Me.txtC2.Size = New System.Drawing.Size(128, 43)
        Me.txtC2.TabIndex = 26
        Me.txtC2.TabStop = False
        Me.txtC2.Text = "サンプル" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "です"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(372, 532)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 16)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "→"
        '
        'txtC1
        '
        Me.txtC1.EnabledFalseBackColor = System.Drawing.SystemColors.Control
        Me.txtC1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtC1.GotFocusBackColor = System.Drawing.Color.White
        Me.txtC1.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtC1.Location = New System.Drawing.Point(400, 404)
        Me.txtC1.LostFocusBackColor = System.Drawing.SystemColors.Window
        Me.txtC1.Multiline = True
        Me.txtC1.Name = "txtC1"
        Me.txtC1.Size = New System.Drawing.Size(128, 43)
        Me.txtC1.TabIndex = 25
        Me.txtC1.TabStop = False
        Me.txtC1.Text = "12345" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "67890" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ABCD"
        '
        'btnC1
        '
        Me.btnC1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnC1.Location = New System.Drawing.Point(400, 452)
        Me.btnC1.Name = "btnC1"
        Me.btnC1.Size = New System.Drawing.Size(128, 40)
        Me.btnC1.TabIndex = 31
        Me.btnC1.TabStop = False
        Me.btnC1.Text = "↓"
        Me.btnC1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 404)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(5)
        Me.Label8.Size = New System.Drawing.Size(356, 148)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'txtC0
        '
        Me.txtC0.AcceptsReturn = True
        Me.txtC0.EnabledFalseBackColor = System.Drawing.Color.Gray
        Me.txtC0.EnterKeyNextControlFocus = True
        Me.txtC0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtC0.GotFocusAllSelect = True
        Me.txtC0.GotFocusBackColor = System.Drawing.Color.Yellow
        Me.txtC0.InputType = Cynenia.CustomControl.clsByteTextBox.enmInputType.SBCS
        Me.txtC0.Location = New System.Drawing.Point(400, 500)
        Me.txtC0.LostFocusBackColor = System.Drawing.Color.Pink
        Me.txtC0.MaxLength = 10
        Me.txtC0.Multiline = True
        Me.txtC0.MultilineNotCrLf = True
        Me.txtC0.Name = "txtC0"
        Me.txtC0.Size = New System.Drawing.Size(500, 47)
        Me.txtC0.TabIndex = 29
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Location = New System.Drawing.Point(12, 204)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(888, 12)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(12, 380)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(888, 12)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(188, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(712, 36)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "カスタムテキストボックス(clsByteTextBox.DLL)のテスト"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Location = New System.Drawing.Point(12, 52)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(888, 12)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(916, 559)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnC4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboC)
        Me.Controls.Add(Me.btnC3)
        Me.Controls.Add(Me.txtC3)
        Me.Controls.Add(Me.btnC2)
        Me.Controls.Add(Me.txtC2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtC1)
        Me.Controls.Add(Me.btnC1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtC0)
        Me.Controls.Add(Me.btnSampleEnd)
        Me.Controls.Add(Me.btnB4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboB)
        Me.Controls.Add(Me.btnA4)
        Me.Controls.Add(Me.lblEnabledA)
        Me.Controls.Add(Me.cboA)
        Me.Controls.Add(Me.btnB3)
        Me.Controls.Add(Me.txtB3)
        Me.Controls.Add(Me.btnB2)
        Me.Controls.Add(Me.txtB2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtB1)
        Me.Controls.Add(Me.btnB1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtB0)
        Me.Controls.Add(Me.btnA3)
        Me.Controls.Add(Me.txtA3)
        Me.Controls.Add(Me.btnA2)
        Me.Controls.Add(Me.txtA2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtA1)
        Me.Controls.Add(Me.btnA1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtA0)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "カスタムテキストボックス(clsByteTextBox.DLL)のテスト"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtA0 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnA1 As System.Windows.Forms.Button
    Friend WithEvents txtA1 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtA2 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents btnA2 As System.Windows.Forms.Button
    Friend WithEvents btnA3 As System.Windows.Forms.Button
    Friend WithEvents txtA3 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents btnB3 As System.Windows.Forms.Button
    Friend WithEvents txtB3 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents btnB2 As System.Windows.Forms.Button
    Friend WithEvents txtB2 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtB1 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents btnB1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtB0 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents cboA As System.Windows.Forms.ComboBox
    Friend WithEvents lblEnabledA As System.Windows.Forms.Label
    Friend WithEvents btnA4 As System.Windows.Forms.Button
    Friend WithEvents btnB4 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboB As System.Windows.Forms.ComboBox
    Friend WithEvents btnSampleEnd As System.Windows.Forms.Button
    Friend WithEvents btnC4 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboC As System.Windows.Forms.ComboBox
    Friend WithEvents btnC3 As System.Windows.Forms.Button
    Friend WithEvents txtC3 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents btnC2 As System.Windows.Forms.Button
    Friend WithEvents txtC2 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtC1 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents btnC1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtC0 As Cynenia.CustomControl.clsByteTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

End Class
