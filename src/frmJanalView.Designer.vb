<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJanalView
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Visual Studio のフォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Visual Studio のフォーム デザイナーで必要です。
    'Visual Studio のフォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn01 = New System.Windows.Forms.Button()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.lbl12 = New System.Windows.Forms.Label()
        Me.btn11 = New System.Windows.Forms.Button()
        Me.pnlDebug = New System.Windows.Forms.Panel()
        Me.btnAppend = New System.Windows.Forms.Button()
        Me.btnMakeJanal = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDir = New System.Windows.Forms.Label()
        Me.btnDir = New System.Windows.Forms.Button()
        Me.txtYYYYMM = New NnsTextBox.NnsTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTenpo = New NnsTextBox.NnsTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtReg = New NnsTextBox.NnsTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDenp = New NnsTextBox.NnsTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDayTo = New NnsTextBox.NnsTextBox()
        Me.txtDayFrom = New NnsTextBox.NnsTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDenpEnd = New NnsTextBox.NnsTextBox()
        Me.pnlFP = New System.Windows.Forms.Panel()
        Me.btn08 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btn09 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn03 = New System.Windows.Forms.Button()
        Me.pnlMask = New System.Windows.Forms.Panel()
        Me.txtKaisya = New NnsTextBox.NnsTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PdfExport1 = New DataDynamics.ActiveReports.Export.Pdf.PdfExport()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Key = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlDebug.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlFP.SuspendLayout()
        Me.pnlMask.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn01
        '
        Me.btn01.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn01.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn01.Location = New System.Drawing.Point(16, 28)
        Me.btn01.Name = "btn01"
        Me.btn01.Size = New System.Drawing.Size(68, 32)
        Me.btn01.TabIndex = 2
        Me.btn01.Tag = "1"
        Me.btn01.Text = "終了"
        Me.btn01.UseVisualStyleBackColor = True
        '
        'lbl01
        '
        Me.lbl01.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl01.BackColor = System.Drawing.Color.Silver
        Me.lbl01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl01.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl01.Location = New System.Drawing.Point(16, 8)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(68, 20)
        Me.lbl01.TabIndex = 12
        Me.lbl01.Text = "F1"
        '
        'lbl12
        '
        Me.lbl12.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl12.BackColor = System.Drawing.Color.Silver
        Me.lbl12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl12.Location = New System.Drawing.Point(684, 8)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(64, 20)
        Me.lbl12.TabIndex = 21
        Me.lbl12.Text = "F11"
        '
        'btn11
        '
        Me.btn11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn11.Location = New System.Drawing.Point(684, 28)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(68, 32)
        Me.btn11.TabIndex = 0
        Me.btn11.Tag = "11"
        Me.btn11.Text = "検索"
        Me.btn11.UseVisualStyleBackColor = True
        '
        'pnlDebug
        '
        Me.pnlDebug.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDebug.Controls.Add(Me.btnAppend)
        Me.pnlDebug.Controls.Add(Me.btnMakeJanal)
        Me.pnlDebug.Location = New System.Drawing.Point(24, 556)
        Me.pnlDebug.Name = "pnlDebug"
        Me.pnlDebug.Size = New System.Drawing.Size(256, 44)
        Me.pnlDebug.TabIndex = 24
        Me.pnlDebug.Visible = False
        '
        'btnAppend
        '
        Me.btnAppend.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnAppend.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAppend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAppend.Location = New System.Drawing.Point(136, 4)
        Me.btnAppend.Name = "btnAppend"
        Me.btnAppend.Size = New System.Drawing.Size(108, 32)
        Me.btnAppend.TabIndex = 25
        Me.btnAppend.TabStop = False
        Me.btnAppend.Tag = "1"
        Me.btnAppend.Text = "保存ジャーナルへアペンド"
        Me.btnAppend.UseVisualStyleBackColor = True
        '
        'btnMakeJanal
        '
        Me.btnMakeJanal.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnMakeJanal.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMakeJanal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMakeJanal.Location = New System.Drawing.Point(4, 4)
        Me.btnMakeJanal.Name = "btnMakeJanal"
        Me.btnMakeJanal.Size = New System.Drawing.Size(116, 32)
        Me.btnMakeJanal.TabIndex = 24
        Me.btnMakeJanal.TabStop = False
        Me.btnMakeJanal.Tag = "1"
        Me.btnMakeJanal.Text = "ジャーナルファイル作成"
        Me.btnMakeJanal.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(180, 28)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "ジャーナルファイルのフォルダ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDir
        '
        Me.lblDir.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDir.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDir.Location = New System.Drawing.Point(8, 124)
        Me.lblDir.Name = "lblDir"
        Me.lblDir.Size = New System.Drawing.Size(312, 40)
        Me.lblDir.TabIndex = 27
        Me.lblDir.Text = "C:\"
        '
        'btnDir
        '
        Me.btnDir.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnDir.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDir.Location = New System.Drawing.Point(192, 92)
        Me.btnDir.Name = "btnDir"
        Me.btnDir.Size = New System.Drawing.Size(120, 28)
        Me.btnDir.TabIndex = 29
        Me.btnDir.TabStop = False
        Me.btnDir.Tag = "1"
        Me.btnDir.Text = "フォルダーの選択 ..."
        Me.btnDir.UseVisualStyleBackColor = True
        '
        'txtYYYYMM
        '
        Me.txtYYYYMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYYYYMM.Location = New System.Drawing.Point(84, 140)
        Me.txtYYYYMM.MaxLength = 7
        Me.txtYYYYMM.Name = "txtYYYYMM"
        Me.txtYYYYMM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtYYYYMM.NnsDecimal = 0
        Me.txtYYYYMM.NnsDefault = ""
        Me.txtYYYYMM.NnsErrValue = False
        Me.txtYYYYMM.NnsExitCheck = True
        Me.txtYYYYMM.NnsFormat = ""
        Me.txtYYYYMM.NnsMaxByte = 32767
        Me.txtYYYYMM.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtYYYYMM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtYYYYMM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_6
        Me.txtYYYYMM.NnsMsg = "年月の値が正しくありません"
        Me.txtYYYYMM.NnsNextFocus = True
        Me.txtYYYYMM.NnsOnlyChar = ""
        Me.txtYYYYMM.NnsSelAll = True
        Me.txtYYYYMM.Nnsﾏｲﾅｽ = False
        Me.txtYYYYMM.Size = New System.Drawing.Size(136, 28)
        Me.txtYYYYMM.TabIndex = 2
        Me.txtYYYYMM.Text = "2008/01"
        Me.txtYYYYMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 18)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "日付"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTenpo
        '
        Me.txtTenpo.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTenpo.Location = New System.Drawing.Point(84, 36)
        Me.txtTenpo.MaxLength = 5
        Me.txtTenpo.Name = "txtTenpo"
        Me.txtTenpo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtTenpo.NnsDecimal = 0
        Me.txtTenpo.NnsDefault = "0"
        Me.txtTenpo.NnsErrValue = False
        Me.txtTenpo.NnsExitCheck = True
        Me.txtTenpo.NnsFormat = ""
        Me.txtTenpo.NnsMaxByte = 32767
        Me.txtTenpo.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtTenpo.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTenpo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_1
        Me.txtTenpo.NnsMsg = "値が正しくありません"
        Me.txtTenpo.NnsNextFocus = True
        Me.txtTenpo.NnsOnlyChar = ""
        Me.txtTenpo.NnsSelAll = True
        Me.txtTenpo.Nnsﾏｲﾅｽ = False
        Me.txtTenpo.Size = New System.Drawing.Size(68, 28)
        Me.txtTenpo.TabIndex = 0
        Me.txtTenpo.Text = "12345"
        Me.txtTenpo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "店舗番号"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReg
        '
        Me.txtReg.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtReg.Location = New System.Drawing.Point(84, 80)
        Me.txtReg.MaxLength = 3
        Me.txtReg.Name = "txtReg"
        Me.txtReg.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtReg.NnsDecimal = 0
        Me.txtReg.NnsDefault = "0"
        Me.txtReg.NnsErrValue = False
        Me.txtReg.NnsExitCheck = True
        Me.txtReg.NnsFormat = ""
        Me.txtReg.NnsMaxByte = 32767
        Me.txtReg.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtReg.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtReg.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_1
        Me.txtReg.NnsMsg = "値が正しくありません"
        Me.txtReg.NnsNextFocus = True
        Me.txtReg.NnsOnlyChar = ""
        Me.txtReg.NnsSelAll = True
        Me.txtReg.Nnsﾏｲﾅｽ = False
        Me.txtReg.Size = New System.Drawing.Size(68, 28)
        Me.txtReg.TabIndex = 1
        Me.txtReg.Text = "123"
        Me.txtReg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 20)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "レジ番号"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDenp
        '
        Me.txtDenp.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDenp.Location = New System.Drawing.Point(84, 224)
        Me.txtDenp.MaxLength = 8
        Me.txtDenp.Name = "txtDenp"
        Me.txtDenp.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtDenp.NnsDecimal = 0
        Me.txtDenp.NnsDefault = "0"
        Me.txtDenp.NnsErrValue = False
        Me.txtDenp.NnsExitCheck = True
        Me.txtDenp.NnsFormat = ""
        Me.txtDenp.NnsMaxByte = 32767
        Me.txtDenp.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtDenp.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDenp.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_1
        Me.txtDenp.NnsMsg = "値が正しくありません"
        Me.txtDenp.NnsNextFocus = True
        Me.txtDenp.NnsOnlyChar = ""
        Me.txtDenp.NnsSelAll = True
        Me.txtDenp.Nnsﾏｲﾅｽ = False
        Me.txtDenp.Size = New System.Drawing.Size(104, 28)
        Me.txtDenp.TabIndex = 5
        Me.txtDenp.Text = "12345678"
        Me.txtDenp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 228)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 20)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "伝票番号"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(28, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(264, 36)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "ジャーナル 表示"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtDayTo)
        Me.GroupBox1.Controls.Add(Me.txtDayFrom)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtDenpEnd)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtYYYYMM)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDenp)
        Me.GroupBox1.Controls.Add(Me.txtTenpo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtReg)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 208)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 320)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(128, 180)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 16)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "～"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDayTo
        '
        Me.txtDayTo.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDayTo.Location = New System.Drawing.Point(156, 176)
        Me.txtDayTo.MaxLength = 2
        Me.txtDayTo.Name = "txtDayTo"
        Me.txtDayTo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtDayTo.NnsDecimal = 0
        Me.txtDayTo.NnsDefault = "0"
        Me.txtDayTo.NnsErrValue = False
        Me.txtDayTo.NnsExitCheck = True
        Me.txtDayTo.NnsFormat = "00"
        Me.txtDayTo.NnsMaxByte = 32767
        Me.txtDayTo.NnsMaxValue = New Decimal(New Integer() {31, 0, 0, 0})
        Me.txtDayTo.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDayTo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_1
        Me.txtDayTo.NnsMsg = "値が正しくありません"
        Me.txtDayTo.NnsNextFocus = True
        Me.txtDayTo.NnsOnlyChar = ""
        Me.txtDayTo.NnsSelAll = True
        Me.txtDayTo.Nnsﾏｲﾅｽ = False
        Me.txtDayTo.Size = New System.Drawing.Size(40, 28)
        Me.txtDayTo.TabIndex = 4
        Me.txtDayTo.Text = "12"
        Me.txtDayTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDayFrom
        '
        Me.txtDayFrom.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDayFrom.Location = New System.Drawing.Point(84, 176)
        Me.txtDayFrom.MaxLength = 2
        Me.txtDayFrom.Name = "txtDayFrom"
        Me.txtDayFrom.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtDayFrom.NnsDecimal = 0
        Me.txtDayFrom.NnsDefault = "1"
        Me.txtDayFrom.NnsErrValue = False
        Me.txtDayFrom.NnsExitCheck = True
        Me.txtDayFrom.NnsFormat = "00"
        Me.txtDayFrom.NnsMaxByte = 32767
        Me.txtDayFrom.NnsMaxValue = New Decimal(New Integer() {31, 0, 0, 0})
        Me.txtDayFrom.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDayFrom.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_1
        Me.txtDayFrom.NnsMsg = "値が正しくありません"
        Me.txtDayFrom.NnsNextFocus = True
        Me.txtDayFrom.NnsOnlyChar = ""
        Me.txtDayFrom.NnsSelAll = True
        Me.txtDayFrom.Nnsﾏｲﾅｽ = False
        Me.txtDayFrom.Size = New System.Drawing.Size(40, 28)
        Me.txtDayFrom.TabIndex = 3
        Me.txtDayFrom.Text = "1"
        Me.txtDayFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 144)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 18)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "年月"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(128, 252)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 16)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "～"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDenpEnd
        '
        Me.txtDenpEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDenpEnd.Location = New System.Drawing.Point(84, 268)
        Me.txtDenpEnd.MaxLength = 8
        Me.txtDenpEnd.Name = "txtDenpEnd"
        Me.txtDenpEnd.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtDenpEnd.NnsDecimal = 0
        Me.txtDenpEnd.NnsDefault = "0"
        Me.txtDenpEnd.NnsErrValue = False
        Me.txtDenpEnd.NnsExitCheck = True
        Me.txtDenpEnd.NnsFormat = ""
        Me.txtDenpEnd.NnsMaxByte = 32767
        Me.txtDenpEnd.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtDenpEnd.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDenpEnd.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_1
        Me.txtDenpEnd.NnsMsg = "値が正しくありません"
        Me.txtDenpEnd.NnsNextFocus = True
        Me.txtDenpEnd.NnsOnlyChar = ""
        Me.txtDenpEnd.NnsSelAll = True
        Me.txtDenpEnd.Nnsﾏｲﾅｽ = False
        Me.txtDenpEnd.Size = New System.Drawing.Size(104, 28)
        Me.txtDenpEnd.TabIndex = 6
        Me.txtDenpEnd.Text = "12345678"
        Me.txtDenpEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlFP
        '
        Me.pnlFP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlFP.Controls.Add(Me.btn08)
        Me.pnlFP.Controls.Add(Me.Label12)
        Me.pnlFP.Controls.Add(Me.btn09)
        Me.pnlFP.Controls.Add(Me.Label11)
        Me.pnlFP.Controls.Add(Me.lblMessage)
        Me.pnlFP.Controls.Add(Me.Label6)
        Me.pnlFP.Controls.Add(Me.btn03)
        Me.pnlFP.Controls.Add(Me.btn11)
        Me.pnlFP.Controls.Add(Me.lbl01)
        Me.pnlFP.Controls.Add(Me.btn01)
        Me.pnlFP.Controls.Add(Me.lbl12)
        Me.pnlFP.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFP.Location = New System.Drawing.Point(0, 614)
        Me.pnlFP.Name = "pnlFP"
        Me.pnlFP.Size = New System.Drawing.Size(765, 68)
        Me.pnlFP.TabIndex = 1
        '
        'btn08
        '
        Me.btn08.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btn08.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn08.ForeColor = System.Drawing.Color.DarkBlue
        Me.btn08.Location = New System.Drawing.Point(504, 28)
        Me.btn08.Name = "btn08"
        Me.btn08.Size = New System.Drawing.Size(68, 32)
        Me.btn08.TabIndex = 34
        Me.btn08.Tag = "11"
        Me.btn08.Text = "PDF"
        Me.btn08.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(504, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 20)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "F8"
        '
        'btn09
        '
        Me.btn09.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btn09.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn09.ForeColor = System.Drawing.Color.Black
        Me.btn09.Location = New System.Drawing.Point(580, 28)
        Me.btn09.Name = "btn09"
        Me.btn09.Size = New System.Drawing.Size(68, 32)
        Me.btn09.TabIndex = 32
        Me.btn09.Tag = "11"
        Me.btn09.Text = "印刷"
        Me.btn09.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(580, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 20)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "F9"
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(196, 8)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(300, 48)
        Me.lblMessage.TabIndex = 31
        Me.lblMessage.Text = "処理中です"
        '
        'Label6
        '
        Me.Label6.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(120, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "F3"
        '
        'btn03
        '
        Me.btn03.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btn03.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn03.Location = New System.Drawing.Point(120, 28)
        Me.btn03.Name = "btn03"
        Me.btn03.Size = New System.Drawing.Size(68, 32)
        Me.btn03.TabIndex = 1
        Me.btn03.Tag = "1"
        Me.btn03.Text = "消去"
        Me.btn03.UseVisualStyleBackColor = True
        '
        'pnlMask
        '
        Me.pnlMask.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlMask.Controls.Add(Me.txtKaisya)
        Me.pnlMask.Controls.Add(Me.Label8)
        Me.pnlMask.Controls.Add(Me.pnlDebug)
        Me.pnlMask.Controls.Add(Me.lblDir)
        Me.pnlMask.Controls.Add(Me.btnDir)
        Me.pnlMask.Controls.Add(Me.GroupBox1)
        Me.pnlMask.Controls.Add(Me.Label5)
        Me.pnlMask.Controls.Add(Me.lblTitle)
        Me.pnlMask.Location = New System.Drawing.Point(4, 4)
        Me.pnlMask.Name = "pnlMask"
        Me.pnlMask.Size = New System.Drawing.Size(328, 608)
        Me.pnlMask.TabIndex = 0
        '
        'txtKaisya
        '
        Me.txtKaisya.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKaisya.Location = New System.Drawing.Point(248, 168)
        Me.txtKaisya.MaxLength = 3
        Me.txtKaisya.Name = "txtKaisya"
        Me.txtKaisya.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.None
        Me.txtKaisya.NnsDecimal = 0
        Me.txtKaisya.NnsDefault = "0"
        Me.txtKaisya.NnsErrValue = False
        Me.txtKaisya.NnsExitCheck = True
        Me.txtKaisya.NnsFormat = ""
        Me.txtKaisya.NnsMaxByte = 32767
        Me.txtKaisya.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKaisya.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKaisya.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUM_1
        Me.txtKaisya.NnsMsg = "値が正しくありません"
        Me.txtKaisya.NnsNextFocus = False
        Me.txtKaisya.NnsOnlyChar = ""
        Me.txtKaisya.NnsSelAll = True
        Me.txtKaisya.Nnsﾏｲﾅｽ = False
        Me.txtKaisya.Size = New System.Drawing.Size(40, 23)
        Me.txtKaisya.TabIndex = 33
        Me.txtKaisya.TabStop = False
        Me.txtKaisya.Text = "123"
        Me.txtKaisya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(172, 172)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 18)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "会社ｺｰﾄﾞ"
        '
        'PdfExport1
        '
        Me.PdfExport1.Security.Permissions = CType(1852, DataDynamics.ActiveReports.Export.Pdf.PdfPermissions)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col1, Me.Key})
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(8, 8)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(680, 592)
        Me.DataGridView1.TabIndex = 49
        '
        'Col1
        '
        Me.Col1.DataPropertyName = "1GYO"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Col1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Col1.HeaderText = "Column1"
        Me.Col1.Name = "Col1"
        Me.Col1.ReadOnly = True
        Me.Col1.Width = 660
        '
        'Key
        '
        Me.Key.DataPropertyName = "Key"
        Me.Key.HeaderText = "Key"
        Me.Key.Name = "Key"
        Me.Key.ReadOnly = True
        Me.Key.Visible = False
        Me.Key.Width = 300
        '
        'frmJanalView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(765, 682)
        Me.Controls.Add(Me.pnlMask)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.pnlFP)
        Me.Name = "frmJanalView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Janal Viewer"
        Me.pnlDebug.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlFP.ResumeLayout(False)
        Me.pnlMask.ResumeLayout(False)
        Me.pnlMask.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn01 As System.Windows.Forms.Button
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents lbl12 As System.Windows.Forms.Label
    Friend WithEvents btn11 As System.Windows.Forms.Button
    Friend WithEvents pnlDebug As System.Windows.Forms.Panel
    Friend WithEvents btnAppend As System.Windows.Forms.Button
    Friend WithEvents btnMakeJanal As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtDenp As NnsTextBox.NnsTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtReg As NnsTextBox.NnsTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTenpo As NnsTextBox.NnsTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtYYYYMM As NnsTextBox.NnsTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDir As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDir As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlFP As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn03 As System.Windows.Forms.Button
    Friend WithEvents pnlMask As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents txtKaisya As NnsTextBox.NnsTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDenpEnd As NnsTextBox.NnsTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDayTo As NnsTextBox.NnsTextBox
    Friend WithEvents txtDayFrom As NnsTextBox.NnsTextBox
    Friend WithEvents btn09 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn08 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PdfExport1 As DataDynamics.ActiveReports.Export.Pdf.PdfExport
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Key As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
