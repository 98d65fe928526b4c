Partial Class CustomerEditForm
    Inherits jp.pelrora.LabelPrintClient.Z01I01V01.Forms.BaseSubForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomerEditForm))
        Me.lblUserNM = New System.Windows.Forms.Label
        Me.lblMemberID = New System.Windows.Forms.Label
        Me.lblGroup = New System.Windows.Forms.Label
        Me.lblPGNM = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnTodoke_kokyaku_adr = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.txtKokyaku_zip = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.MaskedEditText
        Me.btnAdrToZip = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.btnZipToAdr = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.txtKokyakukana2_kn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.cmbKeisho_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.txtKokyaku_adr2 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyaku2_nm = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtMail1_adr = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyaku_key_cd = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyaku_tel = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyaku_fax = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyaku_intel = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyaku_adr3 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyaku_adr1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyakukana1_kn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtKokyaku1_nm = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.chkKokyaku_syuka_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CheckBoxEx
        Me.chkKokyaku_otodoke_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CheckBoxEx
        Me.chkKokyaku_goirai_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CheckBoxEx
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CollapseGroupBox1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbSaki_com_member_id = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.txtkokyaku_biko01 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko05 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko09 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko06 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko10 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko02 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko07 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko03 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko08 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.txtkokyaku_biko04 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.CollapseGroupBox2 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox
        Me.lblBiko09 = New System.Windows.Forms.Label
        Me.lblBiko08 = New System.Windows.Forms.Label
        Me.lblBiko10 = New System.Windows.Forms.Label
        Me.lblBiko07 = New System.Windows.Forms.Label
        Me.lblBiko06 = New System.Windows.Forms.Label
        Me.lblBiko05 = New System.Windows.Forms.Label
        Me.lblBiko04 = New System.Windows.Forms.Label
        Me.lblBiko03 = New System.Windows.Forms.Label
        Me.lblBiko02 = New System.Windows.Forms.Label
        Me.lblBiko01 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnKiji2_nm = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.txtKiji2_nm = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.btnKiji1_nm = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.txtKiji1_nm = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmbKyokudomemail_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.cmbSaihaitatsumail_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.cmbTodokemail_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmbHaitatsumail_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmbTodokehagaki_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmbNiokurishiji_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbKyokudome_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.cmbMotochaku_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbHorei_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbSyukajikan_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.cmbPrint_no = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbHaitatsujikan_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbYubin_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
        Me.CollapseGroupBox3 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox
        Me.frgGrid = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FlexGridEx
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnCancel = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.btnNext = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.btnSubmit = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.btnPrevious = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
        Me.lblLogin_group_id = New System.Windows.Forms.Label
        Me.lblCom_member_id = New System.Windows.Forms.Label
        Me.lblLogin_user_id = New System.Windows.Forms.Label
        Me.lblMode = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
        Me.GroupBox1.SuspendLayout()
        CType(Me.btnTodoke_kokyaku_adr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdrToZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnZipToAdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyakukana2_kn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku_adr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku2_nm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMail1_adr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku_key_cd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku_tel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku_fax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku_intel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku_adr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku_adr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyakukana1_kn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKokyaku1_nm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CollapseGroupBox1.SuspendLayout()
        CType(Me.txtkokyaku_biko01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtkokyaku_biko04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CollapseGroupBox2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.btnKiji2_nm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKiji2_nm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnKiji1_nm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKiji1_nm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.CollapseGroupBox3.SuspendLayout()
        CType(Me.frgGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrevious, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblPGNM.Text = "顧客マスタメンテナンス"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnTodoke_kokyaku_adr)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku_zip)
        Me.GroupBox1.Controls.Add(Me.btnAdrToZip)
        Me.GroupBox1.Controls.Add(Me.btnZipToAdr)
        Me.GroupBox1.Controls.Add(Me.txtKokyakukana2_kn)
        Me.GroupBox1.Controls.Add(Me.cmbKeisho_kbn)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku_adr2)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku2_nm)
        Me.GroupBox1.Controls.Add(Me.txtMail1_adr)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku_key_cd)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku_tel)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku_fax)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku_intel)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku_adr3)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku_adr1)
        Me.GroupBox1.Controls.Add(Me.txtKokyakukana1_kn)
        Me.GroupBox1.Controls.Add(Me.txtKokyaku1_nm)
        Me.GroupBox1.Controls.Add(Me.chkKokyaku_syuka_sbt)
        Me.GroupBox1.Controls.Add(Me.chkKokyaku_otodoke_sbt)
        Me.GroupBox1.Controls.Add(Me.chkKokyaku_goirai_sbt)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 101)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(550, 372)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "顧客基本情報"
        '
        'btnTodoke_kokyaku_adr
        '
        Me.btnTodoke_kokyaku_adr.Assembly = ""
        Me.btnTodoke_kokyaku_adr.CanCustomilze = True
        Me.btnTodoke_kokyaku_adr.Group = CType(0, Short)
        Me.btnTodoke_kokyaku_adr.GuideText = Nothing
        Me.btnTodoke_kokyaku_adr.Location = New System.Drawing.Point(314, 162)
        Me.btnTodoke_kokyaku_adr.Method = ""
        Me.btnTodoke_kokyaku_adr.Name = "btnTodoke_kokyaku_adr"
        Me.btnTodoke_kokyaku_adr.Parameter = ""
        Me.btnTodoke_kokyaku_adr.Size = New System.Drawing.Size(66, 23)
        Me.btnTodoke_kokyaku_adr.TabIndex = 13
        Me.btnTodoke_kokyaku_adr.Text = "住所選択"
        Me.btnTodoke_kokyaku_adr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTodoke_kokyaku_adr.UseVisualStyleBackColor = True
        Me.btnTodoke_kokyaku_adr.Value = Nothing
        '
        'txtKokyaku_zip
        '
        Me.txtKokyaku_zip.BackColor = System.Drawing.Color.White
        Me.txtKokyaku_zip.BgColor = System.Drawing.Color.White
        Me.txtKokyaku_zip.CanCustomilze = True
        Me.txtKokyaku_zip.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku_zip.Group = CType(0, Short)
        Me.txtKokyaku_zip.GuideText = Nothing
        Me.txtKokyaku_zip.HighLightText = True
        Me.txtKokyaku_zip.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKokyaku_zip.IsRequired = False
        Me.txtKokyaku_zip.Location = New System.Drawing.Point(96, 163)
        Me.txtKokyaku_zip.Mask = "000-0000"
        Me.txtKokyaku_zip.Name = "txtKokyaku_zip"
        Me.txtKokyaku_zip.Size = New System.Drawing.Size(68, 19)
        Me.txtKokyaku_zip.TabIndex = 10
        Me.txtKokyaku_zip.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.txtKokyaku_zip.Value = "___-____"
        '
        'btnAdrToZip
        '
        Me.btnAdrToZip.Assembly = ""
        Me.btnAdrToZip.CanCustomilze = True
        Me.btnAdrToZip.Group = CType(0, Short)
        Me.btnAdrToZip.GuideText = Nothing
        Me.btnAdrToZip.Location = New System.Drawing.Point(246, 162)
        Me.btnAdrToZip.Method = ""
        Me.btnAdrToZip.Name = "btnAdrToZip"
        Me.btnAdrToZip.Parameter = ""
        Me.btnAdrToZip.Size = New System.Drawing.Size(66, 23)
        Me.btnAdrToZip.TabIndex = 12
        Me.btnAdrToZip.Text = "住所→〒"
        Me.btnAdrToZip.UseVisualStyleBackColor = True
        Me.btnAdrToZip.Value = Nothing
        '
        'btnZipToAdr
        '
        Me.btnZipToAdr.Assembly = ""
        Me.btnZipToAdr.CanCustomilze = True
        Me.btnZipToAdr.Group = CType(0, Short)
        Me.btnZipToAdr.GuideText = Nothing
        Me.btnZipToAdr.Location = New System.Drawing.Point(178, 162)
        Me.btnZipToAdr.Method = ""
        Me.btnZipToAdr.Name = "btnZipToAdr"
        Me.btnZipToAdr.Parameter = ""
        Me.btnZipToAdr.Size = New System.Drawing.Size(66, 23)
        Me.btnZipToAdr.TabIndex = 11
        Me.btnZipToAdr.Text = "〒→住所"
        Me.btnZipToAdr.UseVisualStyleBackColor = True
        Me.btnZipToAdr.Value = Nothing
        '
        'txtKokyakukana2_kn
        '
        Me.txtKokyakukana2_kn.AllowSpace = False
        Me.txtKokyakukana2_kn.BackColor = System.Drawing.Color.White
        Me.txtKokyakukana2_kn.BgColor = System.Drawing.Color.White
        Me.txtKokyakukana2_kn.CanCustomilze = True
        Me.txtKokyakukana2_kn.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyakukana2_kn.Format = Nothing
        Me.txtKokyakukana2_kn.Group = CType(0, Short)
        Me.txtKokyakukana2_kn.GuideText = Nothing
        Me.txtKokyakukana2_kn.HighLightText = True
        Me.txtKokyakukana2_kn.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txtKokyakukana2_kn.IsRequired = False
        Me.txtKokyakukana2_kn.LinkLabelControl = Nothing
        Me.txtKokyakukana2_kn.Location = New System.Drawing.Point(96, 141)
        Me.txtKokyakukana2_kn.MaxLength = 60
        Me.txtKokyakukana2_kn.Name = "txtKokyakukana2_kn"
        Me.txtKokyakukana2_kn.Size = New System.Drawing.Size(285, 19)
        Me.txtKokyakukana2_kn.TabIndex = 9
        Me.txtKokyakukana2_kn.Value = ""
        '
        'cmbKeisho_kbn
        '
        Me.cmbKeisho_kbn.BackColor = System.Drawing.Color.White
        Me.cmbKeisho_kbn.BgColor = System.Drawing.Color.White
        Me.cmbKeisho_kbn.CanCustomilze = True
        Me.cmbKeisho_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKeisho_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbKeisho_kbn.FormattingEnabled = True
        Me.cmbKeisho_kbn.Group = CType(0, Short)
        Me.cmbKeisho_kbn.GuideText = Nothing
        Me.cmbKeisho_kbn.IsRequired = False
        Me.cmbKeisho_kbn.KBN_NAME = "敬称区分"
        Me.cmbKeisho_kbn.Location = New System.Drawing.Point(387, 97)
        Me.cmbKeisho_kbn.Name = "cmbKeisho_kbn"
        Me.cmbKeisho_kbn.Size = New System.Drawing.Size(76, 20)
        Me.cmbKeisho_kbn.TabIndex = 7
        Me.cmbKeisho_kbn.Value = ""
        '
        'txtKokyaku_adr2
        '
        Me.txtKokyaku_adr2.AllowSpace = False
        Me.txtKokyaku_adr2.BackColor = System.Drawing.Color.Yellow
        Me.txtKokyaku_adr2.BgColor = System.Drawing.Color.Yellow
        Me.txtKokyaku_adr2.CanCustomilze = True
        Me.txtKokyaku_adr2.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku_adr2.Format = Nothing
        Me.txtKokyaku_adr2.Group = CType(0, Short)
        Me.txtKokyaku_adr2.GuideText = Nothing
        Me.txtKokyaku_adr2.HighLightText = True
        Me.txtKokyaku_adr2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKokyaku_adr2.IsRequired = True
        Me.txtKokyaku_adr2.LinkLabelControl = Nothing
        Me.txtKokyaku_adr2.Location = New System.Drawing.Point(96, 208)
        Me.txtKokyaku_adr2.MaxLength = 50
        Me.txtKokyaku_adr2.Name = "txtKokyaku_adr2"
        Me.txtKokyaku_adr2.Size = New System.Drawing.Size(285, 19)
        Me.txtKokyaku_adr2.TabIndex = 15
        Me.txtKokyaku_adr2.Value = ""
        '
        'txtKokyaku2_nm
        '
        Me.txtKokyaku2_nm.AllowSpace = False
        Me.txtKokyaku2_nm.BackColor = System.Drawing.Color.Yellow
        Me.txtKokyaku2_nm.BgColor = System.Drawing.Color.Yellow
        Me.txtKokyaku2_nm.CanCustomilze = True
        Me.txtKokyaku2_nm.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku2_nm.Format = Nothing
        Me.txtKokyaku2_nm.Group = CType(0, Short)
        Me.txtKokyaku2_nm.GuideText = Nothing
        Me.txtKokyaku2_nm.HighLightText = True
        Me.txtKokyaku2_nm.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKokyaku2_nm.IsRequired = True
        Me.txtKokyaku2_nm.LinkLabelControl = Nothing
        Me.txtKokyaku2_nm.Location = New System.Drawing.Point(96, 97)
        Me.txtKokyaku2_nm.MaxLength = 50
        Me.txtKokyaku2_nm.Name = "txtKokyaku2_nm"
        Me.txtKokyaku2_nm.Size = New System.Drawing.Size(285, 19)
        Me.txtKokyaku2_nm.TabIndex = 6
        Me.txtKokyaku2_nm.Value = ""
        '
        'txtMail1_adr
        '
        Me.txtMail1_adr.AllowSpace = False
        Me.txtMail1_adr.BackColor = System.Drawing.Color.White
        Me.txtMail1_adr.BgColor = System.Drawing.Color.White
        Me.txtMail1_adr.CanCustomilze = True
        Me.txtMail1_adr.FocusColor = System.Drawing.Color.LightBlue
        Me.txtMail1_adr.Format = Nothing
        Me.txtMail1_adr.Group = CType(0, Short)
        Me.txtMail1_adr.GuideText = Nothing
        Me.txtMail1_adr.HighLightText = True
        Me.txtMail1_adr.IsRequired = False
        Me.txtMail1_adr.LinkLabelControl = Nothing
        Me.txtMail1_adr.Location = New System.Drawing.Point(96, 297)
        Me.txtMail1_adr.MaxLength = 100
        Me.txtMail1_adr.Name = "txtMail1_adr"
        Me.txtMail1_adr.Size = New System.Drawing.Size(285, 19)
        Me.txtMail1_adr.TabIndex = 20
        Me.txtMail1_adr.Tag = "Aa9S"
        Me.txtMail1_adr.Value = ""
        '
        'txtKokyaku_key_cd
        '
        Me.txtKokyaku_key_cd.AllowSpace = False
        Me.txtKokyaku_key_cd.BackColor = System.Drawing.Color.White
        Me.txtKokyaku_key_cd.BgColor = System.Drawing.Color.White
        Me.txtKokyaku_key_cd.CanCustomilze = True
        Me.txtKokyaku_key_cd.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku_key_cd.Format = Nothing
        Me.txtKokyaku_key_cd.Group = CType(0, Short)
        Me.txtKokyaku_key_cd.GuideText = Nothing
        Me.txtKokyaku_key_cd.HighLightText = True
        Me.txtKokyaku_key_cd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKokyaku_key_cd.IsRequired = False
        Me.txtKokyaku_key_cd.LinkLabelControl = Nothing
        Me.txtKokyaku_key_cd.Location = New System.Drawing.Point(96, 53)
        Me.txtKokyaku_key_cd.MaxLength = 15
        Me.txtKokyaku_key_cd.Name = "txtKokyaku_key_cd"
        Me.txtKokyaku_key_cd.Size = New System.Drawing.Size(166, 19)
        Me.txtKokyaku_key_cd.TabIndex = 4
        Me.txtKokyaku_key_cd.Tag = ""
        Me.txtKokyaku_key_cd.Value = ""
        '
        'txtKokyaku_tel
        '
        Me.txtKokyaku_tel.AllowSpace = False
        Me.txtKokyaku_tel.BackColor = System.Drawing.Color.White
        Me.txtKokyaku_tel.BgColor = System.Drawing.Color.White
        Me.txtKokyaku_tel.CanCustomilze = True
        Me.txtKokyaku_tel.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku_tel.Format = Nothing
        Me.txtKokyaku_tel.Group = CType(0, Short)
        Me.txtKokyaku_tel.GuideText = Nothing
        Me.txtKokyaku_tel.HighLightText = True
        Me.txtKokyaku_tel.IsRequired = False
        Me.txtKokyaku_tel.LinkLabelControl = Nothing
        Me.txtKokyaku_tel.Location = New System.Drawing.Point(96, 252)
        Me.txtKokyaku_tel.MaxLength = 20
        Me.txtKokyaku_tel.Name = "txtKokyaku_tel"
        Me.txtKokyaku_tel.Size = New System.Drawing.Size(140, 19)
        Me.txtKokyaku_tel.TabIndex = 17
        Me.txtKokyaku_tel.Tag = "Tel"
        Me.txtKokyaku_tel.Value = ""
        '
        'txtKokyaku_fax
        '
        Me.txtKokyaku_fax.AllowSpace = False
        Me.txtKokyaku_fax.BackColor = System.Drawing.Color.White
        Me.txtKokyaku_fax.BgColor = System.Drawing.Color.White
        Me.txtKokyaku_fax.CanCustomilze = True
        Me.txtKokyaku_fax.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku_fax.Format = Nothing
        Me.txtKokyaku_fax.Group = CType(0, Short)
        Me.txtKokyaku_fax.GuideText = Nothing
        Me.txtKokyaku_fax.HighLightText = True
        Me.txtKokyaku_fax.IsRequired = False
        Me.txtKokyaku_fax.LinkLabelControl = Nothing
        Me.txtKokyaku_fax.Location = New System.Drawing.Point(96, 275)
        Me.txtKokyaku_fax.MaxLength = 20
        Me.txtKokyaku_fax.Name = "txtKokyaku_fax"
        Me.txtKokyaku_fax.Size = New System.Drawing.Size(166, 19)
        Me.txtKokyaku_fax.TabIndex = 19
        Me.txtKokyaku_fax.Tag = "Tel"
        Me.txtKokyaku_fax.Value = ""
        '
        'txtKokyaku_intel
        '
        Me.txtKokyaku_intel.AllowSpace = False
        Me.txtKokyaku_intel.BackColor = System.Drawing.Color.White
        Me.txtKokyaku_intel.BgColor = System.Drawing.Color.White
        Me.txtKokyaku_intel.CanCustomilze = True
        Me.txtKokyaku_intel.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku_intel.Format = Nothing
        Me.txtKokyaku_intel.Group = CType(0, Short)
        Me.txtKokyaku_intel.GuideText = Nothing
        Me.txtKokyaku_intel.HighLightText = True
        Me.txtKokyaku_intel.IsRequired = False
        Me.txtKokyaku_intel.LinkLabelControl = Nothing
        Me.txtKokyaku_intel.Location = New System.Drawing.Point(330, 252)
        Me.txtKokyaku_intel.MaxLength = 6
        Me.txtKokyaku_intel.Name = "txtKokyaku_intel"
        Me.txtKokyaku_intel.Size = New System.Drawing.Size(86, 19)
        Me.txtKokyaku_intel.TabIndex = 18
        Me.txtKokyaku_intel.Tag = "9-"
        Me.txtKokyaku_intel.Value = ""
        '
        'txtKokyaku_adr3
        '
        Me.txtKokyaku_adr3.AllowSpace = False
        Me.txtKokyaku_adr3.BackColor = System.Drawing.Color.Yellow
        Me.txtKokyaku_adr3.BgColor = System.Drawing.Color.Yellow
        Me.txtKokyaku_adr3.CanCustomilze = True
        Me.txtKokyaku_adr3.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku_adr3.Format = Nothing
        Me.txtKokyaku_adr3.Group = CType(0, Short)
        Me.txtKokyaku_adr3.GuideText = Nothing
        Me.txtKokyaku_adr3.HighLightText = True
        Me.txtKokyaku_adr3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKokyaku_adr3.IsRequired = True
        Me.txtKokyaku_adr3.LinkLabelControl = Nothing
        Me.txtKokyaku_adr3.Location = New System.Drawing.Point(96, 230)
        Me.txtKokyaku_adr3.MaxLength = 50
        Me.txtKokyaku_adr3.Name = "txtKokyaku_adr3"
        Me.txtKokyaku_adr3.Size = New System.Drawing.Size(285, 19)
        Me.txtKokyaku_adr3.TabIndex = 16
        Me.txtKokyaku_adr3.Value = ""
        '
        'txtKokyaku_adr1
        '
        Me.txtKokyaku_adr1.AllowSpace = False
        Me.txtKokyaku_adr1.BackColor = System.Drawing.Color.Yellow
        Me.txtKokyaku_adr1.BgColor = System.Drawing.Color.Yellow
        Me.txtKokyaku_adr1.CanCustomilze = True
        Me.txtKokyaku_adr1.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku_adr1.Format = Nothing
        Me.txtKokyaku_adr1.Group = CType(0, Short)
        Me.txtKokyaku_adr1.GuideText = Nothing
        Me.txtKokyaku_adr1.HighLightText = True
        Me.txtKokyaku_adr1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKokyaku_adr1.IsRequired = True
        Me.txtKokyaku_adr1.LinkLabelControl = Nothing
        Me.txtKokyaku_adr1.Location = New System.Drawing.Point(96, 186)
        Me.txtKokyaku_adr1.MaxLength = 50
        Me.txtKokyaku_adr1.Name = "txtKokyaku_adr1"
        Me.txtKokyaku_adr1.Size = New System.Drawing.Size(285, 19)
        Me.txtKokyaku_adr1.TabIndex = 14
        Me.txtKokyaku_adr1.Value = ""
        '
        'txtKokyakukana1_kn
        '
        Me.txtKokyakukana1_kn.AllowSpace = False
        Me.txtKokyakukana1_kn.BackColor = System.Drawing.Color.White
        Me.txtKokyakukana1_kn.BgColor = System.Drawing.Color.White
        Me.txtKokyakukana1_kn.CanCustomilze = True
        Me.txtKokyakukana1_kn.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyakukana1_kn.Format = Nothing
        Me.txtKokyakukana1_kn.Group = CType(0, Short)
        Me.txtKokyakukana1_kn.GuideText = Nothing
        Me.txtKokyakukana1_kn.HighLightText = True
        Me.txtKokyakukana1_kn.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txtKokyakukana1_kn.IsRequired = False
        Me.txtKokyakukana1_kn.LinkLabelControl = Nothing
        Me.txtKokyakukana1_kn.Location = New System.Drawing.Point(96, 119)
        Me.txtKokyakukana1_kn.MaxLength = 60
        Me.txtKokyakukana1_kn.Name = "txtKokyakukana1_kn"
        Me.txtKokyakukana1_kn.Size = New System.Drawing.Size(285, 19)
        Me.txtKokyakukana1_kn.TabIndex = 8
        Me.txtKokyakukana1_kn.Value = ""
        '
        'txtKokyaku1_nm
        '
        Me.txtKokyaku1_nm.AllowSpace = False
        Me.txtKokyaku1_nm.BackColor = System.Drawing.Color.Yellow
        Me.txtKokyaku1_nm.BgColor = System.Drawing.Color.Yellow
        Me.txtKokyaku1_nm.CanCustomilze = True
        Me.txtKokyaku1_nm.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKokyaku1_nm.Format = Nothing
        Me.txtKokyaku1_nm.Group = CType(0, Short)
        Me.txtKokyaku1_nm.GuideText = Nothing
        Me.txtKokyaku1_nm.HighLightText = True
        Me.txtKokyaku1_nm.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKokyaku1_nm.IsRequired = True
        Me.txtKokyaku1_nm.LinkLabelControl = Nothing
        Me.txtKokyaku1_nm.Location = New System.Drawing.Point(96, 75)
        Me.txtKokyaku1_nm.MaxLength = 50
        Me.txtKokyaku1_nm.Name = "txtKokyaku1_nm"
        Me.txtKokyaku1_nm.Size = New System.Drawing.Size(285, 19)
        Me.txtKokyaku1_nm.TabIndex = 5
        Me.txtKokyaku1_nm.Value = ""
        '
        'chkKokyaku_syuka_sbt
        '
        Me.chkKokyaku_syuka_sbt.AutoSize = True
        Me.chkKokyaku_syuka_sbt.CanCustomilze = True
        Me.chkKokyaku_syuka_sbt.Group = CType(0, Short)
        Me.chkKokyaku_syuka_sbt.GuideText = Nothing
        Me.chkKokyaku_syuka_sbt.Location = New System.Drawing.Point(297, 24)
        Me.chkKokyaku_syuka_sbt.Name = "chkKokyaku_syuka_sbt"
        Me.chkKokyaku_syuka_sbt.Size = New System.Drawing.Size(84, 16)
        Me.chkKokyaku_syuka_sbt.TabIndex = 3
        Me.chkKokyaku_syuka_sbt.Text = "集荷先種別"
        Me.chkKokyaku_syuka_sbt.UseVisualStyleBackColor = True
        Me.chkKokyaku_syuka_sbt.Value = False
        '
        'chkKokyaku_otodoke_sbt
        '
        Me.chkKokyaku_otodoke_sbt.AutoSize = True
        Me.chkKokyaku_otodoke_sbt.CanCustomilze = True
        Me.chkKokyaku_otodoke_sbt.Group = CType(0, Short)
        Me.chkKokyaku_otodoke_sbt.GuideText = Nothing
        Me.chkKokyaku_otodoke_sbt.Location = New System.Drawing.Point(155, 24)
        Me.chkKokyaku_otodoke_sbt.Name = "chkKokyaku_otodoke_sbt"
        Me.chkKokyaku_otodoke_sbt.Size = New System.Drawing.Size(92, 16)
        Me.chkKokyaku_otodoke_sbt.TabIndex = 2
        Me.chkKokyaku_otodoke_sbt.Text = "お届け先種別"
        Me.chkKokyaku_otodoke_sbt.UseVisualStyleBackColor = True
        Me.chkKokyaku_otodoke_sbt.Value = False
        '
        'chkKokyaku_goirai_sbt
        '
        Me.chkKokyaku_goirai_sbt.AutoSize = True
        Me.chkKokyaku_goirai_sbt.CanCustomilze = True
        Me.chkKokyaku_goirai_sbt.Group = CType(0, Short)
        Me.chkKokyaku_goirai_sbt.GuideText = Nothing
        Me.chkKokyaku_goirai_sbt.Location = New System.Drawing.Point(9, 24)
        Me.chkKokyaku_goirai_sbt.Name = "chkKokyaku_goirai_sbt"
        Me.chkKokyaku_goirai_sbt.Size = New System.Drawing.Size(93, 16)
        Me.chkKokyaku_goirai_sbt.TabIndex = 1
        Me.chkKokyaku_goirai_sbt.Text = "ご依頼主種別"
        Me.chkKokyaku_goirai_sbt.UseVisualStyleBackColor = True
        Me.chkKokyaku_goirai_sbt.Value = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(268, 255)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(56, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "内線番号"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label11.Size = New System.Drawing.Size(59, 15)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "顧客コード"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 300)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(72, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "メールアドレス"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 278)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(57, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "ＦＡＸ番号"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 255)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "電話番号"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(32, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "住所"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 166)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(56, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "郵便番号"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "フリガナ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "顧客名"
        '
        'CollapseGroupBox1
        '
        Me.CollapseGroupBox1.Caption = "出荷先発行指示連携"
        Me.CollapseGroupBox1.Controls.Add(Me.Label14)
        Me.CollapseGroupBox1.Controls.Add(Me.cmbSaki_com_member_id)
        Me.CollapseGroupBox1.Location = New System.Drawing.Point(5, 475)
        Me.CollapseGroupBox1.Name = "CollapseGroupBox1"
        Me.CollapseGroupBox1.Parallel_ID = 0
        Me.CollapseGroupBox1.Size = New System.Drawing.Size(550, 80)
        Me.CollapseGroupBox1.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label14.Size = New System.Drawing.Size(168, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "出荷先発行指示会員／ユーザー"
        '
        'cmbSaki_com_member_id
        '
        Me.cmbSaki_com_member_id.BackColor = System.Drawing.Color.White
        Me.cmbSaki_com_member_id.BgColor = System.Drawing.Color.White
        Me.cmbSaki_com_member_id.CanCustomilze = True
        Me.cmbSaki_com_member_id.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaki_com_member_id.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbSaki_com_member_id.FormattingEnabled = True
        Me.cmbSaki_com_member_id.Group = CType(1, Short)
        Me.cmbSaki_com_member_id.GuideText = Nothing
        Me.cmbSaki_com_member_id.IsRequired = False
        Me.cmbSaki_com_member_id.KBN_NAME = "送り状種別"
        Me.cmbSaki_com_member_id.Location = New System.Drawing.Point(10, 47)
        Me.cmbSaki_com_member_id.Name = "cmbSaki_com_member_id"
        Me.cmbSaki_com_member_id.Size = New System.Drawing.Size(515, 20)
        Me.cmbSaki_com_member_id.TabIndex = 25
        Me.cmbSaki_com_member_id.Value = ""
        '
        'txtkokyaku_biko01
        '
        Me.txtkokyaku_biko01.AllowSpace = False
        Me.txtkokyaku_biko01.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko01.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko01.CanCustomilze = True
        Me.txtkokyaku_biko01.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko01.Format = Nothing
        Me.txtkokyaku_biko01.Group = CType(0, Short)
        Me.txtkokyaku_biko01.GuideText = Nothing
        Me.txtkokyaku_biko01.HighLightText = True
        Me.txtkokyaku_biko01.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko01.IsRequired = False
        Me.txtkokyaku_biko01.LinkLabelControl = Nothing
        Me.txtkokyaku_biko01.Location = New System.Drawing.Point(31, 20)
        Me.txtkokyaku_biko01.MaxLength = 50
        Me.txtkokyaku_biko01.Name = "txtkokyaku_biko01"
        Me.txtkokyaku_biko01.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko01.TabIndex = 1
        Me.txtkokyaku_biko01.Value = ""
        '
        'txtkokyaku_biko05
        '
        Me.txtkokyaku_biko05.AllowSpace = False
        Me.txtkokyaku_biko05.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko05.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko05.CanCustomilze = True
        Me.txtkokyaku_biko05.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko05.Format = Nothing
        Me.txtkokyaku_biko05.Group = CType(0, Short)
        Me.txtkokyaku_biko05.GuideText = Nothing
        Me.txtkokyaku_biko05.HighLightText = True
        Me.txtkokyaku_biko05.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko05.IsRequired = False
        Me.txtkokyaku_biko05.LinkLabelControl = Nothing
        Me.txtkokyaku_biko05.Location = New System.Drawing.Point(31, 42)
        Me.txtkokyaku_biko05.MaxLength = 50
        Me.txtkokyaku_biko05.Name = "txtkokyaku_biko05"
        Me.txtkokyaku_biko05.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko05.TabIndex = 5
        Me.txtkokyaku_biko05.Value = ""
        '
        'txtkokyaku_biko09
        '
        Me.txtkokyaku_biko09.AllowSpace = False
        Me.txtkokyaku_biko09.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko09.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko09.CanCustomilze = True
        Me.txtkokyaku_biko09.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko09.Format = Nothing
        Me.txtkokyaku_biko09.Group = CType(0, Short)
        Me.txtkokyaku_biko09.GuideText = Nothing
        Me.txtkokyaku_biko09.HighLightText = True
        Me.txtkokyaku_biko09.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko09.IsRequired = False
        Me.txtkokyaku_biko09.LinkLabelControl = Nothing
        Me.txtkokyaku_biko09.Location = New System.Drawing.Point(31, 64)
        Me.txtkokyaku_biko09.MaxLength = 50
        Me.txtkokyaku_biko09.Name = "txtkokyaku_biko09"
        Me.txtkokyaku_biko09.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko09.TabIndex = 9
        Me.txtkokyaku_biko09.Value = ""
        '
        'txtkokyaku_biko06
        '
        Me.txtkokyaku_biko06.AllowSpace = False
        Me.txtkokyaku_biko06.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko06.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko06.CanCustomilze = True
        Me.txtkokyaku_biko06.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko06.Format = Nothing
        Me.txtkokyaku_biko06.Group = CType(0, Short)
        Me.txtkokyaku_biko06.GuideText = Nothing
        Me.txtkokyaku_biko06.HighLightText = True
        Me.txtkokyaku_biko06.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko06.IsRequired = False
        Me.txtkokyaku_biko06.LinkLabelControl = Nothing
        Me.txtkokyaku_biko06.Location = New System.Drawing.Point(279, 42)
        Me.txtkokyaku_biko06.MaxLength = 50
        Me.txtkokyaku_biko06.Name = "txtkokyaku_biko06"
        Me.txtkokyaku_biko06.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko06.TabIndex = 6
        Me.txtkokyaku_biko06.Value = ""
        '
        'txtkokyaku_biko10
        '
        Me.txtkokyaku_biko10.AllowSpace = False
        Me.txtkokyaku_biko10.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko10.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko10.CanCustomilze = True
        Me.txtkokyaku_biko10.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko10.Format = Nothing
        Me.txtkokyaku_biko10.Group = CType(0, Short)
        Me.txtkokyaku_biko10.GuideText = Nothing
        Me.txtkokyaku_biko10.HighLightText = True
        Me.txtkokyaku_biko10.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko10.IsRequired = False
        Me.txtkokyaku_biko10.LinkLabelControl = Nothing
        Me.txtkokyaku_biko10.Location = New System.Drawing.Point(279, 64)
        Me.txtkokyaku_biko10.MaxLength = 50
        Me.txtkokyaku_biko10.Name = "txtkokyaku_biko10"
        Me.txtkokyaku_biko10.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko10.TabIndex = 10
        Me.txtkokyaku_biko10.Value = ""
        '
        'txtkokyaku_biko02
        '
        Me.txtkokyaku_biko02.AllowSpace = False
        Me.txtkokyaku_biko02.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko02.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko02.CanCustomilze = True
        Me.txtkokyaku_biko02.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko02.Format = Nothing
        Me.txtkokyaku_biko02.Group = CType(0, Short)
        Me.txtkokyaku_biko02.GuideText = Nothing
        Me.txtkokyaku_biko02.HighLightText = True
        Me.txtkokyaku_biko02.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko02.IsRequired = False
        Me.txtkokyaku_biko02.LinkLabelControl = Nothing
        Me.txtkokyaku_biko02.Location = New System.Drawing.Point(279, 20)
        Me.txtkokyaku_biko02.MaxLength = 50
        Me.txtkokyaku_biko02.Name = "txtkokyaku_biko02"
        Me.txtkokyaku_biko02.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko02.TabIndex = 2
        Me.txtkokyaku_biko02.Value = ""
        '
        'txtkokyaku_biko07
        '
        Me.txtkokyaku_biko07.AllowSpace = False
        Me.txtkokyaku_biko07.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko07.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko07.CanCustomilze = True
        Me.txtkokyaku_biko07.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko07.Format = Nothing
        Me.txtkokyaku_biko07.Group = CType(0, Short)
        Me.txtkokyaku_biko07.GuideText = Nothing
        Me.txtkokyaku_biko07.HighLightText = True
        Me.txtkokyaku_biko07.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko07.IsRequired = False
        Me.txtkokyaku_biko07.LinkLabelControl = Nothing
        Me.txtkokyaku_biko07.Location = New System.Drawing.Point(527, 42)
        Me.txtkokyaku_biko07.MaxLength = 50
        Me.txtkokyaku_biko07.Name = "txtkokyaku_biko07"
        Me.txtkokyaku_biko07.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko07.TabIndex = 7
        Me.txtkokyaku_biko07.Value = ""
        '
        'txtkokyaku_biko03
        '
        Me.txtkokyaku_biko03.AllowSpace = False
        Me.txtkokyaku_biko03.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko03.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko03.CanCustomilze = True
        Me.txtkokyaku_biko03.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko03.Format = Nothing
        Me.txtkokyaku_biko03.Group = CType(0, Short)
        Me.txtkokyaku_biko03.GuideText = Nothing
        Me.txtkokyaku_biko03.HighLightText = True
        Me.txtkokyaku_biko03.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko03.IsRequired = False
        Me.txtkokyaku_biko03.LinkLabelControl = Nothing
        Me.txtkokyaku_biko03.Location = New System.Drawing.Point(527, 20)
        Me.txtkokyaku_biko03.MaxLength = 50
        Me.txtkokyaku_biko03.Name = "txtkokyaku_biko03"
        Me.txtkokyaku_biko03.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko03.TabIndex = 3
        Me.txtkokyaku_biko03.Value = ""
        '
        'txtkokyaku_biko08
        '
        Me.txtkokyaku_biko08.AllowSpace = False
        Me.txtkokyaku_biko08.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko08.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko08.CanCustomilze = True
        Me.txtkokyaku_biko08.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko08.Format = Nothing
        Me.txtkokyaku_biko08.Group = CType(0, Short)
        Me.txtkokyaku_biko08.GuideText = Nothing
        Me.txtkokyaku_biko08.HighLightText = True
        Me.txtkokyaku_biko08.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko08.IsRequired = False
        Me.txtkokyaku_biko08.LinkLabelControl = Nothing
        Me.txtkokyaku_biko08.Location = New System.Drawing.Point(774, 42)
        Me.txtkokyaku_biko08.MaxLength = 50
        Me.txtkokyaku_biko08.Name = "txtkokyaku_biko08"
        Me.txtkokyaku_biko08.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko08.TabIndex = 8
        Me.txtkokyaku_biko08.Value = ""
        '
        'txtkokyaku_biko04
        '
        Me.txtkokyaku_biko04.AllowSpace = False
        Me.txtkokyaku_biko04.BackColor = System.Drawing.Color.White
        Me.txtkokyaku_biko04.BgColor = System.Drawing.Color.White
        Me.txtkokyaku_biko04.CanCustomilze = True
        Me.txtkokyaku_biko04.FocusColor = System.Drawing.Color.LightBlue
        Me.txtkokyaku_biko04.Format = Nothing
        Me.txtkokyaku_biko04.Group = CType(0, Short)
        Me.txtkokyaku_biko04.GuideText = Nothing
        Me.txtkokyaku_biko04.HighLightText = True
        Me.txtkokyaku_biko04.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtkokyaku_biko04.IsRequired = False
        Me.txtkokyaku_biko04.LinkLabelControl = Nothing
        Me.txtkokyaku_biko04.Location = New System.Drawing.Point(774, 20)
        Me.txtkokyaku_biko04.MaxLength = 50
        Me.txtkokyaku_biko04.Name = "txtkokyaku_biko04"
        Me.txtkokyaku_biko04.Size = New System.Drawing.Size(223, 19)
        Me.txtkokyaku_biko04.TabIndex = 4
        Me.txtkokyaku_biko04.Value = ""
        '
        'CollapseGroupBox2
        '
        Me.CollapseGroupBox2.Caption = "備考欄"
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko01)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko05)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko09)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko06)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko10)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko02)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko07)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko03)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko08)
        Me.CollapseGroupBox2.Controls.Add(Me.txtkokyaku_biko04)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko09)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko08)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko10)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko07)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko06)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko05)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko04)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko03)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko02)
        Me.CollapseGroupBox2.Controls.Add(Me.lblBiko01)
        Me.CollapseGroupBox2.Location = New System.Drawing.Point(5, 554)
        Me.CollapseGroupBox2.Name = "CollapseGroupBox2"
        Me.CollapseGroupBox2.Parallel_ID = 0
        Me.CollapseGroupBox2.Size = New System.Drawing.Size(1008, 88)
        Me.CollapseGroupBox2.TabIndex = 5
        '
        'lblBiko09
        '
        Me.lblBiko09.AutoSize = True
        Me.lblBiko09.Location = New System.Drawing.Point(12, 66)
        Me.lblBiko09.Name = "lblBiko09"
        Me.lblBiko09.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko09.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko09.TabIndex = 27
        Me.lblBiko09.Text = "９"
        '
        'lblBiko08
        '
        Me.lblBiko08.AutoSize = True
        Me.lblBiko08.Location = New System.Drawing.Point(754, 44)
        Me.lblBiko08.Name = "lblBiko08"
        Me.lblBiko08.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko08.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko08.TabIndex = 27
        Me.lblBiko08.Text = "８"
        '
        'lblBiko10
        '
        Me.lblBiko10.AutoSize = True
        Me.lblBiko10.Location = New System.Drawing.Point(254, 66)
        Me.lblBiko10.Name = "lblBiko10"
        Me.lblBiko10.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko10.Size = New System.Drawing.Size(24, 15)
        Me.lblBiko10.TabIndex = 27
        Me.lblBiko10.Text = "１０"
        '
        'lblBiko07
        '
        Me.lblBiko07.AutoSize = True
        Me.lblBiko07.Location = New System.Drawing.Point(507, 44)
        Me.lblBiko07.Name = "lblBiko07"
        Me.lblBiko07.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko07.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko07.TabIndex = 27
        Me.lblBiko07.Text = "７"
        '
        'lblBiko06
        '
        Me.lblBiko06.AutoSize = True
        Me.lblBiko06.Location = New System.Drawing.Point(259, 44)
        Me.lblBiko06.Name = "lblBiko06"
        Me.lblBiko06.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko06.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko06.TabIndex = 27
        Me.lblBiko06.Text = "６"
        '
        'lblBiko05
        '
        Me.lblBiko05.AutoSize = True
        Me.lblBiko05.Location = New System.Drawing.Point(12, 44)
        Me.lblBiko05.Name = "lblBiko05"
        Me.lblBiko05.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko05.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko05.TabIndex = 27
        Me.lblBiko05.Text = "５"
        '
        'lblBiko04
        '
        Me.lblBiko04.AutoSize = True
        Me.lblBiko04.Location = New System.Drawing.Point(754, 22)
        Me.lblBiko04.Name = "lblBiko04"
        Me.lblBiko04.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko04.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko04.TabIndex = 27
        Me.lblBiko04.Text = "４"
        '
        'lblBiko03
        '
        Me.lblBiko03.AutoSize = True
        Me.lblBiko03.Location = New System.Drawing.Point(507, 22)
        Me.lblBiko03.Name = "lblBiko03"
        Me.lblBiko03.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko03.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko03.TabIndex = 27
        Me.lblBiko03.Text = "３"
        '
        'lblBiko02
        '
        Me.lblBiko02.AutoSize = True
        Me.lblBiko02.Location = New System.Drawing.Point(259, 22)
        Me.lblBiko02.Name = "lblBiko02"
        Me.lblBiko02.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko02.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko02.TabIndex = 27
        Me.lblBiko02.Text = "２"
        '
        'lblBiko01
        '
        Me.lblBiko01.AutoSize = True
        Me.lblBiko01.Location = New System.Drawing.Point(12, 22)
        Me.lblBiko01.Name = "lblBiko01"
        Me.lblBiko01.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.lblBiko01.Size = New System.Drawing.Size(16, 15)
        Me.lblBiko01.TabIndex = 27
        Me.lblBiko01.Text = "１"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnKiji2_nm)
        Me.GroupBox2.Controls.Add(Me.txtKiji2_nm)
        Me.GroupBox2.Controls.Add(Me.btnKiji1_nm)
        Me.GroupBox2.Controls.Add(Me.txtKiji1_nm)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.cmbTodokehagaki_kbn)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.cmbNiokurishiji_kbn)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.cmbKyokudome_kbn)
        Me.GroupBox2.Controls.Add(Me.cmbMotochaku_sbt)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cmbHorei_sbt)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cmbSyukajikan_kbn)
        Me.GroupBox2.Controls.Add(Me.cmbPrint_no)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.cmbHaitatsujikan_kbn)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.cmbYubin_sbt)
        Me.GroupBox2.Location = New System.Drawing.Point(561, 101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(452, 313)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "初期設定"
        '
        'btnKiji2_nm
        '
        Me.btnKiji2_nm.Assembly = ""
        Me.btnKiji2_nm.CanCustomilze = True
        Me.btnKiji2_nm.Group = CType(0, Short)
        Me.btnKiji2_nm.GuideText = Nothing
        Me.btnKiji2_nm.Location = New System.Drawing.Point(420, 162)
        Me.btnKiji2_nm.Method = ""
        Me.btnKiji2_nm.Name = "btnKiji2_nm"
        Me.btnKiji2_nm.Parameter = ""
        Me.btnKiji2_nm.Size = New System.Drawing.Size(23, 21)
        Me.btnKiji2_nm.TabIndex = 46
        Me.btnKiji2_nm.TabStop = False
        Me.btnKiji2_nm.Text = "▼"
        Me.btnKiji2_nm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKiji2_nm.UseVisualStyleBackColor = True
        Me.btnKiji2_nm.Value = Nothing
        '
        'txtKiji2_nm
        '
        Me.txtKiji2_nm.AllowSpace = False
        Me.txtKiji2_nm.BackColor = System.Drawing.Color.White
        Me.txtKiji2_nm.BgColor = System.Drawing.Color.White
        Me.txtKiji2_nm.CanCustomilze = True
        Me.txtKiji2_nm.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKiji2_nm.Format = Nothing
        Me.txtKiji2_nm.Group = CType(0, Short)
        Me.txtKiji2_nm.GuideText = Nothing
        Me.txtKiji2_nm.HighLightText = True
        Me.txtKiji2_nm.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKiji2_nm.IsRequired = False
        Me.txtKiji2_nm.LinkLabelControl = Nothing
        Me.txtKiji2_nm.Location = New System.Drawing.Point(106, 164)
        Me.txtKiji2_nm.MaxLength = 50
        Me.txtKiji2_nm.Name = "txtKiji2_nm"
        Me.txtKiji2_nm.Size = New System.Drawing.Size(308, 19)
        Me.txtKiji2_nm.TabIndex = 35
        Me.txtKiji2_nm.Value = ""
        '
        'btnKiji1_nm
        '
        Me.btnKiji1_nm.Assembly = ""
        Me.btnKiji1_nm.CanCustomilze = True
        Me.btnKiji1_nm.Group = CType(0, Short)
        Me.btnKiji1_nm.GuideText = Nothing
        Me.btnKiji1_nm.Location = New System.Drawing.Point(420, 139)
        Me.btnKiji1_nm.Method = ""
        Me.btnKiji1_nm.Name = "btnKiji1_nm"
        Me.btnKiji1_nm.Parameter = ""
        Me.btnKiji1_nm.Size = New System.Drawing.Size(23, 21)
        Me.btnKiji1_nm.TabIndex = 44
        Me.btnKiji1_nm.TabStop = False
        Me.btnKiji1_nm.Text = "▼"
        Me.btnKiji1_nm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKiji1_nm.UseVisualStyleBackColor = True
        Me.btnKiji1_nm.Value = Nothing
        '
        'txtKiji1_nm
        '
        Me.txtKiji1_nm.AllowSpace = False
        Me.txtKiji1_nm.BackColor = System.Drawing.Color.White
        Me.txtKiji1_nm.BgColor = System.Drawing.Color.White
        Me.txtKiji1_nm.CanCustomilze = True
        Me.txtKiji1_nm.FocusColor = System.Drawing.Color.LightBlue
        Me.txtKiji1_nm.Format = Nothing
        Me.txtKiji1_nm.Group = CType(0, Short)
        Me.txtKiji1_nm.GuideText = Nothing
        Me.txtKiji1_nm.HighLightText = True
        Me.txtKiji1_nm.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKiji1_nm.IsRequired = False
        Me.txtKiji1_nm.LinkLabelControl = Nothing
        Me.txtKiji1_nm.Location = New System.Drawing.Point(106, 141)
        Me.txtKiji1_nm.MaxLength = 50
        Me.txtKiji1_nm.Name = "txtKiji1_nm"
        Me.txtKiji1_nm.Size = New System.Drawing.Size(308, 19)
        Me.txtKiji1_nm.TabIndex = 34
        Me.txtKiji1_nm.Value = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmbKyokudomemail_kbn)
        Me.GroupBox3.Controls.Add(Me.cmbSaihaitatsumail_kbn)
        Me.GroupBox3.Controls.Add(Me.cmbTodokemail_kbn)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.cmbHaitatsumail_kbn)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 186)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(214, 116)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "メール通知"
        '
        'cmbKyokudomemail_kbn
        '
        Me.cmbKyokudomemail_kbn.BackColor = System.Drawing.Color.White
        Me.cmbKyokudomemail_kbn.BgColor = System.Drawing.Color.White
        Me.cmbKyokudomemail_kbn.CanCustomilze = True
        Me.cmbKyokudomemail_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKyokudomemail_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbKyokudomemail_kbn.FormattingEnabled = True
        Me.cmbKyokudomemail_kbn.Group = CType(0, Short)
        Me.cmbKyokudomemail_kbn.GuideText = Nothing
        Me.cmbKyokudomemail_kbn.IsRequired = False
        Me.cmbKyokudomemail_kbn.KBN_NAME = "郵便局留めメール利用区分"
        Me.cmbKyokudomemail_kbn.Location = New System.Drawing.Point(98, 88)
        Me.cmbKyokudomemail_kbn.Name = "cmbKyokudomemail_kbn"
        Me.cmbKyokudomemail_kbn.Size = New System.Drawing.Size(102, 20)
        Me.cmbKyokudomemail_kbn.TabIndex = 39
        Me.cmbKyokudomemail_kbn.Value = ""
        '
        'cmbSaihaitatsumail_kbn
        '
        Me.cmbSaihaitatsumail_kbn.BackColor = System.Drawing.Color.White
        Me.cmbSaihaitatsumail_kbn.BgColor = System.Drawing.Color.White
        Me.cmbSaihaitatsumail_kbn.CanCustomilze = True
        Me.cmbSaihaitatsumail_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaihaitatsumail_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbSaihaitatsumail_kbn.FormattingEnabled = True
        Me.cmbSaihaitatsumail_kbn.Group = CType(0, Short)
        Me.cmbSaihaitatsumail_kbn.GuideText = Nothing
        Me.cmbSaihaitatsumail_kbn.IsRequired = False
        Me.cmbSaihaitatsumail_kbn.KBN_NAME = "ご不在連絡メール利用区分"
        Me.cmbSaihaitatsumail_kbn.Location = New System.Drawing.Point(98, 65)
        Me.cmbSaihaitatsumail_kbn.Name = "cmbSaihaitatsumail_kbn"
        Me.cmbSaihaitatsumail_kbn.Size = New System.Drawing.Size(102, 20)
        Me.cmbSaihaitatsumail_kbn.TabIndex = 38
        Me.cmbSaihaitatsumail_kbn.Value = ""
        '
        'cmbTodokemail_kbn
        '
        Me.cmbTodokemail_kbn.BackColor = System.Drawing.Color.White
        Me.cmbTodokemail_kbn.BgColor = System.Drawing.Color.White
        Me.cmbTodokemail_kbn.CanCustomilze = True
        Me.cmbTodokemail_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTodokemail_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbTodokemail_kbn.FormattingEnabled = True
        Me.cmbTodokemail_kbn.Group = CType(0, Short)
        Me.cmbTodokemail_kbn.GuideText = Nothing
        Me.cmbTodokemail_kbn.IsRequired = False
        Me.cmbTodokemail_kbn.KBN_NAME = "お届け完了メール利用区分"
        Me.cmbTodokemail_kbn.Location = New System.Drawing.Point(98, 19)
        Me.cmbTodokemail_kbn.Name = "cmbTodokemail_kbn"
        Me.cmbTodokemail_kbn.Size = New System.Drawing.Size(102, 20)
        Me.cmbTodokemail_kbn.TabIndex = 36
        Me.cmbTodokemail_kbn.Value = ""
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label26.Size = New System.Drawing.Size(64, 15)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "お届け完了"
        '
        'cmbHaitatsumail_kbn
        '
        Me.cmbHaitatsumail_kbn.BackColor = System.Drawing.Color.White
        Me.cmbHaitatsumail_kbn.BgColor = System.Drawing.Color.White
        Me.cmbHaitatsumail_kbn.CanCustomilze = True
        Me.cmbHaitatsumail_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHaitatsumail_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbHaitatsumail_kbn.FormattingEnabled = True
        Me.cmbHaitatsumail_kbn.Group = CType(0, Short)
        Me.cmbHaitatsumail_kbn.GuideText = Nothing
        Me.cmbHaitatsumail_kbn.IsRequired = False
        Me.cmbHaitatsumail_kbn.KBN_NAME = "お届け予定メール利用区分"
        Me.cmbHaitatsumail_kbn.Location = New System.Drawing.Point(98, 42)
        Me.cmbHaitatsumail_kbn.Name = "cmbHaitatsumail_kbn"
        Me.cmbHaitatsumail_kbn.Size = New System.Drawing.Size(102, 20)
        Me.cmbHaitatsumail_kbn.TabIndex = 37
        Me.cmbHaitatsumail_kbn.Value = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 45)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label27.Size = New System.Drawing.Size(64, 15)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "お届け予定"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(66, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "郵便局留め"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 68)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label28.Size = New System.Drawing.Size(65, 15)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "ご不在連絡"
        '
        'cmbTodokehagaki_kbn
        '
        Me.cmbTodokehagaki_kbn.BackColor = System.Drawing.Color.White
        Me.cmbTodokehagaki_kbn.BgColor = System.Drawing.Color.White
        Me.cmbTodokehagaki_kbn.CanCustomilze = True
        Me.cmbTodokehagaki_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTodokehagaki_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbTodokehagaki_kbn.Group = CType(0, Short)
        Me.cmbTodokehagaki_kbn.GuideText = Nothing
        Me.cmbTodokehagaki_kbn.IsRequired = False
        Me.cmbTodokehagaki_kbn.KBN_NAME = "お届け通知はがき使用区分"
        Me.cmbTodokehagaki_kbn.Location = New System.Drawing.Point(341, 229)
        Me.cmbTodokehagaki_kbn.Name = "cmbTodokehagaki_kbn"
        Me.cmbTodokehagaki_kbn.Size = New System.Drawing.Size(102, 20)
        Me.cmbTodokehagaki_kbn.TabIndex = 39
        Me.cmbTodokehagaki_kbn.Value = ""
        Me.cmbTodokehagaki_kbn.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 163)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label25.Size = New System.Drawing.Size(40, 15)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "記事２"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(240, 231)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label30.Size = New System.Drawing.Size(93, 15)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "お届け通知はがき"
        Me.Label30.Visible = False
        '
        'cmbNiokurishiji_kbn
        '
        Me.cmbNiokurishiji_kbn.BackColor = System.Drawing.Color.White
        Me.cmbNiokurishiji_kbn.BgColor = System.Drawing.Color.White
        Me.cmbNiokurishiji_kbn.CanCustomilze = True
        Me.cmbNiokurishiji_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNiokurishiji_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbNiokurishiji_kbn.FormattingEnabled = True
        Me.cmbNiokurishiji_kbn.Group = CType(0, Short)
        Me.cmbNiokurishiji_kbn.GuideText = Nothing
        Me.cmbNiokurishiji_kbn.IsRequired = False
        Me.cmbNiokurishiji_kbn.KBN_NAME = "荷送人指図区分"
        Me.cmbNiokurishiji_kbn.Location = New System.Drawing.Point(341, 204)
        Me.cmbNiokurishiji_kbn.Name = "cmbNiokurishiji_kbn"
        Me.cmbNiokurishiji_kbn.Size = New System.Drawing.Size(102, 20)
        Me.cmbNiokurishiji_kbn.TabIndex = 40
        Me.cmbNiokurishiji_kbn.Value = ""
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(240, 207)
        Me.Label29.Name = "Label29"
        Me.Label29.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label29.Size = New System.Drawing.Size(68, 15)
        Me.Label29.TabIndex = 14
        Me.Label29.Text = "荷送人指図"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(247, 95)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label23.Size = New System.Drawing.Size(42, 15)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "局留め"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 140)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label24.Size = New System.Drawing.Size(40, 15)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "記事１"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 94)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label18.Size = New System.Drawing.Size(92, 15)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "元／着払／代引"
        '
        'cmbKyokudome_kbn
        '
        Me.cmbKyokudome_kbn.BackColor = System.Drawing.Color.White
        Me.cmbKyokudome_kbn.BgColor = System.Drawing.Color.White
        Me.cmbKyokudome_kbn.CanCustomilze = True
        Me.cmbKyokudome_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKyokudome_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbKyokudome_kbn.FormattingEnabled = True
        Me.cmbKyokudome_kbn.Group = CType(0, Short)
        Me.cmbKyokudome_kbn.GuideText = Nothing
        Me.cmbKyokudome_kbn.IsRequired = False
        Me.cmbKyokudome_kbn.KBN_NAME = "局留め区分"
        Me.cmbKyokudome_kbn.Location = New System.Drawing.Point(347, 94)
        Me.cmbKyokudome_kbn.Name = "cmbKyokudome_kbn"
        Me.cmbKyokudome_kbn.Size = New System.Drawing.Size(96, 20)
        Me.cmbKyokudome_kbn.TabIndex = 32
        Me.cmbKyokudome_kbn.Value = ""
        '
        'cmbMotochaku_sbt
        '
        Me.cmbMotochaku_sbt.BackColor = System.Drawing.Color.White
        Me.cmbMotochaku_sbt.BgColor = System.Drawing.Color.White
        Me.cmbMotochaku_sbt.CanCustomilze = True
        Me.cmbMotochaku_sbt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMotochaku_sbt.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbMotochaku_sbt.FormattingEnabled = True
        Me.cmbMotochaku_sbt.Group = CType(0, Short)
        Me.cmbMotochaku_sbt.GuideText = Nothing
        Me.cmbMotochaku_sbt.IsRequired = False
        Me.cmbMotochaku_sbt.KBN_NAME = "元／着払い種別"
        Me.cmbMotochaku_sbt.Location = New System.Drawing.Point(106, 93)
        Me.cmbMotochaku_sbt.Name = "cmbMotochaku_sbt"
        Me.cmbMotochaku_sbt.Size = New System.Drawing.Size(130, 20)
        Me.cmbMotochaku_sbt.TabIndex = 31
        Me.cmbMotochaku_sbt.Value = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label17.Size = New System.Drawing.Size(56, 15)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "保冷種別"
        '
        'cmbHorei_sbt
        '
        Me.cmbHorei_sbt.BackColor = System.Drawing.Color.White
        Me.cmbHorei_sbt.BgColor = System.Drawing.Color.White
        Me.cmbHorei_sbt.CanCustomilze = True
        Me.cmbHorei_sbt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHorei_sbt.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbHorei_sbt.FormattingEnabled = True
        Me.cmbHorei_sbt.Group = CType(0, Short)
        Me.cmbHorei_sbt.GuideText = Nothing
        Me.cmbHorei_sbt.IsRequired = False
        Me.cmbHorei_sbt.KBN_NAME = "保冷種別"
        Me.cmbHorei_sbt.Location = New System.Drawing.Point(106, 70)
        Me.cmbHorei_sbt.Name = "cmbHorei_sbt"
        Me.cmbHorei_sbt.Size = New System.Drawing.Size(130, 20)
        Me.cmbHorei_sbt.TabIndex = 28
        Me.cmbHorei_sbt.Value = ""
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(247, 71)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label21.Size = New System.Drawing.Size(68, 15)
        Me.Label21.TabIndex = 14
        Me.Label21.Text = "集荷時間帯"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label16.Size = New System.Drawing.Size(64, 15)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "送り状種別"
        '
        'cmbSyukajikan_kbn
        '
        Me.cmbSyukajikan_kbn.BackColor = System.Drawing.Color.White
        Me.cmbSyukajikan_kbn.BgColor = System.Drawing.Color.White
        Me.cmbSyukajikan_kbn.CanCustomilze = True
        Me.cmbSyukajikan_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSyukajikan_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbSyukajikan_kbn.FormattingEnabled = True
        Me.cmbSyukajikan_kbn.Group = CType(0, Short)
        Me.cmbSyukajikan_kbn.GuideText = Nothing
        Me.cmbSyukajikan_kbn.IsRequired = False
        Me.cmbSyukajikan_kbn.KBN_NAME = "集荷時間帯区分"
        Me.cmbSyukajikan_kbn.Location = New System.Drawing.Point(347, 70)
        Me.cmbSyukajikan_kbn.Name = "cmbSyukajikan_kbn"
        Me.cmbSyukajikan_kbn.Size = New System.Drawing.Size(96, 20)
        Me.cmbSyukajikan_kbn.TabIndex = 29
        Me.cmbSyukajikan_kbn.Value = ""
        '
        'cmbPrint_no
        '
        Me.cmbPrint_no.BackColor = System.Drawing.Color.White
        Me.cmbPrint_no.BgColor = System.Drawing.Color.White
        Me.cmbPrint_no.CanCustomilze = True
        Me.cmbPrint_no.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrint_no.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbPrint_no.FormattingEnabled = True
        Me.cmbPrint_no.Group = CType(0, Short)
        Me.cmbPrint_no.GuideText = Nothing
        Me.cmbPrint_no.IsRequired = False
        Me.cmbPrint_no.KBN_NAME = "送り状種別"
        Me.cmbPrint_no.Location = New System.Drawing.Point(106, 47)
        Me.cmbPrint_no.Name = "cmbPrint_no"
        Me.cmbPrint_no.Size = New System.Drawing.Size(337, 20)
        Me.cmbPrint_no.TabIndex = 27
        Me.cmbPrint_no.Value = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(247, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label20.Size = New System.Drawing.Size(68, 15)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "配達時間帯"
        '
        'cmbHaitatsujikan_kbn
        '
        Me.cmbHaitatsujikan_kbn.BackColor = System.Drawing.Color.White
        Me.cmbHaitatsujikan_kbn.BgColor = System.Drawing.Color.White
        Me.cmbHaitatsujikan_kbn.CanCustomilze = True
        Me.cmbHaitatsujikan_kbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHaitatsujikan_kbn.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbHaitatsujikan_kbn.FormattingEnabled = True
        Me.cmbHaitatsujikan_kbn.Group = CType(0, Short)
        Me.cmbHaitatsujikan_kbn.GuideText = Nothing
        Me.cmbHaitatsujikan_kbn.IsRequired = False
        Me.cmbHaitatsujikan_kbn.KBN_NAME = "配達時間帯区分"
        Me.cmbHaitatsujikan_kbn.Location = New System.Drawing.Point(347, 25)
        Me.cmbHaitatsujikan_kbn.Name = "cmbHaitatsujikan_kbn"
        Me.cmbHaitatsujikan_kbn.Size = New System.Drawing.Size(96, 20)
        Me.cmbHaitatsujikan_kbn.TabIndex = 26
        Me.cmbHaitatsujikan_kbn.Value = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label15.Size = New System.Drawing.Size(56, 15)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "郵便種別"
        '
        'cmbYubin_sbt
        '
        Me.cmbYubin_sbt.BackColor = System.Drawing.Color.White
        Me.cmbYubin_sbt.BgColor = System.Drawing.Color.White
        Me.cmbYubin_sbt.CanCustomilze = True
        Me.cmbYubin_sbt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYubin_sbt.FocusColor = System.Drawing.Color.LightBlue
        Me.cmbYubin_sbt.FormattingEnabled = True
        Me.cmbYubin_sbt.Group = CType(0, Short)
        Me.cmbYubin_sbt.GuideText = Nothing
        Me.cmbYubin_sbt.IsRequired = False
        Me.cmbYubin_sbt.KBN_NAME = "郵便種別"
        Me.cmbYubin_sbt.Location = New System.Drawing.Point(106, 24)
        Me.cmbYubin_sbt.Name = "cmbYubin_sbt"
        Me.cmbYubin_sbt.Size = New System.Drawing.Size(130, 20)
        Me.cmbYubin_sbt.TabIndex = 25
        Me.cmbYubin_sbt.Value = ""
        '
        'CollapseGroupBox3
        '
        Me.CollapseGroupBox3.Caption = "　　お届け先グループ登録情報"
        Me.CollapseGroupBox3.Controls.Add(Me.frgGrid)
        Me.CollapseGroupBox3.Location = New System.Drawing.Point(561, 418)
        Me.CollapseGroupBox3.Name = "CollapseGroupBox3"
        Me.CollapseGroupBox3.Parallel_ID = 0
        Me.CollapseGroupBox3.Size = New System.Drawing.Size(452, 137)
        Me.CollapseGroupBox3.TabIndex = 4
        '
        'frgGrid
        '
        Me.frgGrid.AllCheckBox = Nothing
        Me.frgGrid.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.frgGrid.AutoGenerateColumns = False
        Me.frgGrid.ColumnInfo = resources.GetString("frgGrid.ColumnInfo")
        Me.frgGrid.Group = CType(0, Short)
        Me.frgGrid.GuideText = Nothing
        Me.frgGrid.Location = New System.Drawing.Point(7, 20)
        Me.frgGrid.Name = "frgGrid"
        Me.frgGrid.Rows.Count = 1
        Me.frgGrid.Rows.DefaultSize = 18
        Me.frgGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.frgGrid.ScrollOptions = CType(1, C1.Win.C1FlexGrid.ScrollFlags)
        Me.frgGrid.SelectionMode = CType(7, C1.Win.C1FlexGrid.SelectionModeEnum)
        Me.frgGrid.Size = New System.Drawing.Size(436, 112)
        Me.frgGrid.StyleInfo = resources.GetString("frgGrid.StyleInfo")
        Me.frgGrid.TabIndex = 23
        Me.frgGrid.Value = Nothing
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
        Me.btnCancel.Group = CType(0, Short)
        Me.btnCancel.GuideText = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(10, 11)
        Me.btnCancel.Method = ""
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Parameter = ""
        Me.btnCancel.Size = New System.Drawing.Size(75, 31)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "戻る"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Value = Nothing
        '
        'btnNext
        '
        Me.btnNext.Assembly = ""
        Me.btnNext.CanCustomilze = True
        Me.btnNext.Group = CType(0, Short)
        Me.btnNext.GuideText = Nothing
        Me.btnNext.Location = New System.Drawing.Point(506, 11)
        Me.btnNext.Method = ""
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Parameter = ""
        Me.btnNext.Size = New System.Drawing.Size(75, 31)
        Me.btnNext.TabIndex = 1
        Me.btnNext.Text = "次へ"
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Value = Nothing
        '
        'btnSubmit
        '
        Me.btnSubmit.Assembly = ""
        Me.btnSubmit.CanCustomilze = True
        Me.btnSubmit.Group = CType(0, Short)
        Me.btnSubmit.GuideText = Nothing
        Me.btnSubmit.Location = New System.Drawing.Point(921, 11)
        Me.btnSubmit.Method = ""
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Parameter = ""
        Me.btnSubmit.Size = New System.Drawing.Size(75, 31)
        Me.btnSubmit.TabIndex = 2
        Me.btnSubmit.Text = "適用"
        Me.btnSubmit.UseVisualStyleBackColor = True
        Me.btnSubmit.Value = Nothing
        '
        'btnPrevious
        '
        Me.btnPrevious.Assembly = ""
        Me.btnPrevious.CanCustomilze = True
        Me.btnPrevious.Group = CType(0, Short)
        Me.btnPrevious.GuideText = Nothing
        Me.btnPrevious.Location = New System.Drawing.Point(425, 11)
        Me.btnPrevious.Method = ""
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Parameter = ""
        Me.btnPrevious.Size = New System.Drawing.Size(75, 31)
        Me.btnPrevious.TabIndex = 0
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
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMode.Group = CType(0, Short)
        Me.lblMode.GuideText = Nothing
        Me.lblMode.Location = New System.Drawing.Point(227, 12)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(62, 21)
        Me.lblMode.TabIndex = 26
        Me.lblMode.Text = "Mode"
        Me.lblMode.Value = "Mode"
        '
        'CustomerEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 689)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.CollapseGroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CollapseGroupBox2)
        Me.Controls.Add(Me.CollapseGroupBox1)
        Me.Controls.Add(Me.lblLogin_user_id)
        Me.Controls.Add(Me.lblUserNM)
        Me.Controls.Add(Me.lblCom_member_id)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblMemberID)
        Me.Controls.Add(Me.lblLogin_group_id)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.lblPGNM)
        Me.Name = "CustomerEditForm"
        Me.Text = FORM_NM
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.btnTodoke_kokyaku_adr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdrToZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnZipToAdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyakukana2_kn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku_adr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku2_nm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMail1_adr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku_key_cd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku_tel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku_fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku_intel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku_adr3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku_adr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyakukana1_kn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKokyaku1_nm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CollapseGroupBox1.ResumeLayout(False)
        Me.CollapseGroupBox1.PerformLayout()
        CType(Me.txtkokyaku_biko01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtkokyaku_biko04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CollapseGroupBox2.ResumeLayout(False)
        Me.CollapseGroupBox2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.btnKiji2_nm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKiji2_nm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnKiji1_nm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKiji1_nm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.CollapseGroupBox3.ResumeLayout(False)
        CType(Me.frgGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrevious, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
