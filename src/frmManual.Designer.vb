<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManual
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーナップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtUKIN = New NnsTextBox.NnsTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtKISETU = New NnsTextBox.NnsTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboITAK = New System.Windows.Forms.ComboBox()
        Me.txtHINBAN = New NnsTextBox.NnsTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtJAN = New NnsTextBox.NnsTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtUKINS = New NnsTextBox.NnsTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDate = New NnsTextBox.NnsTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtHINKUBN = New NnsTextBox.NnsTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSIIRE = New NnsTextBox.NnsTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBUMONNM = New NnsTextBox.NnsTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSIZENM = New NnsTextBox.NnsTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCOLONM = New NnsTextBox.NnsTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtJAN_NM = New NnsTextBox.NnsTextBox()
        Me.lblOutTenpoCD = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.btn発行 = New System.Windows.Forms.Button()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt枚数 = New NnsTextBox.NnsTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbnTest = New System.Windows.Forms.RadioButton()
        Me.rbnSyohn = New System.Windows.Forms.RadioButton()
        Me.btn消去 = New System.Windows.Forms.Button()
        Me.lbl03 = New System.Windows.Forms.Label()
        Me.cboTenpo = New System.Windows.Forms.ComboBox()
        Me.txtTenpo = New NnsTextBox.NnsTextBox()
        Me.lblTenpoNM = New System.Windows.Forms.Label()
        Me.lblTenpoCD = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtUKIN)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtKISETU)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.cboITAK)
        Me.Panel1.Controls.Add(Me.txtHINBAN)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtJAN)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtUKINS)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtDate)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtHINKUBN)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtSIIRE)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtBUMONNM)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtSIZENM)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtCOLONM)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtJAN_NM)
        Me.Panel1.Controls.Add(Me.lblOutTenpoCD)
        Me.Panel1.Location = New System.Drawing.Point(32, 164)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(496, 332)
        Me.Panel1.TabIndex = 1
        '
        'txtUKIN
        '
        Me.txtUKIN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUKIN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUKIN.Location = New System.Drawing.Point(148, 292)
        Me.txtUKIN.MaxLength = 0
        Me.txtUKIN.Name = "txtUKIN"
        Me.txtUKIN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtUKIN.NnsDecimal = 0
        Me.txtUKIN.NnsDefault = "0"
        Me.txtUKIN.NnsErrValue = False
        Me.txtUKIN.NnsExitCheck = True
        Me.txtUKIN.NnsFormat = "###,###,##0"
        Me.txtUKIN.NnsMaxByte = CType(32767, Short)
        Me.txtUKIN.NnsMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.txtUKIN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUKIN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_INT
        Me.txtUKIN.NnsMsg = "入力の値が正しくありません"
        Me.txtUKIN.NnsNextFocus = True
        Me.txtUKIN.NnsOnlyChar = ""
        Me.txtUKIN.NnsSelAll = True
        Me.txtUKIN.Nnsﾏｲﾅｽ = False
        Me.txtUKIN.Size = New System.Drawing.Size(168, 22)
        Me.txtUKIN.TabIndex = 12
        Me.txtUKIN.Tag = "2"
        Me.txtUKIN.Text = "12345"
        Me.txtUKIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(20, 292)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 22)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "上代(税抜):"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKISETU
        '
        Me.txtKISETU.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKISETU.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKISETU.Location = New System.Drawing.Point(376, 152)
        Me.txtKISETU.MaxLength = 0
        Me.txtKISETU.Name = "txtKISETU"
        Me.txtKISETU.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtKISETU.NnsDecimal = 0
        Me.txtKISETU.NnsDefault = "0"
        Me.txtKISETU.NnsErrValue = False
        Me.txtKISETU.NnsExitCheck = True
        Me.txtKISETU.NnsFormat = ""
        Me.txtKISETU.NnsMaxByte = CType(32767, Short)
        Me.txtKISETU.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtKISETU.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKISETU.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL_MODE
        Me.txtKISETU.NnsMsg = ""
        Me.txtKISETU.NnsNextFocus = True
        Me.txtKISETU.NnsOnlyChar = ""
        Me.txtKISETU.NnsSelAll = True
        Me.txtKISETU.Nnsﾏｲﾅｽ = False
        Me.txtKISETU.Size = New System.Drawing.Size(100, 22)
        Me.txtKISETU.TabIndex = 7
        Me.txtKISETU.Tag = "2"
        Me.txtKISETU.Text = "123456789A"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(320, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 22)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "季節:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboITAK
        '
        Me.cboITAK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboITAK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboITAK.FormattingEnabled = True
        Me.cboITAK.Items.AddRange(New Object() {"買取", "委託"})
        Me.cboITAK.Location = New System.Drawing.Point(232, 152)
        Me.cboITAK.Name = "cboITAK"
        Me.cboITAK.Size = New System.Drawing.Size(68, 23)
        Me.cboITAK.TabIndex = 6
        '
        'txtHINBAN
        '
        Me.txtHINBAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINBAN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHINBAN.Location = New System.Drawing.Point(148, 236)
        Me.txtHINBAN.MaxLength = 15
        Me.txtHINBAN.Name = "txtHINBAN"
        Me.txtHINBAN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtHINBAN.NnsDecimal = 0
        Me.txtHINBAN.NnsDefault = "0"
        Me.txtHINBAN.NnsErrValue = False
        Me.txtHINBAN.NnsExitCheck = True
        Me.txtHINBAN.NnsFormat = ""
        Me.txtHINBAN.NnsMaxByte = CType(32767, Short)
        Me.txtHINBAN.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtHINBAN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHINBAN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL_MODE
        Me.txtHINBAN.NnsMsg = "入力の値が正しくありません"
        Me.txtHINBAN.NnsNextFocus = True
        Me.txtHINBAN.NnsOnlyChar = ""
        Me.txtHINBAN.NnsSelAll = True
        Me.txtHINBAN.Nnsﾏｲﾅｽ = False
        Me.txtHINBAN.Size = New System.Drawing.Size(168, 22)
        Me.txtHINBAN.TabIndex = 10
        Me.txtHINBAN.Tag = "2"
        Me.txtHINBAN.Text = "12345"
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(20, 236)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 22)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "品番:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJAN
        '
        Me.txtJAN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJAN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJAN.Location = New System.Drawing.Point(148, 12)
        Me.txtJAN.MaxLength = 14
        Me.txtJAN.Name = "txtJAN"
        Me.txtJAN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtJAN.NnsDecimal = 0
        Me.txtJAN.NnsDefault = "0"
        Me.txtJAN.NnsErrValue = False
        Me.txtJAN.NnsExitCheck = True
        Me.txtJAN.NnsFormat = ""
        Me.txtJAN.NnsMaxByte = CType(32767, Short)
        Me.txtJAN.NnsMaxValue = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.txtJAN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtJAN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_INT
        Me.txtJAN.NnsMsg = "入力の値が正しくありません"
        Me.txtJAN.NnsNextFocus = True
        Me.txtJAN.NnsOnlyChar = ""
        Me.txtJAN.NnsSelAll = True
        Me.txtJAN.Nnsﾏｲﾅｽ = False
        Me.txtJAN.Size = New System.Drawing.Size(136, 22)
        Me.txtJAN.TabIndex = 0
        Me.txtJAN.Tag = "2"
        Me.txtJAN.Text = "1234567890123"
        Me.txtJAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(20, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 22)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "商品ｺｰﾄﾞ:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUKINS
        '
        Me.txtUKINS.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUKINS.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUKINS.Location = New System.Drawing.Point(148, 264)
        Me.txtUKINS.MaxLength = 0
        Me.txtUKINS.Name = "txtUKINS"
        Me.txtUKINS.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtUKINS.NnsDecimal = 0
        Me.txtUKINS.NnsDefault = "0"
        Me.txtUKINS.NnsErrValue = False
        Me.txtUKINS.NnsExitCheck = True
        Me.txtUKINS.NnsFormat = "###,###,##0"
        Me.txtUKINS.NnsMaxByte = CType(32767, Short)
        Me.txtUKINS.NnsMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.txtUKINS.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUKINS.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_INT
        Me.txtUKINS.NnsMsg = "入力の値が正しくありません"
        Me.txtUKINS.NnsNextFocus = True
        Me.txtUKINS.NnsOnlyChar = ""
        Me.txtUKINS.NnsSelAll = True
        Me.txtUKINS.Nnsﾏｲﾅｽ = False
        Me.txtUKINS.Size = New System.Drawing.Size(168, 22)
        Me.txtUKINS.TabIndex = 11
        Me.txtUKINS.Tag = "2"
        Me.txtUKINS.Text = "12345"
        Me.txtUKINS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(20, 264)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 22)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "上代(税込):"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDate
        '
        Me.txtDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDate.Location = New System.Drawing.Point(148, 180)
        Me.txtDate.MaxLength = 10
        Me.txtDate.Name = "txtDate"
        Me.txtDate.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtDate.NnsDecimal = 0
        Me.txtDate.NnsDefault = "0"
        Me.txtDate.NnsErrValue = False
        Me.txtDate.NnsExitCheck = True
        Me.txtDate.NnsFormat = ""
        Me.txtDate.NnsMaxByte = CType(32767, Short)
        Me.txtDate.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtDate.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDate.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_DATE
        Me.txtDate.NnsMsg = "入力の値が正しくありません"
        Me.txtDate.NnsNextFocus = True
        Me.txtDate.NnsOnlyChar = ""
        Me.txtDate.NnsSelAll = True
        Me.txtDate.Nnsﾏｲﾅｽ = False
        Me.txtDate.Size = New System.Drawing.Size(112, 22)
        Me.txtDate.TabIndex = 8
        Me.txtDate.Tag = "2"
        Me.txtDate.Text = "9999/99/99"
        Me.txtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(20, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 22)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "店頭投入日:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHINKUBN
        '
        Me.txtHINKUBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHINKUBN.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHINKUBN.Location = New System.Drawing.Point(148, 208)
        Me.txtHINKUBN.MaxLength = 0
        Me.txtHINKUBN.Name = "txtHINKUBN"
        Me.txtHINKUBN.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtHINKUBN.NnsDecimal = 0
        Me.txtHINKUBN.NnsDefault = "0"
        Me.txtHINKUBN.NnsErrValue = False
        Me.txtHINKUBN.NnsExitCheck = True
        Me.txtHINKUBN.NnsFormat = ""
        Me.txtHINKUBN.NnsMaxByte = CType(32767, Short)
        Me.txtHINKUBN.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtHINKUBN.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHINKUBN.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL_MODE
        Me.txtHINKUBN.NnsMsg = "入力の値が正しくありません"
        Me.txtHINKUBN.NnsNextFocus = True
        Me.txtHINKUBN.NnsOnlyChar = ""
        Me.txtHINKUBN.NnsSelAll = True
        Me.txtHINKUBN.Nnsﾏｲﾅｽ = False
        Me.txtHINKUBN.Size = New System.Drawing.Size(168, 22)
        Me.txtHINKUBN.TabIndex = 9
        Me.txtHINKUBN.Tag = "2"
        Me.txtHINKUBN.Text = "123456789A123456789B"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(20, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 22)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "品番区分名:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSIIRE
        '
        Me.txtSIIRE.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSIIRE.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSIIRE.Location = New System.Drawing.Point(148, 152)
        Me.txtSIIRE.MaxLength = 5
        Me.txtSIIRE.Name = "txtSIIRE"
        Me.txtSIIRE.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtSIIRE.NnsDecimal = 0
        Me.txtSIIRE.NnsDefault = "0"
        Me.txtSIIRE.NnsErrValue = False
        Me.txtSIIRE.NnsExitCheck = True
        Me.txtSIIRE.NnsFormat = ""
        Me.txtSIIRE.NnsMaxByte = CType(32767, Short)
        Me.txtSIIRE.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtSIIRE.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSIIRE.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_INT
        Me.txtSIIRE.NnsMsg = "入力の値が正しくありません"
        Me.txtSIIRE.NnsNextFocus = True
        Me.txtSIIRE.NnsOnlyChar = ""
        Me.txtSIIRE.NnsSelAll = True
        Me.txtSIIRE.Nnsﾏｲﾅｽ = False
        Me.txtSIIRE.Size = New System.Drawing.Size(68, 22)
        Me.txtSIIRE.TabIndex = 5
        Me.txtSIIRE.Tag = "2"
        Me.txtSIIRE.Text = "12345"
        Me.txtSIIRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 22)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "ブランド ｺｰﾄﾞ:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBUMONNM
        '
        Me.txtBUMONNM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBUMONNM.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBUMONNM.Location = New System.Drawing.Point(148, 124)
        Me.txtBUMONNM.MaxLength = 0
        Me.txtBUMONNM.Name = "txtBUMONNM"
        Me.txtBUMONNM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtBUMONNM.NnsDecimal = 0
        Me.txtBUMONNM.NnsDefault = "0"
        Me.txtBUMONNM.NnsErrValue = False
        Me.txtBUMONNM.NnsExitCheck = True
        Me.txtBUMONNM.NnsFormat = ""
        Me.txtBUMONNM.NnsMaxByte = CType(32767, Short)
        Me.txtBUMONNM.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtBUMONNM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBUMONNM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL_MODE
        Me.txtBUMONNM.NnsMsg = ""
        Me.txtBUMONNM.NnsNextFocus = True
        Me.txtBUMONNM.NnsOnlyChar = ""
        Me.txtBUMONNM.NnsSelAll = True
        Me.txtBUMONNM.Nnsﾏｲﾅｽ = False
        Me.txtBUMONNM.Size = New System.Drawing.Size(168, 22)
        Me.txtBUMONNM.TabIndex = 4
        Me.txtBUMONNM.Tag = "2"
        Me.txtBUMONNM.Text = "12345"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(20, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 22)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "アイテム:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSIZENM
        '
        Me.txtSIZENM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSIZENM.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSIZENM.Location = New System.Drawing.Point(148, 96)
        Me.txtSIZENM.MaxLength = 0
        Me.txtSIZENM.Name = "txtSIZENM"
        Me.txtSIZENM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtSIZENM.NnsDecimal = 0
        Me.txtSIZENM.NnsDefault = "0"
        Me.txtSIZENM.NnsErrValue = False
        Me.txtSIZENM.NnsExitCheck = True
        Me.txtSIZENM.NnsFormat = ""
        Me.txtSIZENM.NnsMaxByte = CType(32767, Short)
        Me.txtSIZENM.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtSIZENM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSIZENM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL_MODE
        Me.txtSIZENM.NnsMsg = "入力の値が正しくありません"
        Me.txtSIZENM.NnsNextFocus = True
        Me.txtSIZENM.NnsOnlyChar = ""
        Me.txtSIZENM.NnsSelAll = True
        Me.txtSIZENM.Nnsﾏｲﾅｽ = False
        Me.txtSIZENM.Size = New System.Drawing.Size(168, 22)
        Me.txtSIZENM.TabIndex = 3
        Me.txtSIZENM.Tag = "2"
        Me.txtSIZENM.Text = "123456789A123456789B"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(20, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 22)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "サイズ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCOLONM
        '
        Me.txtCOLONM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtCOLONM.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtCOLONM.Location = New System.Drawing.Point(148, 68)
        Me.txtCOLONM.MaxLength = 0
        Me.txtCOLONM.Name = "txtCOLONM"
        Me.txtCOLONM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtCOLONM.NnsDecimal = 0
        Me.txtCOLONM.NnsDefault = "0"
        Me.txtCOLONM.NnsErrValue = False
        Me.txtCOLONM.NnsExitCheck = True
        Me.txtCOLONM.NnsFormat = ""
        Me.txtCOLONM.NnsMaxByte = CType(32767, Short)
        Me.txtCOLONM.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtCOLONM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCOLONM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL_MODE
        Me.txtCOLONM.NnsMsg = ""
        Me.txtCOLONM.NnsNextFocus = True
        Me.txtCOLONM.NnsOnlyChar = ""
        Me.txtCOLONM.NnsSelAll = True
        Me.txtCOLONM.Nnsﾏｲﾅｽ = False
        Me.txtCOLONM.Size = New System.Drawing.Size(168, 22)
        Me.txtCOLONM.TabIndex = 2
        Me.txtCOLONM.Tag = "2"
        Me.txtCOLONM.Text = "123456789A123456789B"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(20, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 22)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "カラー:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJAN_NM
        '
        Me.txtJAN_NM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJAN_NM.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtJAN_NM.Location = New System.Drawing.Point(148, 40)
        Me.txtJAN_NM.MaxLength = 0
        Me.txtJAN_NM.Name = "txtJAN_NM"
        Me.txtJAN_NM.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtJAN_NM.NnsDecimal = 0
        Me.txtJAN_NM.NnsDefault = "0"
        Me.txtJAN_NM.NnsErrValue = False
        Me.txtJAN_NM.NnsExitCheck = True
        Me.txtJAN_NM.NnsFormat = ""
        Me.txtJAN_NM.NnsMaxByte = CType(32767, Short)
        Me.txtJAN_NM.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtJAN_NM.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtJAN_NM.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.ALL_MODE
        Me.txtJAN_NM.NnsMsg = ""
        Me.txtJAN_NM.NnsNextFocus = True
        Me.txtJAN_NM.NnsOnlyChar = ""
        Me.txtJAN_NM.NnsSelAll = True
        Me.txtJAN_NM.Nnsﾏｲﾅｽ = False
        Me.txtJAN_NM.Size = New System.Drawing.Size(220, 22)
        Me.txtJAN_NM.TabIndex = 1
        Me.txtJAN_NM.Tag = "2"
        Me.txtJAN_NM.Text = "123456789A123456789B"
        '
        'lblOutTenpoCD
        '
        Me.lblOutTenpoCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutTenpoCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOutTenpoCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOutTenpoCD.Location = New System.Drawing.Point(20, 40)
        Me.lblOutTenpoCD.Name = "lblOutTenpoCD"
        Me.lblOutTenpoCD.Size = New System.Drawing.Size(128, 22)
        Me.lblOutTenpoCD.TabIndex = 12
        Me.lblOutTenpoCD.Text = "商品名:"
        Me.lblOutTenpoCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.SystemColors.Control
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(30, 548)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(498, 24)
        Me.lblMessage.TabIndex = 82
        Me.lblMessage.Text = "操作ガイド"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.LightCoral
        Me.btnExit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(22, 596)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 30)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Tag = "1"
        Me.btnExit.Text = "戻る"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'lbl01
        '
        Me.lbl01.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl01.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl01.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl01.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl01.Location = New System.Drawing.Point(22, 580)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(78, 16)
        Me.lbl01.TabIndex = 81
        Me.lbl01.Text = "F1"
        '
        'btn発行
        '
        Me.btn発行.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn発行.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn発行.ForeColor = System.Drawing.Color.DarkGreen
        Me.btn発行.Location = New System.Drawing.Point(448, 596)
        Me.btn発行.Name = "btn発行"
        Me.btn発行.Size = New System.Drawing.Size(80, 30)
        Me.btn発行.TabIndex = 2
        Me.btn発行.Tag = "1"
        Me.btn発行.Text = "発行"
        Me.btn発行.UseVisualStyleBackColor = False
        '
        'lblSelect
        '
        Me.lblSelect.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lblSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSelect.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelect.Location = New System.Drawing.Point(448, 580)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(78, 16)
        Me.lblSelect.TabIndex = 79
        Me.lblSelect.Text = "F12"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Blue
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(140, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(302, 34)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "手動入力 タグ発行"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt枚数
        '
        Me.txt枚数.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt枚数.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt枚数.Location = New System.Drawing.Point(462, 500)
        Me.txt枚数.MaxLength = 5
        Me.txt枚数.Name = "txt枚数"
        Me.txt枚数.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txt枚数.NnsDecimal = 0
        Me.txt枚数.NnsDefault = "0"
        Me.txt枚数.NnsErrValue = False
        Me.txt枚数.NnsExitCheck = True
        Me.txt枚数.NnsFormat = ""
        Me.txt枚数.NnsMaxByte = CType(32767, Short)
        Me.txt枚数.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt枚数.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt枚数.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_INT
        Me.txt枚数.NnsMsg = "入力の値が正しくありません"
        Me.txt枚数.NnsNextFocus = True
        Me.txt枚数.NnsOnlyChar = ""
        Me.txt枚数.NnsSelAll = True
        Me.txt枚数.Nnsﾏｲﾅｽ = False
        Me.txt枚数.Size = New System.Drawing.Size(66, 23)
        Me.txt枚数.TabIndex = 2
        Me.txt枚数.Tag = "2"
        Me.txt枚数.Text = "12345"
        Me.txt枚数.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Location = New System.Drawing.Point(376, 500)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 22)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "発行枚数"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbnTest)
        Me.GroupBox1.Controls.Add(Me.rbnSyohn)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(40, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 52)
        Me.GroupBox1.TabIndex = 87
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "操作モード"
        '
        'rbnTest
        '
        Me.rbnTest.AutoSize = True
        Me.rbnTest.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbnTest.Location = New System.Drawing.Point(224, 20)
        Me.rbnTest.Name = "rbnTest"
        Me.rbnTest.Size = New System.Drawing.Size(225, 19)
        Me.rbnTest.TabIndex = 1
        Me.rbnTest.TabStop = True
        Me.rbnTest.Text = "テスト（全項目 入力可能）"
        Me.rbnTest.UseVisualStyleBackColor = True
        '
        'rbnSyohn
        '
        Me.rbnSyohn.AutoSize = True
        Me.rbnSyohn.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbnSyohn.Location = New System.Drawing.Point(24, 20)
        Me.rbnSyohn.Name = "rbnSyohn"
        Me.rbnSyohn.Size = New System.Drawing.Size(153, 19)
        Me.rbnSyohn.TabIndex = 0
        Me.rbnSyohn.TabStop = True
        Me.rbnSyohn.Text = "商品コードで検索"
        Me.rbnSyohn.UseVisualStyleBackColor = True
        '
        'btn消去
        '
        Me.btn消去.BackColor = System.Drawing.Color.LightPink
        Me.btn消去.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn消去.ForeColor = System.Drawing.Color.Black
        Me.btn消去.Location = New System.Drawing.Point(178, 596)
        Me.btn消去.Name = "btn消去"
        Me.btn消去.Size = New System.Drawing.Size(80, 30)
        Me.btn消去.TabIndex = 3
        Me.btn消去.Tag = "1"
        Me.btn消去.Text = "消去"
        Me.btn消去.UseVisualStyleBackColor = False
        '
        'lbl03
        '
        Me.lbl03.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lbl03.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl03.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl03.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl03.Location = New System.Drawing.Point(178, 580)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(78, 16)
        Me.lbl03.TabIndex = 89
        Me.lbl03.Text = "F3"
        '
        'cboTenpo
        '
        Me.cboTenpo.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboTenpo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTenpo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboTenpo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboTenpo.FormattingEnabled = True
        Me.cboTenpo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboTenpo.Location = New System.Drawing.Point(220, 136)
        Me.cboTenpo.MaxDropDownItems = 10
        Me.cboTenpo.Name = "cboTenpo"
        Me.cboTenpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTenpo.Size = New System.Drawing.Size(20, 21)
        Me.cboTenpo.TabIndex = 93
        Me.cboTenpo.TabStop = False
        Me.cboTenpo.Tag = "1"
        '
        'txtTenpo
        '
        Me.txtTenpo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTenpo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTenpo.Location = New System.Drawing.Point(148, 136)
        Me.txtTenpo.MaxLength = 5
        Me.txtTenpo.Name = "txtTenpo"
        Me.txtTenpo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.nothing
        Me.txtTenpo.NnsDecimal = 0
        Me.txtTenpo.NnsDefault = "0"
        Me.txtTenpo.NnsErrValue = False
        Me.txtTenpo.NnsExitCheck = True
        Me.txtTenpo.NnsFormat = ""
        Me.txtTenpo.NnsMaxByte = CType(32767, Short)
        Me.txtTenpo.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtTenpo.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTenpo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.USE_INT
        Me.txtTenpo.NnsMsg = "入力の値が正しくありません"
        Me.txtTenpo.NnsNextFocus = True
        Me.txtTenpo.NnsOnlyChar = ""
        Me.txtTenpo.NnsSelAll = True
        Me.txtTenpo.Nnsﾏｲﾅｽ = False
        Me.txtTenpo.Size = New System.Drawing.Size(72, 22)
        Me.txtTenpo.TabIndex = 0
        Me.txtTenpo.Tag = "4"
        Me.txtTenpo.Text = "12345"
        Me.txtTenpo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTenpoNM
        '
        Me.lblTenpoNM.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTenpoNM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpoNM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoNM.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTenpoNM.Location = New System.Drawing.Point(240, 136)
        Me.lblTenpoNM.Name = "lblTenpoNM"
        Me.lblTenpoNM.Size = New System.Drawing.Size(184, 21)
        Me.lblTenpoNM.TabIndex = 91
        Me.lblTenpoNM.Text = "12345678901234567890"
        Me.lblTenpoNM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTenpoCD
        '
        Me.lblTenpoCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTenpoCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTenpoCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTenpoCD.Location = New System.Drawing.Point(36, 136)
        Me.lblTenpoCD.Name = "lblTenpoCD"
        Me.lblTenpoCD.Size = New System.Drawing.Size(112, 22)
        Me.lblTenpoCD.TabIndex = 90
        Me.lblTenpoCD.Text = "仕入事業部*:"
        Me.lblTenpoCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmManual
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 633)
        Me.Controls.Add(Me.cboTenpo)
        Me.Controls.Add(Me.txtTenpo)
        Me.Controls.Add(Me.lblTenpoNM)
        Me.Controls.Add(Me.lblTenpoCD)
        Me.Controls.Add(Me.btn消去)
        Me.Controls.Add(Me.lbl03)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txt枚数)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.btn発行)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmManual"
        Me.Text = "frmManual"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtSIZENM As NnsTextBox.NnsTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCOLONM As NnsTextBox.NnsTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtJAN_NM As NnsTextBox.NnsTextBox
    Friend WithEvents lblOutTenpoCD As System.Windows.Forms.Label
    Friend WithEvents txtHINBAN As NnsTextBox.NnsTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtJAN As NnsTextBox.NnsTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtUKINS As NnsTextBox.NnsTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDate As NnsTextBox.NnsTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtHINKUBN As NnsTextBox.NnsTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSIIRE As NnsTextBox.NnsTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBUMONNM As NnsTextBox.NnsTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKISETU As NnsTextBox.NnsTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboITAK As System.Windows.Forms.ComboBox
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents btn発行 As System.Windows.Forms.Button
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt枚数 As NnsTextBox.NnsTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtUKIN As NnsTextBox.NnsTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnSyohn As System.Windows.Forms.RadioButton
    Friend WithEvents rbnTest As System.Windows.Forms.RadioButton
    Friend WithEvents btn消去 As System.Windows.Forms.Button
    Friend WithEvents lbl03 As System.Windows.Forms.Label
    Friend WithEvents cboTenpo As System.Windows.Forms.ComboBox
    Friend WithEvents txtTenpo As NnsTextBox.NnsTextBox
    Friend WithEvents lblTenpoNM As System.Windows.Forms.Label
    Friend WithEvents lblTenpoCD As System.Windows.Forms.Label
End Class
