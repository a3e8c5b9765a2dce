Partial Class ProductDataEditForm
    Inherits jp.pelrora.LabelPrintClient.Z01I01V01.Forms.BaseSubForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductDataEditForm))
        Me.lblUserNM = New System.Windows.Forms.Label()
        Me.lblMemberID = New System.Windows.Forms.Label()
        Me.lblGroup = New System.Windows.Forms.Label()
        Me.lblPGNM = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbtax_rate_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown()
        Me.lblTaxRateKbn = New System.Windows.Forms.Label()
        Me.txtshohin_tanka = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditNumber()
        Me.txtshohin_jyuryo = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditNumber()
        Me.txttrans_yuso_kosu = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditNumber()
        Me.txttrans_shohin_suryo = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditNumber()
        Me.txtshohin_suryo = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditNumber()
        Me.btnshohin_cd = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton()
        Me.btnSetShohin = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton()
        Me.cmbsize_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown()
        Me.txtshohin_nm = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_kn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_cd = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSetShohin = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblTaxRate = New System.Windows.Forms.Label()
        Me.CollapseGroupBox2 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox()
        Me.cmbSaki_com_member_id = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnCancel = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton()
        Me.btnNext = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton()
        Me.btnSubmit = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton()
        Me.btnPrevious = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton()
        Me.lblLogin_group_id = New System.Windows.Forms.Label()
        Me.lblCom_member_id = New System.Windows.Forms.Label()
        Me.lblLogin_user_id = New System.Windows.Forms.Label()
        Me.CollapseGroupBox1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdohorei_sbt2 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdohorei_sbt1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdohorei_sbt0 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdohorei_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rdokakitome_security_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdokakitome_security_sbt0 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdokakitome_security_sbt1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdokakitome_security_sbt2 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rdowaremono_kbn1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdowaremono_kbn0 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdowaremono_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.rdonamamono_kbn1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdonamamono_kbn0 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdonamamono_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rdobinrui_kbn1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdobinrui_kbn0 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdobinrui_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rdosakasama_ng_kbn1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdosakasama_ng_kbn0 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdosakasama_ng_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.rdoshitadumi_ng_kbn1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdoshitadumi_ng_kbn0 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdoshitadumi_ng_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.rdoover_25kg_kbn1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdoover_25kg_kbn0 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.rdoover_25kg_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.RadioButtonEx()
        Me.CollapseGroupBox4 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox()
        Me.txtshohin_biko01 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko05 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko09 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko06 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko10 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko02 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko07 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko03 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko08 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.txtshohin_biko04 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText()
        Me.lblBiko09 = New System.Windows.Forms.Label()
        Me.lblBiko08 = New System.Windows.Forms.Label()
        Me.lblBiko10 = New System.Windows.Forms.Label()
        Me.lblBiko07 = New System.Windows.Forms.Label()
        Me.lblBiko06 = New System.Windows.Forms.Label()
        Me.lblBiko05 = New System.Windows.Forms.Label()
        Me.lblBiko04 = New System.Windows.Forms.Label()
        Me.lblBiko03 = New System.Windows.Forms.Label()
        Me.lblBiko02 = New System.Windows.Forms.Label()
        Me.lblBiko01 = New System.Windows.Forms.Label()
        Me.CollapseGroupBox3 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox()
        Me.frgGrid = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FlexGridEx()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblSum = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtyuso_kosu = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditNumber()
        Me.CollapsePanel1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapsePanel()
        Me.lblMode = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtshohin_tanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_jyuryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttrans_yuso_kosu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttrans_shohin_suryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_suryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnshohin_cd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSetShohin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_nm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_kn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_cd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CollapseGroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrevious, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CollapseGroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.CollapseGroupBox4.SuspendLayout()
        CType(Me.txtshohin_biko01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtshohin_biko04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CollapseGroupBox3.SuspendLayout()
        CType(Me.frgGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtyuso_kosu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CollapsePanel1.SuspendLayout()
        CType(Me.lblMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUserNM
        '
        Me.lblUserNM.AutoSize = True
        Me.lblUserNM.Location = New System.Drawing.Point(10, 81)
        Me.lblUserNM.Name = "lblUserNM"
        Me.lblUserNM.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblUserNM.Size = New System.Drawing.Size(54, 15)
        Me.lblUserNM.TabIndex = 14
        Me.lblUserNM.Text = "ユーザー："
        '
        'lblMemberID
        '
        Me.lblMemberID.AutoSize = True
        Me.lblMemberID.Location = New System.Drawing.Point(11, 40)
        Me.lblMemberID.Name = "lblMemberID"
        Me.lblMemberID.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblMemberID.Size = New System.Drawing.Size(49, 15)
        Me.lblMemberID.TabIndex = 13
        Me.lblMemberID.Text = "会員ID："
        '
        'lblGroup
        '
        Me.lblGroup.AutoSize = True
        Me.lblGroup.Location = New System.Drawing.Point(10, 61)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblGroup.Size = New System.Drawing.Size(52, 15)
        Me.lblGroup.TabIndex = 12
        Me.lblGroup.Text = "グループ："
        '
        'lblPGNM
        '
        Me.lblPGNM.AutoSize = True
        Me.lblPGNM.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPGNM.Location = New System.Drawing.Point(12, 9)
        Me.lblPGNM.Name = "lblPGNM"
        Me.lblPGNM.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblPGNM.Size = New System.Drawing.Size(209, 24)
        Me.lblPGNM.TabIndex = 11
        Me.lblPGNM.Text = "商品マスタメンテナンス"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbtax_rate_kbn)
        Me.GroupBox1.Controls.Add(Me.lblTaxRateKbn)
        Me.GroupBox1.Controls.Add(Me.txtshohin_tanka)
        Me.GroupBox1.Controls.Add(Me.txtshohin_jyuryo)
        Me.GroupBox1.Controls.Add(Me.txttrans_yuso_kosu)
        Me.GroupBox1.Controls.Add(Me.txttrans_shohin_suryo)
        Me.GroupBox1.Controls.Add(Me.txtshohin_suryo)
        Me.GroupBox1.Controls.Add(Me.btnshohin_cd)
        Me.GroupBox1.Controls.Add(Me.btnSetShohin)
        Me.GroupBox1.Controls.Add(Me.cmbsize_kbn)
        Me.GroupBox1.Controls.Add(Me.txtshohin_nm)
        Me.GroupBox1.Controls.Add(Me.txtshohin_kn)
        Me.GroupBox1.Controls.Add(Me.txtshohin_cd)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblSetShohin)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 114)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 284)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "商品基本情報"
        '
        'cmbtax_rate_kbn
        '
        Me.cmbtax_rate_kbn.BackColor = System.Drawing.Color.White
        Me.cmbtax_rate_kbn.BgColor = System.Drawing.Color.White
        Me.cmbtax_rate_kbn.CanCustomilze = True
        Me.cmbtax_rate_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtax_rate_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbtax_rate_kbn.FormattingEnabled = True
        Me.cmbtax_rate_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.cmbtax_rate_kbn.GuideText = Nothing
        Me.cmbtax_rate_kbn.IsRequired = False
        Me.cmbtax_rate_kbn.KBN_NAME = "消費税率区分"
        Me.cmbtax_rate_kbn.Location = New System.Drawing.Point(105, 253)
        Me.cmbtax_rate_kbn.Name = "cmbtax_rate_kbn"
        Me.cmbtax_rate_kbn.Size = New System.Drawing.Size(76, 20)
        Me.cmbtax_rate_kbn.TabIndex = 8
        Me.cmbtax_rate_kbn.Value = ""
        '
        'lblTaxRateKbn
        '
        Me.lblTaxRateKbn.AutoSize = True
        Me.lblTaxRateKbn.Location = New System.Drawing.Point(8, 255)
        Me.lblTaxRateKbn.Name = "lblTaxRateKbn"
        Me.lblTaxRateKbn.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblTaxRateKbn.Size = New System.Drawing.Size(80, 15)
        Me.lblTaxRateKbn.TabIndex = 16
        Me.lblTaxRateKbn.Text = "消費税率区分"
        '
        'txtshohin_tanka
        '
        Me.txtshohin_tanka.AllowMinus = False
        Me.txtshohin_tanka.BackColor = System.Drawing.Color.White
        Me.txtshohin_tanka.BgColor = System.Drawing.Color.White
        Me.txtshohin_tanka.CanCustomilze = True
        Me.txtshohin_tanka.DecMaxValue = CType(9999999, Long)
        Me.txtshohin_tanka.DecMinValue = CType(0, Long)
        Me.txtshohin_tanka.DecPlaces = 0
        Me.txtshohin_tanka.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_tanka.ForeColor = System.Drawing.Color.Black
        Me.txtshohin_tanka.Format = "#,##0"
        Me.txtshohin_tanka.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_tanka.GuideText = Nothing
        Me.txtshohin_tanka.HighLightText = True
        Me.txtshohin_tanka.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtshohin_tanka.IsRequired = False
        Me.txtshohin_tanka.LinkLabelControl = Nothing
        Me.txtshohin_tanka.Location = New System.Drawing.Point(105, 228)
        Me.txtshohin_tanka.MaxLength = 7
        Me.txtshohin_tanka.Name = "txtshohin_tanka"
        Me.txtshohin_tanka.Sign = False
        Me.txtshohin_tanka.Size = New System.Drawing.Size(76, 19)
        Me.txtshohin_tanka.TabIndex = 7
        Me.txtshohin_tanka.Tag = "9"
        Me.txtshohin_tanka.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtshohin_tanka.Value = ""
        '
        'txtshohin_jyuryo
        '
        Me.txtshohin_jyuryo.AllowMinus = False
        Me.txtshohin_jyuryo.BackColor = System.Drawing.Color.White
        Me.txtshohin_jyuryo.BgColor = System.Drawing.Color.White
        Me.txtshohin_jyuryo.CanCustomilze = True
        Me.txtshohin_jyuryo.DecMaxValue = CType(99999, Long)
        Me.txtshohin_jyuryo.DecMinValue = CType(0, Long)
        Me.txtshohin_jyuryo.DecPlaces = 0
        Me.txtshohin_jyuryo.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_jyuryo.ForeColor = System.Drawing.Color.Black
        Me.txtshohin_jyuryo.Format = "#,##0"
        Me.txtshohin_jyuryo.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_jyuryo.GuideText = Nothing
        Me.txtshohin_jyuryo.HighLightText = True
        Me.txtshohin_jyuryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtshohin_jyuryo.IsRequired = False
        Me.txtshohin_jyuryo.LinkLabelControl = Nothing
        Me.txtshohin_jyuryo.Location = New System.Drawing.Point(105, 204)
        Me.txtshohin_jyuryo.MaxLength = 5
        Me.txtshohin_jyuryo.Name = "txtshohin_jyuryo"
        Me.txtshohin_jyuryo.Sign = False
        Me.txtshohin_jyuryo.Size = New System.Drawing.Size(76, 19)
        Me.txtshohin_jyuryo.TabIndex = 6
        Me.txtshohin_jyuryo.Tag = "9"
        Me.txtshohin_jyuryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtshohin_jyuryo.Value = ""
        '
        'txttrans_yuso_kosu
        '
        Me.txttrans_yuso_kosu.AllowMinus = False
        Me.txttrans_yuso_kosu.BackColor = System.Drawing.Color.White
        Me.txttrans_yuso_kosu.BgColor = System.Drawing.Color.White
        Me.txttrans_yuso_kosu.CanCustomilze = True
        Me.txttrans_yuso_kosu.DecMaxValue = CType(99999, Long)
        Me.txttrans_yuso_kosu.DecMinValue = CType(0, Long)
        Me.txttrans_yuso_kosu.DecPlaces = 0
        Me.txttrans_yuso_kosu.FocusColor = System.Drawing.Color.LightBlue
        Me.txttrans_yuso_kosu.ForeColor = System.Drawing.Color.Black
        Me.txttrans_yuso_kosu.Format = "#,##0"
        Me.txttrans_yuso_kosu.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txttrans_yuso_kosu.GuideText = Nothing
        Me.txttrans_yuso_kosu.HighLightText = True
        Me.txttrans_yuso_kosu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txttrans_yuso_kosu.IsRequired = False
        Me.txttrans_yuso_kosu.LinkLabelControl = Nothing
        Me.txttrans_yuso_kosu.Location = New System.Drawing.Point(300, 228)
        Me.txttrans_yuso_kosu.MaxLength = 4
        Me.txttrans_yuso_kosu.Name = "txttrans_yuso_kosu"
        Me.txttrans_yuso_kosu.Sign = False
        Me.txttrans_yuso_kosu.Size = New System.Drawing.Size(76, 19)
        Me.txttrans_yuso_kosu.TabIndex = 10
        Me.txttrans_yuso_kosu.Tag = "9"
        Me.txttrans_yuso_kosu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txttrans_yuso_kosu.Value = ""
        '
        'txttrans_shohin_suryo
        '
        Me.txttrans_shohin_suryo.AllowMinus = False
        Me.txttrans_shohin_suryo.BackColor = System.Drawing.Color.White
        Me.txttrans_shohin_suryo.BgColor = System.Drawing.Color.White
        Me.txttrans_shohin_suryo.CanCustomilze = True
        Me.txttrans_shohin_suryo.DecMaxValue = CType(99999, Long)
        Me.txttrans_shohin_suryo.DecMinValue = CType(0, Long)
        Me.txttrans_shohin_suryo.DecPlaces = 0
        Me.txttrans_shohin_suryo.FocusColor = System.Drawing.Color.LightBlue
        Me.txttrans_shohin_suryo.ForeColor = System.Drawing.Color.Black
        Me.txttrans_shohin_suryo.Format = "#,##0"
        Me.txttrans_shohin_suryo.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txttrans_shohin_suryo.GuideText = Nothing
        Me.txttrans_shohin_suryo.HighLightText = True
        Me.txttrans_shohin_suryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txttrans_shohin_suryo.IsRequired = False
        Me.txttrans_shohin_suryo.LinkLabelControl = Nothing
        Me.txttrans_shohin_suryo.Location = New System.Drawing.Point(300, 204)
        Me.txttrans_shohin_suryo.MaxLength = 4
        Me.txttrans_shohin_suryo.Name = "txttrans_shohin_suryo"
        Me.txttrans_shohin_suryo.Sign = False
        Me.txttrans_shohin_suryo.Size = New System.Drawing.Size(76, 19)
        Me.txttrans_shohin_suryo.TabIndex = 9
        Me.txttrans_shohin_suryo.Tag = "9"
        Me.txttrans_shohin_suryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txttrans_shohin_suryo.Value = ""
        '
        'txtshohin_suryo
        '
        Me.txtshohin_suryo.AllowMinus = False
        Me.txtshohin_suryo.BackColor = System.Drawing.Color.White
        Me.txtshohin_suryo.BgColor = System.Drawing.Color.White
        Me.txtshohin_suryo.CanCustomilze = True
        Me.txtshohin_suryo.DecMaxValue = CType(99999, Long)
        Me.txtshohin_suryo.DecMinValue = CType(0, Long)
        Me.txtshohin_suryo.DecPlaces = 0
        Me.txtshohin_suryo.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_suryo.ForeColor = System.Drawing.Color.Black
        Me.txtshohin_suryo.Format = "#,##0"
        Me.txtshohin_suryo.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_suryo.GuideText = Nothing
        Me.txtshohin_suryo.HighLightText = True
        Me.txtshohin_suryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtshohin_suryo.IsRequired = False
        Me.txtshohin_suryo.LinkLabelControl = Nothing
        Me.txtshohin_suryo.Location = New System.Drawing.Point(105, 180)
        Me.txtshohin_suryo.MaxLength = 5
        Me.txtshohin_suryo.Name = "txtshohin_suryo"
        Me.txtshohin_suryo.Sign = False
        Me.txtshohin_suryo.Size = New System.Drawing.Size(76, 19)
        Me.txtshohin_suryo.TabIndex = 5
        Me.txtshohin_suryo.Tag = "9"
        Me.txtshohin_suryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtshohin_suryo.Value = ""
        '
        'btnshohin_cd
        '
        Me.btnshohin_cd.Assembly = ""
        Me.btnshohin_cd.CanCustomilze = True
        Me.btnshohin_cd.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnshohin_cd.GuideText = Nothing
        Me.btnshohin_cd.Location = New System.Drawing.Point(265, 81)
        Me.btnshohin_cd.Method = ""
        Me.btnshohin_cd.Name = "btnshohin_cd"
        Me.btnshohin_cd.Parameter = ""
        Me.btnshohin_cd.Size = New System.Drawing.Size(23, 23)
        Me.btnshohin_cd.TabIndex = 10
        Me.btnshohin_cd.TabStop = False
        Me.btnshohin_cd.Text = "▼"
        Me.btnshohin_cd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnshohin_cd.UseVisualStyleBackColor = True
        Me.btnshohin_cd.Value = Nothing
        '
        'btnSetShohin
        '
        Me.btnSetShohin.Assembly = ""
        Me.btnSetShohin.CanCustomilze = True
        Me.btnSetShohin.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnSetShohin.GuideText = Nothing
        Me.btnSetShohin.Location = New System.Drawing.Point(221, 36)
        Me.btnSetShohin.Method = ""
        Me.btnSetShohin.Name = "btnSetShohin"
        Me.btnSetShohin.Parameter = ""
        Me.btnSetShohin.Size = New System.Drawing.Size(99, 29)
        Me.btnSetShohin.TabIndex = 11
        Me.btnSetShohin.TabStop = False
        Me.btnSetShohin.Text = "セット商品入力"
        Me.btnSetShohin.UseVisualStyleBackColor = True
        Me.btnSetShohin.Value = Nothing
        '
        'cmbsize_kbn
        '
        Me.cmbsize_kbn.BackColor = System.Drawing.Color.White
        Me.cmbsize_kbn.BgColor = System.Drawing.Color.White
        Me.cmbsize_kbn.CanCustomilze = True
        Me.cmbsize_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsize_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbsize_kbn.FormattingEnabled = True
        Me.cmbsize_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.cmbsize_kbn.GuideText = Nothing
        Me.cmbsize_kbn.IsRequired = False
        Me.cmbsize_kbn.KBN_NAME = "商品サイズ区分"
        Me.cmbsize_kbn.Location = New System.Drawing.Point(106, 155)
        Me.cmbsize_kbn.Name = "cmbsize_kbn"
        Me.cmbsize_kbn.Size = New System.Drawing.Size(76, 20)
        Me.cmbsize_kbn.TabIndex = 4
        Me.cmbsize_kbn.Value = ""
        '
        'txtshohin_nm
        '
        Me.txtshohin_nm.AllowSpace = False
        Me.txtshohin_nm.BackColor = System.Drawing.Color.White
        Me.txtshohin_nm.BgColor = System.Drawing.Color.White
        Me.txtshohin_nm.CanCustomilze = True
        Me.txtshohin_nm.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_nm.Format = Nothing
        Me.txtshohin_nm.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_nm.GuideText = Nothing
        Me.txtshohin_nm.HighLightText = True
        Me.txtshohin_nm.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_nm.IsRequired = False
        Me.txtshohin_nm.LinkLabelControl = Nothing
        Me.txtshohin_nm.Location = New System.Drawing.Point(106, 107)
        Me.txtshohin_nm.MaxLength = 50
        Me.txtshohin_nm.Name = "txtshohin_nm"
        Me.txtshohin_nm.Size = New System.Drawing.Size(325, 19)
        Me.txtshohin_nm.TabIndex = 2
        Me.txtshohin_nm.Value = ""
        '
        'txtshohin_kn
        '
        Me.txtshohin_kn.AllowSpace = False
        Me.txtshohin_kn.BackColor = System.Drawing.Color.White
        Me.txtshohin_kn.BgColor = System.Drawing.Color.White
        Me.txtshohin_kn.CanCustomilze = True
        Me.txtshohin_kn.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_kn.Format = Nothing
        Me.txtshohin_kn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_kn.GuideText = Nothing
        Me.txtshohin_kn.HighLightText = True
        Me.txtshohin_kn.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txtshohin_kn.IsRequired = False
        Me.txtshohin_kn.LinkLabelControl = Nothing
        Me.txtshohin_kn.Location = New System.Drawing.Point(106, 131)
        Me.txtshohin_kn.MaxLength = 50
        Me.txtshohin_kn.Name = "txtshohin_kn"
        Me.txtshohin_kn.Size = New System.Drawing.Size(325, 19)
        Me.txtshohin_kn.TabIndex = 3
        Me.txtshohin_kn.Value = ""
        '
        'txtshohin_cd
        '
        Me.txtshohin_cd.AllowSpace = False
        Me.txtshohin_cd.BackColor = System.Drawing.Color.Yellow
        Me.txtshohin_cd.BgColor = System.Drawing.Color.Yellow
        Me.txtshohin_cd.CanCustomilze = True
        Me.txtshohin_cd.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_cd.Format = Nothing
        Me.txtshohin_cd.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_cd.GuideText = Nothing
        Me.txtshohin_cd.HighLightText = True
        Me.txtshohin_cd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtshohin_cd.IsRequired = True
        Me.txtshohin_cd.LinkLabelControl = Nothing
        Me.txtshohin_cd.Location = New System.Drawing.Point(106, 83)
        Me.txtshohin_cd.MaxLength = 20
        Me.txtshohin_cd.Name = "txtshohin_cd"
        Me.txtshohin_cd.Size = New System.Drawing.Size(153, 19)
        Me.txtshohin_cd.TabIndex = 1
        Me.txtshohin_cd.Value = ""
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(382, 231)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label21.Size = New System.Drawing.Size(20, 15)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "個"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(187, 231)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label11.Size = New System.Drawing.Size(20, 15)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "円"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(382, 207)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label13.Size = New System.Drawing.Size(20, 15)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "個"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(187, 206)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(15, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "ｇ"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(187, 182)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label32.Size = New System.Drawing.Size(20, 15)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "個"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(219, 230)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label20.Size = New System.Drawing.Size(68, 15)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "変換後口数"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 231)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(64, 15)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "単価(税込)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(219, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label12.Size = New System.Drawing.Size(68, 15)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "変換前口数"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 206)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(67, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "重量(グラム)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(32, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "数量"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(93, 15)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "商品サイズ／厚さ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(63, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "商品カナ名"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(44, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "商品名"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(56, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "商品番号"
        '
        'lblSetShohin
        '
        Me.lblSetShohin.AutoSize = True
        Me.lblSetShohin.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSetShohin.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSetShohin.Location = New System.Drawing.Point(102, 36)
        Me.lblSetShohin.Name = "lblSetShohin"
        Me.lblSetShohin.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblSetShohin.Size = New System.Drawing.Size(109, 27)
        Me.lblSetShohin.TabIndex = 14
        Me.lblSetShohin.Text = "通常商品"
        Me.lblSetShohin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(56, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "商品種別"
        '
        'LblTaxRate
        '
        Me.LblTaxRate.AutoSize = True
        Me.LblTaxRate.Location = New System.Drawing.Point(8, 255)
        Me.LblTaxRate.Name = "LblTaxRate"
        Me.LblTaxRate.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.LblTaxRate.Size = New System.Drawing.Size(56, 15)
        Me.LblTaxRate.TabIndex = 16
        Me.LblTaxRate.Text = "消費税率"
        '
        'CollapseGroupBox2
        '
        Me.CollapseGroupBox2.Caption = "出荷先発行指示連携"
        Me.CollapseGroupBox2.Controls.Add(Me.cmbSaki_com_member_id)
        Me.CollapseGroupBox2.Controls.Add(Me.Label14)
        Me.CollapseGroupBox2.Location = New System.Drawing.Point(460, 323)
        Me.CollapseGroupBox2.Name = "CollapseGroupBox2"
        Me.CollapseGroupBox2.Parallel_ID = 0
        Me.CollapseGroupBox2.Size = New System.Drawing.Size(550, 75)
        Me.CollapseGroupBox2.TabIndex = 2
        '
        'cmbSaki_com_member_id
        '
        Me.cmbSaki_com_member_id.BackColor = System.Drawing.Color.White
        Me.cmbSaki_com_member_id.BgColor = System.Drawing.Color.White
        Me.cmbSaki_com_member_id.CanCustomilze = True
        Me.cmbSaki_com_member_id.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaki_com_member_id.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbSaki_com_member_id.FormattingEnabled = True
        Me.cmbSaki_com_member_id.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.Group1
        Me.cmbSaki_com_member_id.GuideText = Nothing
        Me.cmbSaki_com_member_id.IsRequired = False
        Me.cmbSaki_com_member_id.KBN_NAME = "送り状種別"
        Me.cmbSaki_com_member_id.Location = New System.Drawing.Point(16, 42)
        Me.cmbSaki_com_member_id.Name = "cmbSaki_com_member_id"
        Me.cmbSaki_com_member_id.Size = New System.Drawing.Size(515, 20)
        Me.cmbSaki_com_member_id.TabIndex = 28
        Me.cmbSaki_com_member_id.Value = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label14.Size = New System.Drawing.Size(168, 15)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "出荷先発行指示会員／ユーザー"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnCancel)
        Me.GroupBox4.Controls.Add(Me.btnNext)
        Me.GroupBox4.Controls.Add(Me.btnSubmit)
        Me.GroupBox4.Controls.Add(Me.btnPrevious)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 643)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1008, 44)
        Me.GroupBox4.TabIndex = 22
        Me.GroupBox4.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.Assembly = ""
        Me.btnCancel.CanCustomilze = True
        Me.btnCancel.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnCancel.GuideText = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(10, 11)
        Me.btnCancel.Method = ""
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Parameter = ""
        Me.btnCancel.Size = New System.Drawing.Size(75, 31)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "戻る"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Value = Nothing
        '
        'btnNext
        '
        Me.btnNext.Assembly = ""
        Me.btnNext.CanCustomilze = True
        Me.btnNext.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnNext.GuideText = Nothing
        Me.btnNext.Location = New System.Drawing.Point(506, 11)
        Me.btnNext.Method = ""
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Parameter = ""
        Me.btnNext.Size = New System.Drawing.Size(75, 31)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Text = "次へ"
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Value = Nothing
        '
        'btnSubmit
        '
        Me.btnSubmit.Assembly = ""
        Me.btnSubmit.CanCustomilze = True
        Me.btnSubmit.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnSubmit.GuideText = Nothing
        Me.btnSubmit.Location = New System.Drawing.Point(921, 11)
        Me.btnSubmit.Method = ""
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Parameter = ""
        Me.btnSubmit.Size = New System.Drawing.Size(75, 31)
        Me.btnSubmit.TabIndex = 7
        Me.btnSubmit.Text = "適用"
        Me.btnSubmit.UseVisualStyleBackColor = True
        Me.btnSubmit.Value = Nothing
        '
        'btnPrevious
        '
        Me.btnPrevious.Assembly = ""
        Me.btnPrevious.CanCustomilze = True
        Me.btnPrevious.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnPrevious.GuideText = Nothing
        Me.btnPrevious.Location = New System.Drawing.Point(425, 11)
        Me.btnPrevious.Method = ""
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Parameter = ""
        Me.btnPrevious.Size = New System.Drawing.Size(75, 31)
        Me.btnPrevious.TabIndex = 5
        Me.btnPrevious.Text = "前へ"
        Me.btnPrevious.UseVisualStyleBackColor = True
        Me.btnPrevious.Value = Nothing
        '
        'lblLogin_group_id
        '
        Me.lblLogin_group_id.AutoSize = True
        Me.lblLogin_group_id.Location = New System.Drawing.Point(70, 61)
        Me.lblLogin_group_id.Name = "lblLogin_group_id"
        Me.lblLogin_group_id.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblLogin_group_id.Size = New System.Drawing.Size(80, 15)
        Me.lblLogin_group_id.TabIndex = 12
        Me.lblLogin_group_id.Text = "Login_group_id"
        '
        'lblCom_member_id
        '
        Me.lblCom_member_id.AutoSize = True
        Me.lblCom_member_id.Location = New System.Drawing.Point(71, 40)
        Me.lblCom_member_id.Name = "lblCom_member_id"
        Me.lblCom_member_id.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblCom_member_id.Size = New System.Drawing.Size(88, 15)
        Me.lblCom_member_id.TabIndex = 13
        Me.lblCom_member_id.Text = "Com_member_id"
        '
        'lblLogin_user_id
        '
        Me.lblLogin_user_id.AutoSize = True
        Me.lblLogin_user_id.Location = New System.Drawing.Point(70, 81)
        Me.lblLogin_user_id.Name = "lblLogin_user_id"
        Me.lblLogin_user_id.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblLogin_user_id.Size = New System.Drawing.Size(74, 15)
        Me.lblLogin_user_id.TabIndex = 14
        Me.lblLogin_user_id.Text = "Login_user_id"
        '
        'CollapseGroupBox1
        '
        Me.CollapseGroupBox1.Caption = "取扱い方法"
        Me.CollapseGroupBox1.Controls.Add(Me.Label35)
        Me.CollapseGroupBox1.Controls.Add(Me.Label36)
        Me.CollapseGroupBox1.Controls.Add(Me.Label37)
        Me.CollapseGroupBox1.Controls.Add(Me.Label38)
        Me.CollapseGroupBox1.Controls.Add(Me.Label39)
        Me.CollapseGroupBox1.Controls.Add(Me.Label40)
        Me.CollapseGroupBox1.Controls.Add(Me.Label41)
        Me.CollapseGroupBox1.Controls.Add(Me.Label42)
        Me.CollapseGroupBox1.Controls.Add(Me.Panel1)
        Me.CollapseGroupBox1.Controls.Add(Me.Panel2)
        Me.CollapseGroupBox1.Controls.Add(Me.Panel3)
        Me.CollapseGroupBox1.Controls.Add(Me.Panel4)
        Me.CollapseGroupBox1.Controls.Add(Me.Panel5)
        Me.CollapseGroupBox1.Controls.Add(Me.Panel6)
        Me.CollapseGroupBox1.Controls.Add(Me.Panel7)
        Me.CollapseGroupBox1.Controls.Add(Me.Panel8)
        Me.CollapseGroupBox1.Location = New System.Drawing.Point(460, 114)
        Me.CollapseGroupBox1.Name = "CollapseGroupBox1"
        Me.CollapseGroupBox1.Parallel_ID = 0
        Me.CollapseGroupBox1.Size = New System.Drawing.Size(550, 185)
        Me.CollapseGroupBox1.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 174)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label35.Size = New System.Drawing.Size(80, 15)
        Me.Label35.TabIndex = 46
        Me.Label35.Text = "25kg超重量物"
        Me.Label35.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 152)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label36.Size = New System.Drawing.Size(67, 15)
        Me.Label36.TabIndex = 45
        Me.Label36.Text = "下積み厳禁"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 108)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label37.Size = New System.Drawing.Size(37, 15)
        Me.Label37.TabIndex = 47
        Me.Label37.Text = "ビン類"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 130)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label38.Size = New System.Drawing.Size(61, 15)
        Me.Label38.TabIndex = 48
        Me.Label38.Text = "逆さま厳禁"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 86)
        Me.Label39.Name = "Label39"
        Me.Label39.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label39.Size = New System.Drawing.Size(46, 15)
        Me.Label39.TabIndex = 44
        Me.Label39.Text = "なまもの"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 64)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label40.Size = New System.Drawing.Size(56, 15)
        Me.Label40.TabIndex = 41
        Me.Label40.Text = "こわれもの"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 42)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label41.Size = New System.Drawing.Size(84, 15)
        Me.Label41.TabIndex = 42
        Me.Label41.Text = "書留／ｾｷｭﾘﾃｨ"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(8, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label42.Size = New System.Drawing.Size(56, 15)
        Me.Label42.TabIndex = 43
        Me.Label42.Text = "保冷種別"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rdohorei_sbt2)
        Me.Panel1.Controls.Add(Me.rdohorei_sbt1)
        Me.Panel1.Controls.Add(Me.rdohorei_sbt0)
        Me.Panel1.Controls.Add(Me.rdohorei_sbt)
        Me.Panel1.Location = New System.Drawing.Point(103, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(436, 19)
        Me.Panel1.TabIndex = 1
        '
        'rdohorei_sbt2
        '
        Me.rdohorei_sbt2.AutoSize = True
        Me.rdohorei_sbt2.CanCustomilze = True
        Me.rdohorei_sbt2.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdohorei_sbt2.GuideText = Nothing
        Me.rdohorei_sbt2.Location = New System.Drawing.Point(263, 1)
        Me.rdohorei_sbt2.Name = "rdohorei_sbt2"
        Me.rdohorei_sbt2.Size = New System.Drawing.Size(47, 16)
        Me.rdohorei_sbt2.TabIndex = 4
        Me.rdohorei_sbt2.Text = "冷凍"
        Me.rdohorei_sbt2.UseVisualStyleBackColor = True
        Me.rdohorei_sbt2.Value = False
        '
        'rdohorei_sbt1
        '
        Me.rdohorei_sbt1.AutoSize = True
        Me.rdohorei_sbt1.CanCustomilze = True
        Me.rdohorei_sbt1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdohorei_sbt1.GuideText = Nothing
        Me.rdohorei_sbt1.Location = New System.Drawing.Point(150, 1)
        Me.rdohorei_sbt1.Name = "rdohorei_sbt1"
        Me.rdohorei_sbt1.Size = New System.Drawing.Size(51, 16)
        Me.rdohorei_sbt1.TabIndex = 3
        Me.rdohorei_sbt1.Text = "チルド"
        Me.rdohorei_sbt1.UseVisualStyleBackColor = True
        Me.rdohorei_sbt1.Value = False
        '
        'rdohorei_sbt0
        '
        Me.rdohorei_sbt0.AutoSize = True
        Me.rdohorei_sbt0.CanCustomilze = True
        Me.rdohorei_sbt0.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdohorei_sbt0.GuideText = Nothing
        Me.rdohorei_sbt0.Location = New System.Drawing.Point(78, 1)
        Me.rdohorei_sbt0.Name = "rdohorei_sbt0"
        Me.rdohorei_sbt0.Size = New System.Drawing.Size(66, 16)
        Me.rdohorei_sbt0.TabIndex = 2
        Me.rdohorei_sbt0.Text = "保冷なし"
        Me.rdohorei_sbt0.UseVisualStyleBackColor = True
        Me.rdohorei_sbt0.Value = False
        '
        'rdohorei_sbt
        '
        Me.rdohorei_sbt.AutoSize = True
        Me.rdohorei_sbt.CanCustomilze = True
        Me.rdohorei_sbt.Checked = True
        Me.rdohorei_sbt.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdohorei_sbt.GuideText = Nothing
        Me.rdohorei_sbt.Location = New System.Drawing.Point(6, 1)
        Me.rdohorei_sbt.Name = "rdohorei_sbt"
        Me.rdohorei_sbt.Size = New System.Drawing.Size(66, 16)
        Me.rdohorei_sbt.TabIndex = 1
        Me.rdohorei_sbt.TabStop = True
        Me.rdohorei_sbt.Text = "指定なし"
        Me.rdohorei_sbt.UseVisualStyleBackColor = True
        Me.rdohorei_sbt.Value = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rdokakitome_security_sbt)
        Me.Panel2.Controls.Add(Me.rdokakitome_security_sbt0)
        Me.Panel2.Controls.Add(Me.rdokakitome_security_sbt1)
        Me.Panel2.Controls.Add(Me.rdokakitome_security_sbt2)
        Me.Panel2.Location = New System.Drawing.Point(103, 42)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(436, 19)
        Me.Panel2.TabIndex = 2
        '
        'rdokakitome_security_sbt
        '
        Me.rdokakitome_security_sbt.AutoSize = True
        Me.rdokakitome_security_sbt.CanCustomilze = True
        Me.rdokakitome_security_sbt.Checked = True
        Me.rdokakitome_security_sbt.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdokakitome_security_sbt.GuideText = Nothing
        Me.rdokakitome_security_sbt.Location = New System.Drawing.Point(6, 1)
        Me.rdokakitome_security_sbt.Name = "rdokakitome_security_sbt"
        Me.rdokakitome_security_sbt.Size = New System.Drawing.Size(66, 16)
        Me.rdokakitome_security_sbt.TabIndex = 1
        Me.rdokakitome_security_sbt.TabStop = True
        Me.rdokakitome_security_sbt.Text = "指定なし"
        Me.rdokakitome_security_sbt.UseVisualStyleBackColor = True
        Me.rdokakitome_security_sbt.Value = True
        '
        'rdokakitome_security_sbt0
        '
        Me.rdokakitome_security_sbt0.AutoSize = True
        Me.rdokakitome_security_sbt0.CanCustomilze = True
        Me.rdokakitome_security_sbt0.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdokakitome_security_sbt0.GuideText = Nothing
        Me.rdokakitome_security_sbt0.Location = New System.Drawing.Point(78, 1)
        Me.rdokakitome_security_sbt0.Name = "rdokakitome_security_sbt0"
        Me.rdokakitome_security_sbt0.Size = New System.Drawing.Size(42, 16)
        Me.rdokakitome_security_sbt0.TabIndex = 2
        Me.rdokakitome_security_sbt0.Text = "なし"
        Me.rdokakitome_security_sbt0.UseVisualStyleBackColor = True
        Me.rdokakitome_security_sbt0.Value = False
        '
        'rdokakitome_security_sbt1
        '
        Me.rdokakitome_security_sbt1.AutoSize = True
        Me.rdokakitome_security_sbt1.CanCustomilze = True
        Me.rdokakitome_security_sbt1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdokakitome_security_sbt1.GuideText = Nothing
        Me.rdokakitome_security_sbt1.Location = New System.Drawing.Point(150, 1)
        Me.rdokakitome_security_sbt1.Name = "rdokakitome_security_sbt1"
        Me.rdokakitome_security_sbt1.Size = New System.Drawing.Size(107, 16)
        Me.rdokakitome_security_sbt1.TabIndex = 3
        Me.rdokakitome_security_sbt1.Text = "簡易書留（代引）"
        Me.rdokakitome_security_sbt1.UseVisualStyleBackColor = True
        Me.rdokakitome_security_sbt1.Value = False
        '
        'rdokakitome_security_sbt2
        '
        Me.rdokakitome_security_sbt2.AutoSize = True
        Me.rdokakitome_security_sbt2.CanCustomilze = True
        Me.rdokakitome_security_sbt2.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdokakitome_security_sbt2.GuideText = Nothing
        Me.rdokakitome_security_sbt2.Location = New System.Drawing.Point(263, 1)
        Me.rdokakitome_security_sbt2.Name = "rdokakitome_security_sbt2"
        Me.rdokakitome_security_sbt2.Size = New System.Drawing.Size(146, 16)
        Me.rdokakitome_security_sbt2.TabIndex = 4
        Me.rdokakitome_security_sbt2.Text = "書留（代引）／セキュリティ"
        Me.rdokakitome_security_sbt2.UseVisualStyleBackColor = True
        Me.rdokakitome_security_sbt2.Value = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rdowaremono_kbn1)
        Me.Panel3.Controls.Add(Me.rdowaremono_kbn0)
        Me.Panel3.Controls.Add(Me.rdowaremono_kbn)
        Me.Panel3.Location = New System.Drawing.Point(103, 64)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(279, 19)
        Me.Panel3.TabIndex = 3
        '
        'rdowaremono_kbn1
        '
        Me.rdowaremono_kbn1.AutoSize = True
        Me.rdowaremono_kbn1.CanCustomilze = True
        Me.rdowaremono_kbn1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdowaremono_kbn1.GuideText = Nothing
        Me.rdowaremono_kbn1.Location = New System.Drawing.Point(150, 2)
        Me.rdowaremono_kbn1.Name = "rdowaremono_kbn1"
        Me.rdowaremono_kbn1.Size = New System.Drawing.Size(41, 16)
        Me.rdowaremono_kbn1.TabIndex = 3
        Me.rdowaremono_kbn1.Text = "あり"
        Me.rdowaremono_kbn1.UseVisualStyleBackColor = True
        Me.rdowaremono_kbn1.Value = False
        '
        'rdowaremono_kbn0
        '
        Me.rdowaremono_kbn0.AutoSize = True
        Me.rdowaremono_kbn0.CanCustomilze = True
        Me.rdowaremono_kbn0.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdowaremono_kbn0.GuideText = Nothing
        Me.rdowaremono_kbn0.Location = New System.Drawing.Point(78, 2)
        Me.rdowaremono_kbn0.Name = "rdowaremono_kbn0"
        Me.rdowaremono_kbn0.Size = New System.Drawing.Size(42, 16)
        Me.rdowaremono_kbn0.TabIndex = 2
        Me.rdowaremono_kbn0.Text = "なし"
        Me.rdowaremono_kbn0.UseVisualStyleBackColor = True
        Me.rdowaremono_kbn0.Value = False
        '
        'rdowaremono_kbn
        '
        Me.rdowaremono_kbn.AutoSize = True
        Me.rdowaremono_kbn.CanCustomilze = True
        Me.rdowaremono_kbn.Checked = True
        Me.rdowaremono_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdowaremono_kbn.GuideText = Nothing
        Me.rdowaremono_kbn.Location = New System.Drawing.Point(6, 2)
        Me.rdowaremono_kbn.Name = "rdowaremono_kbn"
        Me.rdowaremono_kbn.Size = New System.Drawing.Size(66, 16)
        Me.rdowaremono_kbn.TabIndex = 1
        Me.rdowaremono_kbn.TabStop = True
        Me.rdowaremono_kbn.Text = "指定なし"
        Me.rdowaremono_kbn.UseVisualStyleBackColor = True
        Me.rdowaremono_kbn.Value = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.rdonamamono_kbn1)
        Me.Panel4.Controls.Add(Me.rdonamamono_kbn0)
        Me.Panel4.Controls.Add(Me.rdonamamono_kbn)
        Me.Panel4.Location = New System.Drawing.Point(103, 86)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(279, 19)
        Me.Panel4.TabIndex = 4
        '
        'rdonamamono_kbn1
        '
        Me.rdonamamono_kbn1.AutoSize = True
        Me.rdonamamono_kbn1.CanCustomilze = True
        Me.rdonamamono_kbn1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdonamamono_kbn1.GuideText = Nothing
        Me.rdonamamono_kbn1.Location = New System.Drawing.Point(150, 2)
        Me.rdonamamono_kbn1.Name = "rdonamamono_kbn1"
        Me.rdonamamono_kbn1.Size = New System.Drawing.Size(41, 16)
        Me.rdonamamono_kbn1.TabIndex = 3
        Me.rdonamamono_kbn1.Text = "あり"
        Me.rdonamamono_kbn1.UseVisualStyleBackColor = True
        Me.rdonamamono_kbn1.Value = False
        '
        'rdonamamono_kbn0
        '
        Me.rdonamamono_kbn0.AutoSize = True
        Me.rdonamamono_kbn0.CanCustomilze = True
        Me.rdonamamono_kbn0.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdonamamono_kbn0.GuideText = Nothing
        Me.rdonamamono_kbn0.Location = New System.Drawing.Point(78, 2)
        Me.rdonamamono_kbn0.Name = "rdonamamono_kbn0"
        Me.rdonamamono_kbn0.Size = New System.Drawing.Size(42, 16)
        Me.rdonamamono_kbn0.TabIndex = 2
        Me.rdonamamono_kbn0.Text = "なし"
        Me.rdonamamono_kbn0.UseVisualStyleBackColor = True
        Me.rdonamamono_kbn0.Value = False
        '
        'rdonamamono_kbn
        '
        Me.rdonamamono_kbn.AutoSize = True
        Me.rdonamamono_kbn.CanCustomilze = True
        Me.rdonamamono_kbn.Checked = True
        Me.rdonamamono_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdonamamono_kbn.GuideText = Nothing
        Me.rdonamamono_kbn.Location = New System.Drawing.Point(6, 2)
        Me.rdonamamono_kbn.Name = "rdonamamono_kbn"
        Me.rdonamamono_kbn.Size = New System.Drawing.Size(66, 16)
        Me.rdonamamono_kbn.TabIndex = 1
        Me.rdonamamono_kbn.TabStop = True
        Me.rdonamamono_kbn.Text = "指定なし"
        Me.rdonamamono_kbn.UseVisualStyleBackColor = True
        Me.rdonamamono_kbn.Value = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rdobinrui_kbn1)
        Me.Panel5.Controls.Add(Me.rdobinrui_kbn0)
        Me.Panel5.Controls.Add(Me.rdobinrui_kbn)
        Me.Panel5.Location = New System.Drawing.Point(103, 108)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(279, 19)
        Me.Panel5.TabIndex = 5
        '
        'rdobinrui_kbn1
        '
        Me.rdobinrui_kbn1.AutoSize = True
        Me.rdobinrui_kbn1.CanCustomilze = True
        Me.rdobinrui_kbn1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdobinrui_kbn1.GuideText = Nothing
        Me.rdobinrui_kbn1.Location = New System.Drawing.Point(150, 1)
        Me.rdobinrui_kbn1.Name = "rdobinrui_kbn1"
        Me.rdobinrui_kbn1.Size = New System.Drawing.Size(41, 16)
        Me.rdobinrui_kbn1.TabIndex = 3
        Me.rdobinrui_kbn1.Text = "あり"
        Me.rdobinrui_kbn1.UseVisualStyleBackColor = True
        Me.rdobinrui_kbn1.Value = False
        '
        'rdobinrui_kbn0
        '
        Me.rdobinrui_kbn0.AutoSize = True
        Me.rdobinrui_kbn0.CanCustomilze = True
        Me.rdobinrui_kbn0.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdobinrui_kbn0.GuideText = Nothing
        Me.rdobinrui_kbn0.Location = New System.Drawing.Point(78, 1)
        Me.rdobinrui_kbn0.Name = "rdobinrui_kbn0"
        Me.rdobinrui_kbn0.Size = New System.Drawing.Size(42, 16)
        Me.rdobinrui_kbn0.TabIndex = 2
        Me.rdobinrui_kbn0.Text = "なし"
        Me.rdobinrui_kbn0.UseVisualStyleBackColor = True
        Me.rdobinrui_kbn0.Value = False
        '
        'rdobinrui_kbn
        '
        Me.rdobinrui_kbn.AutoSize = True
        Me.rdobinrui_kbn.CanCustomilze = True
        Me.rdobinrui_kbn.Checked = True
        Me.rdobinrui_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdobinrui_kbn.GuideText = Nothing
        Me.rdobinrui_kbn.Location = New System.Drawing.Point(6, 1)
        Me.rdobinrui_kbn.Name = "rdobinrui_kbn"
        Me.rdobinrui_kbn.Size = New System.Drawing.Size(66, 16)
        Me.rdobinrui_kbn.TabIndex = 1
        Me.rdobinrui_kbn.TabStop = True
        Me.rdobinrui_kbn.Text = "指定なし"
        Me.rdobinrui_kbn.UseVisualStyleBackColor = True
        Me.rdobinrui_kbn.Value = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rdosakasama_ng_kbn1)
        Me.Panel6.Controls.Add(Me.rdosakasama_ng_kbn0)
        Me.Panel6.Controls.Add(Me.rdosakasama_ng_kbn)
        Me.Panel6.Location = New System.Drawing.Point(103, 130)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(279, 19)
        Me.Panel6.TabIndex = 6
        '
        'rdosakasama_ng_kbn1
        '
        Me.rdosakasama_ng_kbn1.AutoSize = True
        Me.rdosakasama_ng_kbn1.CanCustomilze = True
        Me.rdosakasama_ng_kbn1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdosakasama_ng_kbn1.GuideText = Nothing
        Me.rdosakasama_ng_kbn1.Location = New System.Drawing.Point(150, 1)
        Me.rdosakasama_ng_kbn1.Name = "rdosakasama_ng_kbn1"
        Me.rdosakasama_ng_kbn1.Size = New System.Drawing.Size(41, 16)
        Me.rdosakasama_ng_kbn1.TabIndex = 3
        Me.rdosakasama_ng_kbn1.Text = "あり"
        Me.rdosakasama_ng_kbn1.UseVisualStyleBackColor = True
        Me.rdosakasama_ng_kbn1.Value = False
        '
        'rdosakasama_ng_kbn0
        '
        Me.rdosakasama_ng_kbn0.AutoSize = True
        Me.rdosakasama_ng_kbn0.CanCustomilze = True
        Me.rdosakasama_ng_kbn0.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdosakasama_ng_kbn0.GuideText = Nothing
        Me.rdosakasama_ng_kbn0.Location = New System.Drawing.Point(78, 1)
        Me.rdosakasama_ng_kbn0.Name = "rdosakasama_ng_kbn0"
        Me.rdosakasama_ng_kbn0.Size = New System.Drawing.Size(42, 16)
        Me.rdosakasama_ng_kbn0.TabIndex = 2
        Me.rdosakasama_ng_kbn0.Text = "なし"
        Me.rdosakasama_ng_kbn0.UseVisualStyleBackColor = True
        Me.rdosakasama_ng_kbn0.Value = False
        '
        'rdosakasama_ng_kbn
        '
        Me.rdosakasama_ng_kbn.AutoSize = True
        Me.rdosakasama_ng_kbn.CanCustomilze = True
        Me.rdosakasama_ng_kbn.Checked = True
        Me.rdosakasama_ng_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdosakasama_ng_kbn.GuideText = Nothing
        Me.rdosakasama_ng_kbn.Location = New System.Drawing.Point(6, 1)
        Me.rdosakasama_ng_kbn.Name = "rdosakasama_ng_kbn"
        Me.rdosakasama_ng_kbn.Size = New System.Drawing.Size(66, 16)
        Me.rdosakasama_ng_kbn.TabIndex = 1
        Me.rdosakasama_ng_kbn.TabStop = True
        Me.rdosakasama_ng_kbn.Text = "指定なし"
        Me.rdosakasama_ng_kbn.UseVisualStyleBackColor = True
        Me.rdosakasama_ng_kbn.Value = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.rdoshitadumi_ng_kbn1)
        Me.Panel7.Controls.Add(Me.rdoshitadumi_ng_kbn0)
        Me.Panel7.Controls.Add(Me.rdoshitadumi_ng_kbn)
        Me.Panel7.Location = New System.Drawing.Point(103, 152)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(279, 19)
        Me.Panel7.TabIndex = 7
        '
        'rdoshitadumi_ng_kbn1
        '
        Me.rdoshitadumi_ng_kbn1.AutoSize = True
        Me.rdoshitadumi_ng_kbn1.CanCustomilze = True
        Me.rdoshitadumi_ng_kbn1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdoshitadumi_ng_kbn1.GuideText = Nothing
        Me.rdoshitadumi_ng_kbn1.Location = New System.Drawing.Point(150, 1)
        Me.rdoshitadumi_ng_kbn1.Name = "rdoshitadumi_ng_kbn1"
        Me.rdoshitadumi_ng_kbn1.Size = New System.Drawing.Size(41, 16)
        Me.rdoshitadumi_ng_kbn1.TabIndex = 3
        Me.rdoshitadumi_ng_kbn1.Text = "あり"
        Me.rdoshitadumi_ng_kbn1.UseVisualStyleBackColor = True
        Me.rdoshitadumi_ng_kbn1.Value = False
        '
        'rdoshitadumi_ng_kbn0
        '
        Me.rdoshitadumi_ng_kbn0.AutoSize = True
        Me.rdoshitadumi_ng_kbn0.CanCustomilze = True
        Me.rdoshitadumi_ng_kbn0.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdoshitadumi_ng_kbn0.GuideText = Nothing
        Me.rdoshitadumi_ng_kbn0.Location = New System.Drawing.Point(78, 1)
        Me.rdoshitadumi_ng_kbn0.Name = "rdoshitadumi_ng_kbn0"
        Me.rdoshitadumi_ng_kbn0.Size = New System.Drawing.Size(42, 16)
        Me.rdoshitadumi_ng_kbn0.TabIndex = 2
        Me.rdoshitadumi_ng_kbn0.Text = "なし"
        Me.rdoshitadumi_ng_kbn0.UseVisualStyleBackColor = True
        Me.rdoshitadumi_ng_kbn0.Value = False
        '
        'rdoshitadumi_ng_kbn
        '
        Me.rdoshitadumi_ng_kbn.AutoSize = True
        Me.rdoshitadumi_ng_kbn.CanCustomilze = True
        Me.rdoshitadumi_ng_kbn.Checked = True
        Me.rdoshitadumi_ng_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdoshitadumi_ng_kbn.GuideText = Nothing
        Me.rdoshitadumi_ng_kbn.Location = New System.Drawing.Point(6, 1)
        Me.rdoshitadumi_ng_kbn.Name = "rdoshitadumi_ng_kbn"
        Me.rdoshitadumi_ng_kbn.Size = New System.Drawing.Size(66, 16)
        Me.rdoshitadumi_ng_kbn.TabIndex = 1
        Me.rdoshitadumi_ng_kbn.TabStop = True
        Me.rdoshitadumi_ng_kbn.Text = "指定なし"
        Me.rdoshitadumi_ng_kbn.UseVisualStyleBackColor = True
        Me.rdoshitadumi_ng_kbn.Value = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.rdoover_25kg_kbn1)
        Me.Panel8.Controls.Add(Me.rdoover_25kg_kbn0)
        Me.Panel8.Controls.Add(Me.rdoover_25kg_kbn)
        Me.Panel8.Location = New System.Drawing.Point(103, 174)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(279, 19)
        Me.Panel8.TabIndex = 8
        Me.Panel8.Visible = False
        '
        'rdoover_25kg_kbn1
        '
        Me.rdoover_25kg_kbn1.AutoSize = True
        Me.rdoover_25kg_kbn1.CanCustomilze = True
        Me.rdoover_25kg_kbn1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdoover_25kg_kbn1.GuideText = Nothing
        Me.rdoover_25kg_kbn1.Location = New System.Drawing.Point(150, 1)
        Me.rdoover_25kg_kbn1.Name = "rdoover_25kg_kbn1"
        Me.rdoover_25kg_kbn1.Size = New System.Drawing.Size(41, 16)
        Me.rdoover_25kg_kbn1.TabIndex = 3
        Me.rdoover_25kg_kbn1.Text = "あり"
        Me.rdoover_25kg_kbn1.UseVisualStyleBackColor = True
        Me.rdoover_25kg_kbn1.Value = False
        Me.rdoover_25kg_kbn1.Visible = False
        '
        'rdoover_25kg_kbn0
        '
        Me.rdoover_25kg_kbn0.AutoSize = True
        Me.rdoover_25kg_kbn0.CanCustomilze = True
        Me.rdoover_25kg_kbn0.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdoover_25kg_kbn0.GuideText = Nothing
        Me.rdoover_25kg_kbn0.Location = New System.Drawing.Point(78, 1)
        Me.rdoover_25kg_kbn0.Name = "rdoover_25kg_kbn0"
        Me.rdoover_25kg_kbn0.Size = New System.Drawing.Size(42, 16)
        Me.rdoover_25kg_kbn0.TabIndex = 2
        Me.rdoover_25kg_kbn0.Text = "なし"
        Me.rdoover_25kg_kbn0.UseVisualStyleBackColor = True
        Me.rdoover_25kg_kbn0.Value = False
        Me.rdoover_25kg_kbn0.Visible = False
        '
        'rdoover_25kg_kbn
        '
        Me.rdoover_25kg_kbn.AutoSize = True
        Me.rdoover_25kg_kbn.CanCustomilze = True
        Me.rdoover_25kg_kbn.Checked = True
        Me.rdoover_25kg_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.rdoover_25kg_kbn.GuideText = Nothing
        Me.rdoover_25kg_kbn.Location = New System.Drawing.Point(6, 1)
        Me.rdoover_25kg_kbn.Name = "rdoover_25kg_kbn"
        Me.rdoover_25kg_kbn.Size = New System.Drawing.Size(66, 16)
        Me.rdoover_25kg_kbn.TabIndex = 1
        Me.rdoover_25kg_kbn.TabStop = True
        Me.rdoover_25kg_kbn.Text = "指定なし"
        Me.rdoover_25kg_kbn.UseVisualStyleBackColor = True
        Me.rdoover_25kg_kbn.Value = True
        Me.rdoover_25kg_kbn.Visible = False
        '
        'CollapseGroupBox4
        '
        Me.CollapseGroupBox4.Caption = "商品備考欄"
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko01)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko05)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko09)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko06)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko10)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko02)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko07)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko03)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko08)
        Me.CollapseGroupBox4.Controls.Add(Me.txtshohin_biko04)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko09)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko08)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko10)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko07)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko06)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko05)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko04)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko03)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko02)
        Me.CollapseGroupBox4.Controls.Add(Me.lblBiko01)
        Me.CollapseGroupBox4.Location = New System.Drawing.Point(4, 153)
        Me.CollapseGroupBox4.Name = "CollapseGroupBox4"
        Me.CollapseGroupBox4.Parallel_ID = 0
        Me.CollapseGroupBox4.Size = New System.Drawing.Size(1001, 88)
        Me.CollapseGroupBox4.TabIndex = 4
        '
        'txtshohin_biko01
        '
        Me.txtshohin_biko01.AllowSpace = False
        Me.txtshohin_biko01.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko01.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko01.CanCustomilze = True
        Me.txtshohin_biko01.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko01.Format = Nothing
        Me.txtshohin_biko01.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko01.GuideText = Nothing
        Me.txtshohin_biko01.HighLightText = True
        Me.txtshohin_biko01.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko01.IsRequired = False
        Me.txtshohin_biko01.LinkLabelControl = Nothing
        Me.txtshohin_biko01.Location = New System.Drawing.Point(28, 20)
        Me.txtshohin_biko01.MaxLength = 50
        Me.txtshohin_biko01.Name = "txtshohin_biko01"
        Me.txtshohin_biko01.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko01.TabIndex = 1
        Me.txtshohin_biko01.Value = ""
        '
        'txtshohin_biko05
        '
        Me.txtshohin_biko05.AllowSpace = False
        Me.txtshohin_biko05.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko05.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko05.CanCustomilze = True
        Me.txtshohin_biko05.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko05.Format = Nothing
        Me.txtshohin_biko05.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko05.GuideText = Nothing
        Me.txtshohin_biko05.HighLightText = True
        Me.txtshohin_biko05.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko05.IsRequired = False
        Me.txtshohin_biko05.LinkLabelControl = Nothing
        Me.txtshohin_biko05.Location = New System.Drawing.Point(28, 42)
        Me.txtshohin_biko05.MaxLength = 50
        Me.txtshohin_biko05.Name = "txtshohin_biko05"
        Me.txtshohin_biko05.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko05.TabIndex = 5
        Me.txtshohin_biko05.Value = ""
        '
        'txtshohin_biko09
        '
        Me.txtshohin_biko09.AllowSpace = False
        Me.txtshohin_biko09.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko09.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko09.CanCustomilze = True
        Me.txtshohin_biko09.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko09.Format = Nothing
        Me.txtshohin_biko09.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko09.GuideText = Nothing
        Me.txtshohin_biko09.HighLightText = True
        Me.txtshohin_biko09.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko09.IsRequired = False
        Me.txtshohin_biko09.LinkLabelControl = Nothing
        Me.txtshohin_biko09.Location = New System.Drawing.Point(28, 64)
        Me.txtshohin_biko09.MaxLength = 50
        Me.txtshohin_biko09.Name = "txtshohin_biko09"
        Me.txtshohin_biko09.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko09.TabIndex = 9
        Me.txtshohin_biko09.Value = ""
        '
        'txtshohin_biko06
        '
        Me.txtshohin_biko06.AllowSpace = False
        Me.txtshohin_biko06.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko06.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko06.CanCustomilze = True
        Me.txtshohin_biko06.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko06.Format = Nothing
        Me.txtshohin_biko06.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko06.GuideText = Nothing
        Me.txtshohin_biko06.HighLightText = True
        Me.txtshohin_biko06.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko06.IsRequired = False
        Me.txtshohin_biko06.LinkLabelControl = Nothing
        Me.txtshohin_biko06.Location = New System.Drawing.Point(275, 42)
        Me.txtshohin_biko06.MaxLength = 50
        Me.txtshohin_biko06.Name = "txtshohin_biko06"
        Me.txtshohin_biko06.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko06.TabIndex = 6
        Me.txtshohin_biko06.Value = ""
        '
        'txtshohin_biko10
        '
        Me.txtshohin_biko10.AllowSpace = False
        Me.txtshohin_biko10.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko10.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko10.CanCustomilze = True
        Me.txtshohin_biko10.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko10.Format = Nothing
        Me.txtshohin_biko10.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko10.GuideText = Nothing
        Me.txtshohin_biko10.HighLightText = True
        Me.txtshohin_biko10.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko10.IsRequired = False
        Me.txtshohin_biko10.LinkLabelControl = Nothing
        Me.txtshohin_biko10.Location = New System.Drawing.Point(275, 64)
        Me.txtshohin_biko10.MaxLength = 50
        Me.txtshohin_biko10.Name = "txtshohin_biko10"
        Me.txtshohin_biko10.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko10.TabIndex = 10
        Me.txtshohin_biko10.Value = ""
        '
        'txtshohin_biko02
        '
        Me.txtshohin_biko02.AllowSpace = False
        Me.txtshohin_biko02.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko02.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko02.CanCustomilze = True
        Me.txtshohin_biko02.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko02.Format = Nothing
        Me.txtshohin_biko02.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko02.GuideText = Nothing
        Me.txtshohin_biko02.HighLightText = True
        Me.txtshohin_biko02.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko02.IsRequired = False
        Me.txtshohin_biko02.LinkLabelControl = Nothing
        Me.txtshohin_biko02.Location = New System.Drawing.Point(275, 20)
        Me.txtshohin_biko02.MaxLength = 50
        Me.txtshohin_biko02.Name = "txtshohin_biko02"
        Me.txtshohin_biko02.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko02.TabIndex = 2
        Me.txtshohin_biko02.Value = ""
        '
        'txtshohin_biko07
        '
        Me.txtshohin_biko07.AllowSpace = False
        Me.txtshohin_biko07.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko07.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko07.CanCustomilze = True
        Me.txtshohin_biko07.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko07.Format = Nothing
        Me.txtshohin_biko07.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko07.GuideText = Nothing
        Me.txtshohin_biko07.HighLightText = True
        Me.txtshohin_biko07.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko07.IsRequired = False
        Me.txtshohin_biko07.LinkLabelControl = Nothing
        Me.txtshohin_biko07.Location = New System.Drawing.Point(522, 42)
        Me.txtshohin_biko07.MaxLength = 50
        Me.txtshohin_biko07.Name = "txtshohin_biko07"
        Me.txtshohin_biko07.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko07.TabIndex = 7
        Me.txtshohin_biko07.Value = ""
        '
        'txtshohin_biko03
        '
        Me.txtshohin_biko03.AllowSpace = False
        Me.txtshohin_biko03.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko03.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko03.CanCustomilze = True
        Me.txtshohin_biko03.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko03.Format = Nothing
        Me.txtshohin_biko03.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko03.GuideText = Nothing
        Me.txtshohin_biko03.HighLightText = True
        Me.txtshohin_biko03.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko03.IsRequired = False
        Me.txtshohin_biko03.LinkLabelControl = Nothing
        Me.txtshohin_biko03.Location = New System.Drawing.Point(522, 20)
        Me.txtshohin_biko03.MaxLength = 50
        Me.txtshohin_biko03.Name = "txtshohin_biko03"
        Me.txtshohin_biko03.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko03.TabIndex = 3
        Me.txtshohin_biko03.Value = ""
        '
        'txtshohin_biko08
        '
        Me.txtshohin_biko08.AllowSpace = False
        Me.txtshohin_biko08.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko08.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko08.CanCustomilze = True
        Me.txtshohin_biko08.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko08.Format = Nothing
        Me.txtshohin_biko08.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko08.GuideText = Nothing
        Me.txtshohin_biko08.HighLightText = True
        Me.txtshohin_biko08.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko08.IsRequired = False
        Me.txtshohin_biko08.LinkLabelControl = Nothing
        Me.txtshohin_biko08.Location = New System.Drawing.Point(769, 42)
        Me.txtshohin_biko08.MaxLength = 50
        Me.txtshohin_biko08.Name = "txtshohin_biko08"
        Me.txtshohin_biko08.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko08.TabIndex = 8
        Me.txtshohin_biko08.Value = ""
        '
        'txtshohin_biko04
        '
        Me.txtshohin_biko04.AllowSpace = False
        Me.txtshohin_biko04.BackColor = System.Drawing.Color.White
        Me.txtshohin_biko04.BgColor = System.Drawing.Color.White
        Me.txtshohin_biko04.CanCustomilze = True
        Me.txtshohin_biko04.FocusColor = System.Drawing.Color.LightBlue
        Me.txtshohin_biko04.Format = Nothing
        Me.txtshohin_biko04.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtshohin_biko04.GuideText = Nothing
        Me.txtshohin_biko04.HighLightText = True
        Me.txtshohin_biko04.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtshohin_biko04.IsRequired = False
        Me.txtshohin_biko04.LinkLabelControl = Nothing
        Me.txtshohin_biko04.Location = New System.Drawing.Point(769, 20)
        Me.txtshohin_biko04.MaxLength = 50
        Me.txtshohin_biko04.Name = "txtshohin_biko04"
        Me.txtshohin_biko04.Size = New System.Drawing.Size(223, 19)
        Me.txtshohin_biko04.TabIndex = 4
        Me.txtshohin_biko04.Value = ""
        '
        'lblBiko09
        '
        Me.lblBiko09.AutoSize = True
        Me.lblBiko09.Location = New System.Drawing.Point(10, 66)
        Me.lblBiko09.Name = "lblBiko09"
        Me.lblBiko09.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko09.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko09.TabIndex = 44
        Me.lblBiko09.Text = "９"
        '
        'lblBiko08
        '
        Me.lblBiko08.AutoSize = True
        Me.lblBiko08.Location = New System.Drawing.Point(749, 44)
        Me.lblBiko08.Name = "lblBiko08"
        Me.lblBiko08.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko08.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko08.TabIndex = 43
        Me.lblBiko08.Text = "８"
        '
        'lblBiko10
        '
        Me.lblBiko10.AutoSize = True
        Me.lblBiko10.Location = New System.Drawing.Point(251, 66)
        Me.lblBiko10.Name = "lblBiko10"
        Me.lblBiko10.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko10.Size = New System.Drawing.Size(24, 15)
        Me.lblBiko10.TabIndex = 45
        Me.lblBiko10.Text = "１０"
        '
        'lblBiko07
        '
        Me.lblBiko07.AutoSize = True
        Me.lblBiko07.Location = New System.Drawing.Point(502, 44)
        Me.lblBiko07.Name = "lblBiko07"
        Me.lblBiko07.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko07.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko07.TabIndex = 47
        Me.lblBiko07.Text = "７"
        '
        'lblBiko06
        '
        Me.lblBiko06.AutoSize = True
        Me.lblBiko06.Location = New System.Drawing.Point(255, 44)
        Me.lblBiko06.Name = "lblBiko06"
        Me.lblBiko06.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko06.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko06.TabIndex = 46
        Me.lblBiko06.Text = "６"
        '
        'lblBiko05
        '
        Me.lblBiko05.AutoSize = True
        Me.lblBiko05.Location = New System.Drawing.Point(10, 44)
        Me.lblBiko05.Name = "lblBiko05"
        Me.lblBiko05.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko05.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko05.TabIndex = 39
        Me.lblBiko05.Text = "５"
        '
        'lblBiko04
        '
        Me.lblBiko04.AutoSize = True
        Me.lblBiko04.Location = New System.Drawing.Point(749, 22)
        Me.lblBiko04.Name = "lblBiko04"
        Me.lblBiko04.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko04.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko04.TabIndex = 38
        Me.lblBiko04.Text = "４"
        '
        'lblBiko03
        '
        Me.lblBiko03.AutoSize = True
        Me.lblBiko03.Location = New System.Drawing.Point(502, 22)
        Me.lblBiko03.Name = "lblBiko03"
        Me.lblBiko03.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko03.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko03.TabIndex = 40
        Me.lblBiko03.Text = "３"
        '
        'lblBiko02
        '
        Me.lblBiko02.AutoSize = True
        Me.lblBiko02.Location = New System.Drawing.Point(255, 22)
        Me.lblBiko02.Name = "lblBiko02"
        Me.lblBiko02.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko02.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko02.TabIndex = 42
        Me.lblBiko02.Text = "２"
        '
        'lblBiko01
        '
        Me.lblBiko01.AutoSize = True
        Me.lblBiko01.Location = New System.Drawing.Point(10, 22)
        Me.lblBiko01.Name = "lblBiko01"
        Me.lblBiko01.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko01.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko01.TabIndex = 41
        Me.lblBiko01.Text = "１"
        '
        'CollapseGroupBox3
        '
        Me.CollapseGroupBox3.Caption = "セット商品登録情報"
        Me.CollapseGroupBox3.Controls.Add(Me.frgGrid)
        Me.CollapseGroupBox3.Controls.Add(Me.Label16)
        Me.CollapseGroupBox3.Controls.Add(Me.lblSum)
        Me.CollapseGroupBox3.Controls.Add(Me.Label15)
        Me.CollapseGroupBox3.Controls.Add(Me.txtyuso_kosu)
        Me.CollapseGroupBox3.Location = New System.Drawing.Point(4, 4)
        Me.CollapseGroupBox3.Name = "CollapseGroupBox3"
        Me.CollapseGroupBox3.Parallel_ID = 0
        Me.CollapseGroupBox3.Size = New System.Drawing.Size(1001, 143)
        Me.CollapseGroupBox3.TabIndex = 3
        '
        'frgGrid
        '
        Me.frgGrid.AllCheckBox = Nothing
        Me.frgGrid.AllowAddNew = True
        Me.frgGrid.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.frgGrid.AutoGenerateColumns = False
        Me.frgGrid.ColumnInfo = resources.GetString("frgGrid.ColumnInfo")
        Me.frgGrid.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.frgGrid.GuideText = Nothing
        Me.frgGrid.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.frgGrid.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.frgGrid.Location = New System.Drawing.Point(8, 23)
        Me.frgGrid.Name = "frgGrid"
        Me.frgGrid.Rows.Count = 1
        Me.frgGrid.Rows.DefaultSize = 18
        Me.frgGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.frgGrid.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.frgGrid.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
        Me.frgGrid.Size = New System.Drawing.Size(991, 77)
        Me.frgGrid.StyleInfo = resources.GetString("frgGrid.StyleInfo")
        Me.frgGrid.TabIndex = 0
        Me.frgGrid.Value = Nothing
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(818, 102)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label16.Size = New System.Drawing.Size(80, 15)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "商品合計個数"
        '
        'lblSum
        '
        Me.lblSum.Location = New System.Drawing.Point(904, 102)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblSum.Size = New System.Drawing.Size(76, 15)
        Me.lblSum.TabIndex = 16
        Me.lblSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(818, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label15.Size = New System.Drawing.Size(68, 15)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "複数個口数"
        Me.Label15.Visible = False
        '
        'txtyuso_kosu
        '
        Me.txtyuso_kosu.AllowMinus = False
        Me.txtyuso_kosu.BackColor = System.Drawing.Color.White
        Me.txtyuso_kosu.BgColor = System.Drawing.Color.White
        Me.txtyuso_kosu.CanCustomilze = True
        Me.txtyuso_kosu.DecMaxValue = CType(999, Long)
        Me.txtyuso_kosu.DecMinValue = CType(0, Long)
        Me.txtyuso_kosu.DecPlaces = 0
        Me.txtyuso_kosu.FocusColor = System.Drawing.Color.LightBlue
        Me.txtyuso_kosu.ForeColor = System.Drawing.Color.Black
        Me.txtyuso_kosu.Format = "#,##0"
        Me.txtyuso_kosu.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.txtyuso_kosu.GuideText = Nothing
        Me.txtyuso_kosu.HighLightText = True
        Me.txtyuso_kosu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtyuso_kosu.IsRequired = False
        Me.txtyuso_kosu.LinkLabelControl = Nothing
        Me.txtyuso_kosu.Location = New System.Drawing.Point(904, 118)
        Me.txtyuso_kosu.MaxLength = 3
        Me.txtyuso_kosu.Name = "txtyuso_kosu"
        Me.txtyuso_kosu.Sign = False
        Me.txtyuso_kosu.Size = New System.Drawing.Size(76, 19)
        Me.txtyuso_kosu.TabIndex = 1
        Me.txtyuso_kosu.Tag = "9"
        Me.txtyuso_kosu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtyuso_kosu.Value = ""
        Me.txtyuso_kosu.Visible = False
        '
        'CollapsePanel1
        '
        Me.CollapsePanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsePanel1.AutoScroll = True
        Me.CollapsePanel1.Controls.Add(Me.CollapseGroupBox3)
        Me.CollapsePanel1.Controls.Add(Me.CollapseGroupBox4)
        Me.CollapsePanel1.Location = New System.Drawing.Point(5, 404)
        Me.CollapsePanel1.Name = "CollapsePanel1"
        Me.CollapsePanel1.Size = New System.Drawing.Size(1008, 243)
        Me.CollapsePanel1.TabIndex = 3
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMode.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblMode.GuideText = Nothing
        Me.lblMode.Location = New System.Drawing.Point(227, 12)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(62, 21)
        Me.lblMode.TabIndex = 23
        Me.lblMode.Text = "Mode"
        Me.lblMode.Value = "Mode"
        '
        'ProductDataEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 689)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.CollapsePanel1)
        Me.Controls.Add(Me.CollapseGroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.CollapseGroupBox2)
        Me.Controls.Add(Me.lblLogin_user_id)
        Me.Controls.Add(Me.lblUserNM)
        Me.Controls.Add(Me.lblCom_member_id)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblMemberID)
        Me.Controls.Add(Me.lblLogin_group_id)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.lblPGNM)
        Me.MaximizeBox = False
        Me.Name = "Frm420107M08P01V01"
        Me.Text = FORM_NM
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtshohin_tanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_jyuryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttrans_yuso_kosu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttrans_shohin_suryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_suryo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnshohin_cd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSetShohin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_nm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_kn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_cd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CollapseGroupBox2.ResumeLayout(False)
        Me.CollapseGroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrevious, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CollapseGroupBox1.ResumeLayout(False)
        Me.CollapseGroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.CollapseGroupBox4.ResumeLayout(False)
        Me.CollapseGroupBox4.PerformLayout()
        CType(Me.txtshohin_biko01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtshohin_biko04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CollapseGroupBox3.ResumeLayout(False)
        Me.CollapseGroupBox3.PerformLayout()
        CType(Me.frgGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtyuso_kosu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CollapsePanel1.ResumeLayout(False)
        CType(Me.lblMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
