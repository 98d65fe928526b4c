' Holds the customer edit dialog's startup mode, pushes caller-supplied customer values into its
' controls, and builds its combo lists when the form initializes. Each write-only property writes
' both a control and an m_ backing field, so values set before the lists are loaded can be
' reapplied. Initialize registers the input controls and starts the address search engine.
' InitializeForm fills the combos, clears the controls when no key code was supplied, and then
' hands ProcessMode to the function and service objects. showSubDialog runs the form modally and
' returns the collected data through its ByRef table.
Partial Public Class CustomerEditForm
    Inherits jp.pelrora.LabelPrintClient.Z01I01V01.Forms.BaseSubForm

    ''' <summary>
    ''' Page index passed to SetPageData in update mode; nothing in this file changes it from 0.
    ''' </summary>
    Private NowPage As Integer = 0
    ''' <summary>
    ''' Mode passed to SetControlStatus and compared with UPDATE_MODE; it stays 0 if system context
    ''' initialization fails.
    ''' </summary>
    Private ProcessMode As Integer = 0

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Call InitializeComponent()
        ' Used when no command-line argument is given, so a plain launch gets mode 0.
        Dim StartUpMode As String = "0"

        ' Element 0 of GetCommandLineArgs is the program itself, so the first real argument is
        ' element 1.
        If System.Environment.GetCommandLineArgs.Length > 1 Then
            StartUpMode = System.Environment.GetCommandLineArgs(1)
        End If

        ' システムコンテキスト初期化
        If Not Z01I01V01.Configuration.SystemContext.Initialize() Then
            ' Leaving here skips creating service and FormFunctions, so they stay Nothing.
            Exit Sub
        End If

        ' The string argument is converted to Integer here; for example, an argument of "1" gives
        ' mode 1.
        ProcessMode = StartUpMode
        service = New Svc420107M11P01V01(Me)
        FormFunctions = New Fnc420107M11P01V01(Me)
    End Sub
    'デフォルトコンストラクタは、画面が起動できないためカスタム
    Public Sub New(ByVal mode As Integer)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Call InitializeComponent()
        ' システムコンテキスト初期化
        If Not Z01I01V01.Configuration.SystemContext.Initialize() Then
            Exit Sub
        End If

        ' Unlike the parameterless constructor, the mode comes from the caller, not the command
        ' line.
        ProcessMode = mode
        service = New Svc420107M11P01V01(Me)
        FormFunctions = New Fnc420107M11P01V01(Me)
    End Sub

    Public WriteOnly Property Kokyaku_goirai_sbt() As Boolean
        Set(ByVal value As Boolean)
            chkKokyaku_goirai_sbt.Checked = value
            ' The backing field keeps the value after the checkbox is cleared or reset.
            m_Kokyaku_goirai_sbt = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku_otodoke_sbt() As Boolean
        Set(ByVal value As Boolean)
            chkKokyaku_otodoke_sbt.Checked = value
            m_Kokyaku_otodoke_sbt = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku_syuka_sbt() As Boolean
        Set(ByVal value As Boolean)
            chkKokyaku_syuka_sbt.Checked = value
            m_Kokyaku_syuka_sbt = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku_key_cd() As String
        Set(ByVal value As String)
            txtKokyaku_key_cd.Text = value
            ' A non-empty key code here stops InitializeForm from calling ClearControlsValue,
            ' which keeps the values pushed in through these properties.
            m_Kokyaku_key_cd = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku1_nm() As String
        Set(ByVal value As String)
            txtKokyaku1_nm.Text = value
            m_Kokyaku1_nm = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku2_nm() As String
        Set(ByVal value As String)
            txtKokyaku2_nm.Text = value
            m_Kokyaku2_nm = value
        End Set
    End Property

    Public WriteOnly Property Keisho_kbn() As String
        Set(ByVal value As String)
            cmbKeisho_kbn.SelectedValue = value
            ' The combo may have no items yet when this runs; InitializeForm reapplies
            ' m_Keisho_kbn after filling the list.
            m_Keisho_kbn = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku_zip() As String
        Set(ByVal value As String)
            txtKokyaku_zip.Text = value
            m_Kokyaku_zip = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku_adr1() As String
        Set(ByVal value As String)
            txtKokyaku_adr1.Text = value
            m_Kokyaku_adr1 = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku_adr2() As String
        Set(ByVal value As String)
            txtKokyaku_adr2.Text = value
            m_Kokyaku_adr2 = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku_adr3() As String
        Set(ByVal value As String)
            txtKokyaku_adr3.Text = value
            m_Kokyaku_adr3 = value
        End Set
    End Property

    Public WriteOnly Property Kokyaku_tel() As String
        Set(ByVal value As String)
            txtKokyaku_tel.Text = value
            m_Kokyaku_tel = value
        End Set
    End Property

    Public WriteOnly Property Mail1_adr() As String
        Set(ByVal value As String)
            txtMail1_adr.Text = value
            m_Mail1_adr = value
        End Set
    End Property

    ''' <summary>
    ''' Enables or disables the three type checkboxes together; their checked state is left
    ''' unchanged.
    ''' </summary>
    Public WriteOnly Property Kokyaku_sbt_Enabled() As Boolean
        Set(ByVal value As Boolean)
            chkKokyaku_goirai_sbt.Enabled = value
            chkKokyaku_otodoke_sbt.Enabled = value
            chkKokyaku_syuka_sbt.Enabled = value
        End Set
    End Property

    Protected Overrides Sub Initialize()
        MyBase.Initialize()
        lblPGNM.Text = FORM_NM
        Me.Text = FORM_NM
        ' Registers input controls in the base class's m_Controls collection, in this order.
        m_Controls.Add(chkKokyaku_goirai_sbt)
        m_Controls.Add(chkKokyaku_otodoke_sbt)
        m_Controls.Add(chkKokyaku_syuka_sbt)
        m_Controls.Add(txtKokyaku_key_cd)
        m_Controls.Add(txtKokyaku1_nm)
        m_Controls.Add(txtKokyaku2_nm)
        m_Controls.Add(cmbKeisho_kbn)
        m_Controls.Add(txtKokyakukana1_kn)
        m_Controls.Add(txtKokyakukana2_kn)
        m_Controls.Add(txtKokyaku_zip)
        m_Controls.Add(txtKokyaku_adr1)
        m_Controls.Add(txtKokyaku_adr2)
        m_Controls.Add(txtKokyaku_adr3)
        m_Controls.Add(txtKokyaku_tel)
        m_Controls.Add(txtKokyaku_intel)
        m_Controls.Add(txtKokyaku_fax)
        m_Controls.Add(txtMail1_adr)
        m_Controls.Add(cmbYubin_sbt)
        m_Controls.Add(cmbHaitatsujikan_kbn)
        m_Controls.Add(cmbPrint_no)
        m_Controls.Add(cmbSyukajikan_kbn)
        m_Controls.Add(cmbHorei_sbt)
        m_Controls.Add(cmbMotochaku_sbt)
        m_Controls.Add(cmbKyokudome_kbn)
        m_Controls.Add(txtKiji1_nm)
        m_Controls.Add(txtKiji2_nm)
        m_Controls.Add(cmbTodokemail_kbn)
        m_Controls.Add(cmbHaitatsumail_kbn)
        m_Controls.Add(cmbSaihaitatsumail_kbn)
        m_Controls.Add(cmbKyokudomemail_kbn)
        m_Controls.Add(cmbTodokehagaki_kbn)
        m_Controls.Add(cmbNiokurishiji_kbn)
        m_Controls.Add(cmbSaki_com_member_id)
        m_Controls.Add(frgGrid)
        m_Controls.Add(txtkokyaku_biko01)
        m_Controls.Add(txtkokyaku_biko02)
        m_Controls.Add(txtkokyaku_biko03)
        m_Controls.Add(txtkokyaku_biko04)
        m_Controls.Add(txtkokyaku_biko05)
        m_Controls.Add(txtkokyaku_biko06)
        m_Controls.Add(txtkokyaku_biko07)
        m_Controls.Add(txtkokyaku_biko08)
        m_Controls.Add(txtkokyaku_biko09)
        m_Controls.Add(txtkokyaku_biko10)

        ' The postal-code search engine is started first, then the JIS address search engine; a
        ' return value of -1 from either one aborts initialization with an exception.
        If jp.pelrora.LabelPrintClient.Z01I01V01.SearchJisBridge.ShrJIS_InitZip() = -1 Then
            Throw New ApplicationException("住所検索エンジン起動エラー")
        End If
        If jp.pelrora.LabelPrintClient.Z01I01V01.SearchJisBridge.ShrJIS_InitJis() = -1 Then
            Throw New ApplicationException("住所検索エンジン起動エラー")
        End If
    End Sub

    Protected Overrides Sub InitializeForm()
        MyBase.InitializeForm()
        Dim items As New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDownItems()
        ' Leading entry with no key and empty text, so a blank choice appears first in the
        ' print-number list.
        items.Add(Nothing, String.Empty)
        Dim newRow As DataRow
        Dim dtPrint As DataTable = jp.pelrora.LabelPrintClient.Z01I01V01.Entity.T070PrtLblCnfMst.SelectPrintNoDropDownItems()
        Dim dtMember As DataTable
        Dim row As DataRow
        Dim reportNm, printNo As String

        For Each row In dtPrint.Rows
            ' Null values become empty strings; the print number is trimmed but the report name is
            ' not.
            printNo = jp.pelrora.LabelPrintClient.Z01I01V01.Utility.Core.ReplaceNullValueAsString(row("comprint_no"), String.Empty).Trim()
            reportNm = jp.pelrora.LabelPrintClient.Z01I01V01.Utility.Core.ReplaceNullValueAsString(row("report_type_nm"), String.Empty)
            items.Add(printNo, reportNm)
        Next
        cmbPrint_no.SetItems(items)
        ' The table is only needed to build the item list, so it is disposed once the combo holds
        ' the items.
        dtPrint.Dispose()

        cmbYubin_sbt.SetItems(True)
        ' When the member flag is "0", the extra filter clause drops the entry whose code_no is
        ' '2' from the list.
        If jp.pelrora.LabelPrintClient.Z01I01V01.Configuration.SystemContext.MemberDic.FrzUtlPbyFlg.Equals("0") Then
            cmbHorei_sbt.SetItems(True, " and code_no <> '2'")
        Else
            cmbHorei_sbt.SetItems(True)
        End If
        cmbMotochaku_sbt.SetItems(True)
        ' Uses the SysCodSort variant of the loader, unlike the other code combos.
        cmbHaitatsujikan_kbn.SetItems_SysCodSort(True, String.Empty)
        cmbSyukajikan_kbn.SetItems(True)
        cmbKyokudome_kbn.SetItems(True)
        cmbTodokemail_kbn.SetItems(True)
        cmbHaitatsumail_kbn.SetItems(True)
        cmbSaihaitatsumail_kbn.SetItems(True)
        cmbKyokudomemail_kbn.SetItems(True)
        cmbTodokehagaki_kbn.SetItems(True)
        cmbNiokurishiji_kbn.SetItems(True)
        cmbKeisho_kbn.SetItems()
        ' Selecting index 0 gives a default honorific; a stored value set earlier through the
        ' property then overrides it.
        If cmbKeisho_kbn.Items.Count > 0 Then
            cmbKeisho_kbn.SelectedIndex = 0
        End If
        If m_Keisho_kbn <> "" Then
            cmbKeisho_kbn.SelectedValue = m_Keisho_kbn
        End If

        cmbSaki_com_member_id.ValueMember = "VALUE_MEMBER"
        cmbSaki_com_member_id.DisplayMember = "DISPLAY_MEMBER"
        dtMember = jp.pelrora.LabelPrintClient.Z01I01V01.Entity.T070MemberHndlngPlcLnkageDic.GetMemberUserList()
        newRow = dtMember.NewRow()
        newRow("VALUE_MEMBER") = String.Empty
        newRow("DISPLAY_MEMBER") = String.Empty
        ' Inserting the empty row at index 0 makes a blank member the first choice, ahead of the
        ' loaded users.
        dtMember.Rows.InsertAt(newRow, 0)
        cmbSaki_com_member_id.DataSource = dtMember

        If m_Kokyaku_key_cd = "" Then
            ' With no key code supplied, every registered control is reset before the
            ' mode-specific status is applied.
            MyBase.ClearControlsValue()
        End If
        ' Control states are set before head data, grid and page data are loaded.
        FormFunctions.SetControlStatus(ProcessMode)
        service.SetHeadData()
        service.SetFormGrid()
        ' Only update mode loads page data, using NowPage, which starts at 0.
        If ProcessMode = Z01I01V01.Constant.ProcessMode.UPDATE_MODE Then
            service.SetPageData(FormFunctions, NowPage)
        End If
    End Sub

    Public Function showSubDialog(ByRef argDt As DataTable) As DialogResult
        ' Blocks until the dialog closes.
        Me.ShowDialog()
        ' The form data is copied into argDt whatever button closed the dialog, so callers should
        ' check the returned result before using it.
        argDt = service.GetFormData()
        Return Me.DialogResult
    End Function
End Class
