<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSK0310
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel
        Me.CntHP = New cntHaedPanel.cntHeadPanel
        Me.lbl処理区分 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.dgvTAG = New System.Windows.Forms.DataGridView
        Me.DENPNONM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.S_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JAN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JANNM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HINBAN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COLONM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIZENM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UKINS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UKIN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KOSU = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SEL = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Complete = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ITAK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BUMONNM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KISETUNM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HINKUBNNM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NDATE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TENPO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DENPNO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KUBN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SIIRE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DENP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SEQ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GYO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MGYO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblPortNum = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.pnlHedda = New System.Windows.Forms.Panel
        Me.cboSiire_To = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt品番 = New NnsTextBox.NnsTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt種別 = New NnsTextBox.NnsTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblSiireNM_To = New System.Windows.Forms.Label
        Me.txtSiire_To = New NnsTextBox.NnsTextBox
        Me.cboSiire_From = New System.Windows.Forms.ComboBox
        Me.txtSiire_From = New NnsTextBox.NnsTextBox
        Me.lblSiireNM_From = New System.Windows.Forms.Label
        Me.lblSiireCD = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.dgvTAG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlHedda.SuspendLayout()
        Me.SuspendLayout()
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 616)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1012, 100)
        Me.CntFP.TabIndex = 4
        Me.CntFP.TabStop = False
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, -4)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1012, 96)
        Me.CntHP.TabIndex = 2
        Me.CntHP.TabStop = False
        '
        'lbl処理区分
        '
        Me.lbl処理区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl処理区分.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl処理区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl処理区分.Location = New System.Drawing.Point(4, 62)
        Me.lbl処理区分.Name = "lbl処理区分"
        Me.lbl処理区分.Size = New System.Drawing.Size(256, 28)
        Me.lbl処理区分.TabIndex = 3
        Me.lbl処理区分.Text = "処理区分"
        '
        'Timer1
        '
        '
        'dgvTAG
        '
        Me.dgvTAG.AllowUserToAddRows = False
        Me.dgvTAG.AllowUserToDeleteRows = False
        Me.dgvTAG.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTAG.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTAG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTAG.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DENPNONM, Me.S_DATE, Me.JAN, Me.JANNM, Me.HINBAN, Me.COLONM, Me.SIZENM, Me.UKINS, Me.UKIN, Me.KOSU, Me.SEL, Me.Complete, Me.ITAK, Me.BUMONNM, Me.KISETUNM, Me.HINKUBNNM, Me.NDATE, Me.TENPO, Me.DENPNO, Me.KUBN, Me.SIIRE, Me.DENP, Me.SEQ, Me.GYO, Me.MGYO})
        Me.dgvTAG.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTAG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.dgvTAG.Location = New System.Drawing.Point(20, 184)
        Me.dgvTAG.Name = "dgvTAG"
        Me.dgvTAG.RowHeadersWidth = 30
        Me.dgvTAG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTAG.RowTemplate.Height = 21
        Me.dgvTAG.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTAG.Size = New System.Drawing.Size(962, 388)
        Me.dgvTAG.TabIndex = 1
        '
        'DENPNONM
        '
        Me.DENPNONM.DataPropertyName = "DENPNONM"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DENPNONM.DefaultCellStyle = DataGridViewCellStyle2
        Me.DENPNONM.HeaderText = "伝票"
        Me.DENPNONM.Name = "DENPNONM"
        Me.DENPNONM.ReadOnly = True
        Me.DENPNONM.Width = 60
        '
        'S_DATE
        '
        Me.S_DATE.DataPropertyName = "S_DATE"
        Me.S_DATE.HeaderText = "処理日"
        Me.S_DATE.Name = "S_DATE"
        Me.S_DATE.ReadOnly = True
        Me.S_DATE.Visible = False
        '
        'JAN
        '
        Me.JAN.DataPropertyName = "JAN"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.JAN.DefaultCellStyle = DataGridViewCellStyle3
        Me.JAN.HeaderText = "商品コード"
        Me.JAN.Name = "JAN"
        Me.JAN.ReadOnly = True
        Me.JAN.Width = 120
        '
        'JANNM
        '
        Me.JANNM.DataPropertyName = "JANNM"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.JANNM.DefaultCellStyle = DataGridViewCellStyle4
        Me.JANNM.HeaderText = "商品名称"
        Me.JANNM.Name = "JANNM"
        Me.JANNM.ReadOnly = True
        Me.JANNM.Width = 180
        '
        'HINBAN
        '
        Me.HINBAN.DataPropertyName = "HINBAN"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HINBAN.DefaultCellStyle = DataGridViewCellStyle5
        Me.HINBAN.HeaderText = "品番"
        Me.HINBAN.Name = "HINBAN"
        Me.HINBAN.ReadOnly = True
        Me.HINBAN.Width = 110
        '
        'COLONM
        '
        Me.COLONM.DataPropertyName = "COLONM"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.COLONM.DefaultCellStyle = DataGridViewCellStyle6
        Me.COLONM.HeaderText = "カラー"
        Me.COLONM.Name = "COLONM"
        Me.COLONM.ReadOnly = True
        '
        'SIZENM
        '
        Me.SIZENM.DataPropertyName = "SIZENM"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SIZENM.DefaultCellStyle = DataGridViewCellStyle7
        Me.SIZENM.HeaderText = "サイズ"
        Me.SIZENM.Name = "SIZENM"
        Me.SIZENM.ReadOnly = True
        Me.SIZENM.Width = 70
        '
        'UKINS
        '
        Me.UKINS.DataPropertyName = "UKINS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.UKINS.DefaultCellStyle = DataGridViewCellStyle8
        Me.UKINS.HeaderText = "上代（税込）"
        Me.UKINS.Name = "UKINS"
        Me.UKINS.ReadOnly = True
        Me.UKINS.Width = 90
        '
        'UKIN
        '
        Me.UKIN.DataPropertyName = "UKIN"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.UKIN.DefaultCellStyle = DataGridViewCellStyle9
        Me.UKIN.HeaderText = "上代（税抜）"
        Me.UKIN.Name = "UKIN"
        Me.UKIN.ReadOnly = True
        Me.UKIN.Width = 90
        '
        'KOSU
        '
        Me.KOSU.DataPropertyName = "KOSU"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.NullValue = "0"
        Me.KOSU.DefaultCellStyle = DataGridViewCellStyle10
        Me.KOSU.HeaderText = "発行枚数"
        Me.KOSU.Name = "KOSU"
        Me.KOSU.Width = 55
        '
        'SEL
        '
        Me.SEL.DataPropertyName = "SEL"
        Me.SEL.FalseValue = "0"
        Me.SEL.HeaderText = "選択"
        Me.SEL.IndeterminateValue = "0"
        Me.SEL.Name = "SEL"
        Me.SEL.TrueValue = "1"
        Me.SEL.Width = 5
        '
        'Complete
        '
        Me.Complete.DataPropertyName = "Complete"
        Me.Complete.FalseValue = "0"
        Me.Complete.HeaderText = "完了"
        Me.Complete.IndeterminateValue = "0"
        Me.Complete.Name = "Complete"
        Me.Complete.TrueValue = "1"
        Me.Complete.Width = 50
        '
        'ITAK
        '
        Me.ITAK.DataPropertyName = "ITAK"
        Me.ITAK.HeaderText = "委託"
        Me.ITAK.Name = "ITAK"
        Me.ITAK.Visible = False
        '
        'BUMONNM
        '
        Me.BUMONNM.DataPropertyName = "BUMONNM"
        Me.BUMONNM.HeaderText = "部門名"
        Me.BUMONNM.Name = "BUMONNM"
        Me.BUMONNM.Visible = False
        '
        'KISETUNM
        '
        Me.KISETUNM.DataPropertyName = "KISETUNM"
        Me.KISETUNM.HeaderText = "季節名"
        Me.KISETUNM.Name = "KISETUNM"
        Me.KISETUNM.Visible = False
        '
        'HINKUBNNM
        '
        Me.HINKUBNNM.DataPropertyName = "HINKUBNNM"
        Me.HINKUBNNM.HeaderText = "品番区分名"
        Me.HINKUBNNM.Name = "HINKUBNNM"
        Me.HINKUBNNM.Visible = False
        '
        'NDATE
        '
        Me.NDATE.DataPropertyName = "NDATE"
        Me.NDATE.HeaderText = "納品日"
        Me.NDATE.Name = "NDATE"
        Me.NDATE.Visible = False
        '
        'TENPO
        '
        Me.TENPO.DataPropertyName = "TENPO"
        Me.TENPO.HeaderText = "店舗"
        Me.TENPO.Name = "TENPO"
        Me.TENPO.Visible = False
        '
        'DENPNO
        '
        Me.DENPNO.DataPropertyName = "DENPNO"
        Me.DENPNO.HeaderText = "伝票種類"
        Me.DENPNO.Name = "DENPNO"
        Me.DENPNO.Visible = False
        '
        'KUBN
        '
        Me.KUBN.DataPropertyName = "KUBN"
        Me.KUBN.HeaderText = "区分"
        Me.KUBN.Name = "KUBN"
        Me.KUBN.Visible = False
        '
        'SIIRE
        '
        Me.SIIRE.DataPropertyName = "SIIRE"
        Me.SIIRE.HeaderText = "仕入先"
        Me.SIIRE.Name = "SIIRE"
        Me.SIIRE.Visible = False
        '
        'DENP
        '
        Me.DENP.DataPropertyName = "DENP"
        Me.DENP.HeaderText = "伝票番号"
        Me.DENP.Name = "DENP"
        Me.DENP.Visible = False
        '
        'SEQ
        '
        Me.SEQ.DataPropertyName = "SEQ"
        Me.SEQ.HeaderText = "SEQ"
        Me.SEQ.Name = "SEQ"
        Me.SEQ.Visible = False
        '
        'GYO
        '
        Me.GYO.DataPropertyName = "GYO"
        Me.GYO.HeaderText = "GYO"
        Me.GYO.Name = "GYO"
        Me.GYO.Visible = False
        '
        'MGYO
        '
        Me.MGYO.DataPropertyName = "MGYO"
        Me.MGYO.HeaderText = "MGYO"
        Me.MGYO.Name = "MGYO"
        Me.MGYO.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblBaudRate)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblPortNum)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(20, 580)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 32)
        Me.Panel1.TabIndex = 7
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBaudRate.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblBaudRate.Location = New System.Drawing.Point(244, 6)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(56, 18)
        Me.lblBaudRate.TabIndex = 4
        Me.lblBaudRate.Text = "115200"
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(167, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "通信速度："
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPortNum
        '
        Me.lblPortNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPortNum.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblPortNum.Location = New System.Drawing.Point(97, 6)
        Me.lblPortNum.Name = "lblPortNum"
        Me.lblPortNum.Size = New System.Drawing.Size(44, 18)
        Me.lblPortNum.TabIndex = 1
        Me.lblPortNum.Text = "COM1"
        Me.lblPortNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "通信ポート："
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessage
        '
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(376, 580)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(624, 28)
        Me.lblMessage.TabIndex = 8
        Me.lblMessage.Text = "　発行するデータを マウスで選択します。 （ドラッグ 又は ctrl ＋ クリック で個別選択）"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessage.Visible = False
        '
        'pnlHedda
        '
        Me.pnlHedda.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlHedda.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlHedda.Controls.Add(Me.Label6)
        Me.pnlHedda.Controls.Add(Me.cboSiire_To)
        Me.pnlHedda.Controls.Add(Me.Label7)
        Me.pnlHedda.Controls.Add(Me.txt品番)
        Me.pnlHedda.Controls.Add(Me.Label5)
        Me.pnlHedda.Controls.Add(Me.Label4)
        Me.pnlHedda.Controls.Add(Me.txt種別)
        Me.pnlHedda.Controls.Add(Me.Label1)
        Me.pnlHedda.Controls.Add(Me.lblSiireNM_To)
        Me.pnlHedda.Controls.Add(Me.txtSiire_To)
        Me.pnlHedda.Controls.Add(Me.cboSiire_From)
        Me.pnlHedda.Controls.Add(Me.txtSiire_From)
        Me.pnlHedda.Controls.Add(Me.lblSiireNM_From)
        Me.pnlHedda.Controls.Add(Me.lblSiireCD)
        Me.pnlHedda.Location = New System.Drawing.Point(20, 100)
        Me.pnlHedda.Name = "pnlHedda"
        Me.pnlHedda.Size = New System.Drawing.Size(964, 80)
        Me.pnlHedda.TabIndex = 0
        '
        'cboSiire_To
        '
        Me.cboSiire_To.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboSiire_To.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiire_To.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboSiire_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSiire_To.FormattingEnabled = True
        Me.cboSiire_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSiire_To.Items.AddRange(New Object() {" 01 仕入", " 02 返品", " 03 値引", " 04 現金仕入", " 05 現金返品"})
        Me.cboSiire_To.Location = New System.Drawing.Point(580, 44)
        Me.cboSiire_To.MaxDropDownItems = 10
        Me.cboSiire_To.Name = "cboSiire_To"
        Me.cboSiire_To.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSiire_To.Size = New System.Drawing.Size(20, 21)
        Me.cboSiire_To.TabIndex = 28
        Me.cboSiire_To.TabStop = False
        Me.cboSiire_To.Tag = "1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(476, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 15)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "～"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt品番
        '
        Me.txt品番.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt品番.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt品番.Location = New System.Drawing.Point(600, 8)
        Me.txt品番.MaxLength = 15
        Me.txt品番.Name = "txt品番"
        Me.txt品番.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.All
        Me.txt品番.NnsDecimal = 0
        Me.txt品番.NnsDefault = ""
        Me.txt品番.NnsErrValue = False
        Me.txt品番.NnsExitCheck = True
        Me.txt品番.NnsFormat = ""
        Me.txt品番.NnsMaxByte = 32767
        Me.txt品番.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txt品番.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt品番.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Normal
        Me.txt品番.NnsMsg = ""
        Me.txt品番.NnsNextFocus = True
        Me.txt品番.NnsOnlyChar = ""
        Me.txt品番.NnsSelAll = True
        Me.txt品番.Nnsﾏｲﾅｽ = False
        Me.txt品番.Size = New System.Drawing.Size(156, 22)
        Me.txt品番.TabIndex = 1
        Me.txt品番.Tag = "5"
        Me.txt品番.Text = "123456789012345"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(512, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 22)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "品　番:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(188, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(177, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = " 0:発注と仕入  1:発注   2:仕入 "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt種別
        '
        Me.txt種別.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt種別.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt種別.Location = New System.Drawing.Point(144, 8)
        Me.txt種別.MaxLength = 2
        Me.txt種別.Name = "txt種別"
        Me.txt種別.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.All
        Me.txt種別.NnsDecimal = 0
        Me.txt種別.NnsDefault = "0"
        Me.txt種別.NnsErrValue = False
        Me.txt種別.NnsExitCheck = True
        Me.txt種別.NnsFormat = ""
        Me.txt種別.NnsMaxByte = 32767
        Me.txt種別.NnsMaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txt種別.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt種別.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric_Only
        Me.txt種別.NnsMsg = "入力の値が正しくありません"
        Me.txt種別.NnsNextFocus = True
        Me.txt種別.NnsOnlyChar = "012"
        Me.txt種別.NnsSelAll = True
        Me.txt種別.Nnsﾏｲﾅｽ = False
        Me.txt種別.Size = New System.Drawing.Size(40, 22)
        Me.txt種別.TabIndex = 0
        Me.txt種別.Tag = "5"
        Me.txt種別.Text = "0"
        Me.txt種別.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(40, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 22)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "発注／仕入:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSiireNM_To
        '
        Me.lblSiireNM_To.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSiireNM_To.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireNM_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireNM_To.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireNM_To.Location = New System.Drawing.Point(600, 44)
        Me.lblSiireNM_To.Name = "lblSiireNM_To"
        Me.lblSiireNM_To.Size = New System.Drawing.Size(224, 22)
        Me.lblSiireNM_To.TabIndex = 29
        Me.lblSiireNM_To.Text = "12345678901234567890"
        Me.lblSiireNM_To.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSiire_To
        '
        Me.txtSiire_To.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire_To.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSiire_To.Location = New System.Drawing.Point(512, 44)
        Me.txtSiire_To.MaxLength = 6
        Me.txtSiire_To.Name = "txtSiire_To"
        Me.txtSiire_To.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.All
        Me.txtSiire_To.NnsDecimal = 0
        Me.txtSiire_To.NnsDefault = "0"
        Me.txtSiire_To.NnsErrValue = False
        Me.txtSiire_To.NnsExitCheck = True
        Me.txtSiire_To.NnsFormat = ""
        Me.txtSiire_To.NnsMaxByte = 32767
        Me.txtSiire_To.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtSiire_To.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire_To.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric_Only
        Me.txtSiire_To.NnsMsg = "入力の値が正しくありません"
        Me.txtSiire_To.NnsNextFocus = False
        Me.txtSiire_To.NnsOnlyChar = ""
        Me.txtSiire_To.NnsSelAll = True
        Me.txtSiire_To.Nnsﾏｲﾅｽ = False
        Me.txtSiire_To.Size = New System.Drawing.Size(68, 22)
        Me.txtSiire_To.TabIndex = 3
        Me.txtSiire_To.Tag = "5"
        Me.txtSiire_To.Text = "123456"
        Me.txtSiire_To.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboSiire_From
        '
        Me.cboSiire_From.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cboSiire_From.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiire_From.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboSiire_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboSiire_From.FormattingEnabled = True
        Me.cboSiire_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboSiire_From.Items.AddRange(New Object() {" 01 仕入", " 02 返品", " 03 値引", " 04 現金仕入", " 05 現金返品"})
        Me.cboSiire_From.Location = New System.Drawing.Point(212, 44)
        Me.cboSiire_From.MaxDropDownItems = 10
        Me.cboSiire_From.Name = "cboSiire_From"
        Me.cboSiire_From.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSiire_From.Size = New System.Drawing.Size(20, 21)
        Me.cboSiire_From.TabIndex = 26
        Me.cboSiire_From.TabStop = False
        Me.cboSiire_From.Tag = "1"
        '
        'txtSiire_From
        '
        Me.txtSiire_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSiire_From.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSiire_From.Location = New System.Drawing.Point(144, 44)
        Me.txtSiire_From.MaxLength = 6
        Me.txtSiire_From.Name = "txtSiire_From"
        Me.txtSiire_From.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.All
        Me.txtSiire_From.NnsDecimal = 0
        Me.txtSiire_From.NnsDefault = "0"
        Me.txtSiire_From.NnsErrValue = False
        Me.txtSiire_From.NnsExitCheck = True
        Me.txtSiire_From.NnsFormat = ""
        Me.txtSiire_From.NnsMaxByte = 32767
        Me.txtSiire_From.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtSiire_From.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSiire_From.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric_Only
        Me.txtSiire_From.NnsMsg = "入力の値が正しくありません"
        Me.txtSiire_From.NnsNextFocus = True
        Me.txtSiire_From.NnsOnlyChar = ""
        Me.txtSiire_From.NnsSelAll = True
        Me.txtSiire_From.Nnsﾏｲﾅｽ = False
        Me.txtSiire_From.Size = New System.Drawing.Size(68, 22)
        Me.txtSiire_From.TabIndex = 2
        Me.txtSiire_From.Tag = "5"
        Me.txtSiire_From.Text = "123456"
        Me.txtSiire_From.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSiireNM_From
        '
        Me.lblSiireNM_From.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSiireNM_From.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireNM_From.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireNM_From.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireNM_From.Location = New System.Drawing.Point(232, 44)
        Me.lblSiireNM_From.Name = "lblSiireNM_From"
        Me.lblSiireNM_From.Size = New System.Drawing.Size(224, 22)
        Me.lblSiireNM_From.TabIndex = 25
        Me.lblSiireNM_From.Text = "12345678901234567890"
        Me.lblSiireNM_From.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSiireCD
        '
        Me.lblSiireCD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSiireCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSiireCD.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSiireCD.Location = New System.Drawing.Point(40, 44)
        Me.lblSiireCD.Name = "lblSiireCD"
        Me.lblSiireCD.Size = New System.Drawing.Size(104, 22)
        Me.lblSiireCD.TabIndex = 23
        Me.lblSiireCD.Text = "ブランド*:"
        Me.lblSiireCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(760, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(162, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "入力無き場合は 検索条件外"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSK0310
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1011, 711)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlHedda)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvTAG)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.CntFP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmSK0310"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "SK0310発注伝票入力"
        CType(Me.dgvTAG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlHedda.ResumeLayout(False)
        Me.pnlHedda.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents lbl処理区分 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents dgvTAG As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPortNum As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents DENPNONM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S_DATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JANNM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HINBAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COLONM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIZENM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKINS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UKIN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KOSU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SEL As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Complete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ITAK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BUMONNM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KISETUNM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HINKUBNNM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NDATE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TENPO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DENPNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KUBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SIIRE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DENP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SEQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GYO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MGYO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlHedda As System.Windows.Forms.Panel
    Friend WithEvents cboSiire_From As System.Windows.Forms.ComboBox
    Friend WithEvents txtSiire_From As NnsTextBox.NnsTextBox
    Friend WithEvents lblSiireNM_From As System.Windows.Forms.Label
    Friend WithEvents lblSiireCD As System.Windows.Forms.Label
    Friend WithEvents cboSiire_To As System.Windows.Forms.ComboBox
    Friend WithEvents txtSiire_To As NnsTextBox.NnsTextBox
    Friend WithEvents lblSiireNM_To As System.Windows.Forms.Label
    Friend WithEvents txt種別 As NnsTextBox.NnsTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt品番 As NnsTextBox.NnsTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
