' Drives a customer edit form. It loads one customer record per page into the form's controls and
' ticks, in a grid, the delivery groups linked to that customer. It also reads the controls back
' into DataTables and writes the record and its group links inside one transaction. SetFormData
' stores the customer sequence in keys, and SetFormGrid, UpdateData and ChkKokyaku_key_cd all read
' it, so the record must be loaded before they run; SetPageData calls them in that order. The
' shared adrjiscd field connects IsAvailableAddress, which hands it to the JIS lookup, with
' GetFormData, which saves a usable value. GetDataForPrintNo and SetPrintNoControl turn the combo
' selections into a filter and rebuild the print-number dropdown from it.
Imports System.Text
Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity
Imports jp.pelrora.LabelPrintClient.Z01I01V01.SearchJisBridge
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports Msg = jp.pelrora.LabelPrintClient.Z01I01V01.Utility.MessageManger

Public Class Svc420107M11P01V01

#Region "メンバ変数"

    ''' <summary>
    ''' Form whose controls every instance method reads or writes; it is set once in the constructor
    ''' and never replaced.
    ''' </summary>
    Private m_form As CustomerEditForm
    ''' <summary>
    ''' Customer master helper, created in the constructor and used for every load, count, search,
    ''' insert, update and group change here.
    ''' </summary>
    Private Ent As CustomerMasterAccess
    ''' <summary>
    ''' Read only by SetPrintNoControl, where True keeps just the rows whose convenience_uketori_kbn
    ''' is '1'; callers must set it before the dropdown is rebuilt.
    ''' </summary>
    Public m_Conveni As Boolean = False ''⑯郵便番号からの遷移かどうか　TRUEならコンビニ受取選択の住所かも

#End Region


#Region "構造体"

    ''' <summary>
    ''' Header label values; SetHeadData copies them to the form, and the constructor fills the
    ''' group and user fields with names rather than IDs.
    ''' </summary>
    Protected Structure Head
        Public com_member_id As String
        Public com_pc_id As String
        Public login_group_id As String
        Public login_user_id As String
    End Structure

    ''' <summary>
    ''' Identifying values of the customer being edited; of these fields only kokyaku_long_seq is
    ''' read in this class, and it stays Nothing until SetFormData loads a row.
    ''' </summary>
    Protected Structure Key
        Public com_member_id As String
        Public com_pc_id As String
        Public login_group_id As String
        Public login_user_id As String
        Public kokyaku_long_seq As String
    End Structure

    ''' <summary>
    ''' Both are structures, so these fields hold the values directly and the constructor can assign
    ''' their members without creating an instance.
    ''' </summary>
    Protected keys As Key = Nothing
    Protected Heads As Head = Nothing

    ''' <summary>
    ''' 住所JISコード
    ''' </summary>
    ''' <remarks>0で判定すると判定精度の問題が発生する恐れあり</remarks>
    Private Shared adrjiscd As String = String.Empty

#End Region

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal argForm As CustomerEditForm)
        ' keys gets the logged-in IDs and Heads gets the group and user names; SetFormData later
        ' replaces keys with the loaded record's values.
        m_form = argForm

        keys.com_member_id = SystemContext.ComMemberID
        keys.com_pc_id = SystemContext.ComPcID
        keys.login_group_id = SystemContext.LoginGroupID
        keys.login_user_id = SystemContext.LoginUserID

        Heads.com_member_id = SystemContext.ComMemberID
        Heads.com_pc_id = SystemContext.ComPcID
        Heads.login_group_id = SystemContext.LoginGroupNM
        Heads.login_user_id = SystemContext.LoginUserNM

        Ent = New CustomerMasterAccess
    End Sub

    ''' <summary>
    ''' ﾍｯﾀﾞ部データを画面に渡す
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetHeadData()
        ' With no group for the login, the group labels are hidden and the user labels take over
        ' the positions the group labels had, so no gap is left in the header.
        With Me.m_form

            '入力者がグループに所属していない場合
            If String.IsNullOrEmpty(SystemContext.LoginGroupID.Trim) Then
                .lblLogin_group_id.Visible = False
                .lblGroup.Visible = False
                .lblLogin_user_id.Location = .lblLogin_group_id.Location
                .lblUserNM.Location = .lblGroup.Location
            Else
                .lblLogin_group_id.Visible = True
                .lblGroup.Visible = True
            End If

            .lblCom_member_id.Text = Heads.com_member_id
            .lblLogin_group_id.Text = Heads.login_group_id
            .lblLogin_user_id.Text = Heads.login_user_id
        End With
    End Sub

    ''' <summary>フォームデータ表示</summary>
    ''' <param name="DataTable">フォームに設定する値をセットしたDataTable</param>
    ''' <remarks></remarks>
    Public Sub SetFormData(ByVal DataTable As DataTable)
        ' Only the first row is used; with zero rows the form and keys are left exactly as they
        ' were.
        If DataTable.Rows.Count > 0 Then
            Dim DataRow As DataRow = DataTable.Rows(0)

            With Me.m_form

                ' These key fields are replaced by the record's values, so the sequence later used
                ' for the grid, the update and the key check is the displayed record's.
                keys.com_member_id = Utility.Core.ReplaceNullValueAsString(DataRow.Item("com_member_id"), _
                                                  "")
                keys.com_pc_id = Utility.Core.ReplaceNullValueAsString(DataRow.Item("com_pc_id"), _
                                                  "")
                keys.login_group_id = Utility.Core.ReplaceNullValueAsString(DataRow.Item("login_group_id"), _
                                                  "")
                keys.login_user_id = Utility.Core.ReplaceNullValueAsString(DataRow.Item("login_user_id"), _
                                                  "")
                keys.kokyaku_long_seq = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_long_seq"), _
                                                  "")

                ' Only the string "1" ticks the checkbox; "0", any other value or a null leaves it
                ' unticked. GetFormData and ChkKokyaku_key_cd write the reverse mapping back as
                ' "1" or "0".
                If Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_goirai_sbt"), _
                                                  "") = "1" Then
                    .chkKokyaku_goirai_sbt.Checked = True
                Else
                    .chkKokyaku_goirai_sbt.Checked = False
                End If


                If Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_otodoke_sbt"), _
                                                  "") = "1" Then
                    .chkKokyaku_otodoke_sbt.Checked = True
                Else
                    .chkKokyaku_otodoke_sbt.Checked = False
                End If

                If Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_syuka_sbt"), _
                                                  "") = "1" Then
                    .chkKokyaku_syuka_sbt.Checked = True
                Else
                    .chkKokyaku_syuka_sbt.Checked = False
                End If

                .txtKokyaku1_nm.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku1_nm"), _
                                                  "")
                .txtKokyaku2_nm.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku2_nm"), _
                                                  "")


                'コード
                .cmbKeisho_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("keisho_kbn"), _
                                                  "")

                .txtKokyakukana1_kn.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyakukana1_kn"), _
                                                  "")
                .txtKokyakukana2_kn.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyakukana2_kn"), _
                                                  "")

                .txtKokyaku_zip.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_zip"), _
                                                  "")
                .txtKokyaku_adr1.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_adr1"), _
                                                  "")
                .txtKokyaku_adr2.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_adr2"), _
                                                  "")
                .txtKokyaku_adr3.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_adr3"), _
                                                  "")
                .txtKokyaku_tel.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_tel"), _
                                                  "")

                .txtKokyaku_intel.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_intel"), _
                                                  "")
                .txtKokyaku_fax.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_fax"), _
                                                  "")
                .txtMail1_adr.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("mail1_adr"), _
                                                  "")
                .txtKokyaku_key_cd.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_key_cd"), _
                                                  "")


                '中分類
                .cmbYubin_sbt.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("yubin_sbt"), _
                                                  "")


                '配達希望時間
                .cmbHaitatsujikan_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("haitatsujikan_kbn"), _
                                                  "")

                'ﾌﾟﾘﾝﾄ№を初期選択 2012/10/03
                .cmbPrint_no.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("print_no"), _
                                                  "").Trim

                '集荷時間
                .cmbSyukajikan_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("syukajikan_kbn"), _
                                                  "")
                '冷蔵品区分　NULLは除く
                If SystemContext.MemberDic.FrzUtlPbyFlg.Equals("0") Then
                    '利用許可されていない
                    If Utility.Core.ReplaceNullValueAsString(DataRow.Item("horei_sbt"), _
                                                  "").Equals("2") Then
                        ' When the member's FrzUtlPbyFlg is "0", a stored horei_sbt of "2" is
                        ' shown as "0"; other stored values, and every value when the flag
                        ' differs, are shown unchanged. GetDataForPrintNo reads this combo, so it
                        ' sees the substituted "0".
                        .cmbHorei_sbt.SelectedValue = "0"
                    Else
                        .cmbHorei_sbt.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("horei_sbt"), _
                                                      "")
                    End If
                Else
                    .cmbHorei_sbt.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("horei_sbt"), _
                                  "")
                End If

                .cmbMotochaku_sbt.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("motochaku_sbt"), _
                                                  "")

                .cmbKyokudome_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kyokudome_kbn"), _
                                                  "")

                .txtKiji1_nm.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kiji1"), _
                                                  "")
                .txtKiji2_nm.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kiji2"), _
                                                  "")
                .cmbTodokehagaki_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("todokehagaki_kbn"), _
                                                  "")


                .cmbNiokurishiji_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("niokurishiji_kbn"), _
                                                  "")
                .cmbTodokemail_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("todokemail_kbn"), _
                                                  "")

                .cmbHaitatsumail_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("haitatsumail_kbn"), _
                                                  "")
                .cmbSaihaitatsumail_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("saihaitatsumail_kbn"), _
                                                  "")
                .cmbKyokudomemail_kbn.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kyokudomemail_kbn"), _
                                                  "")

                'ユーザー候補
                .cmbSaki_com_member_id.SelectedValue = Utility.Core.ReplaceNullValueAsString(DataRow.Item("saki_com_member_id"), _
                                                  "") & "," & Utility.Core.ReplaceNullValueAsString(DataRow.Item("saki_com_pc_id"), _
                                                  "") & "," & Utility.Core.ReplaceNullValueAsString(DataRow.Item("saki_login_user_id"), _
                                                  "")

                .txtkokyaku_biko01.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko01"), _
                                                  "")
                .txtkokyaku_biko02.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko02"), _
                                                  "")
                .txtkokyaku_biko03.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko03"), _
                                                  "")
                .txtkokyaku_biko04.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko04"), _
                                                  "")
                .txtkokyaku_biko05.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko05"), _
                                                  "")
                .txtkokyaku_biko06.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko06"), _
                                                  "")
                .txtkokyaku_biko07.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko07"), _
                                                  "")
                .txtkokyaku_biko08.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko08"), _
                                                  "")
                .txtkokyaku_biko09.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko09"), _
                                                  "")
                .txtkokyaku_biko10.Text = Utility.Core.ReplaceNullValueAsString(DataRow.Item("kokyaku_biko10"), _
                                                  "")

            End With
        End If
    End Sub

    ''' <summary>
    ''' Ｇｒｉｄ部にデータを設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetFormGrid()

        Dim dt As DataTable = Ent.GetGridDataFromSql()

        Dim dt_GroupKekka As DataTable = Ent.GetGridCheckedData(keys.kokyaku_long_seq)

        'dtにグループ結果をチェックする
        For Each datarow As DataRow In dt.Rows

            ' Each grid row is compared with every linked group, so the work grows with the
            ' product of both row counts; a duplicate link just sets the same cell again.
            For Each datarowGroupKekka As DataRow In dt_GroupKekka.Rows

                Dim todoke_group_cd0 As String = Utility.Core.ReplaceNullValueAsString(datarow.Item("todoke_group_cd"), _
                                                      "")

                Dim todoke_group_cd1 As String = Utility.Core.ReplaceNullValueAsString(datarowGroupKekka.Item("todoke_group_cd"), _
                                                  "")
                If todoke_group_cd0 = todoke_group_cd1 Then
                    datarow.Item("選択") = True
                End If

            Next

        Next

        Me.m_form.frgGrid.DataSource = Nothing
        Me.m_form.frgGrid.DataSource = dt
    End Sub

    ''' <summary>
    ''' 対象ページ部を設定する
    ''' </summary>
    ''' <param name="fnc"></param>
    ''' <param name="NowPage"></param>
    ''' <remarks></remarks>
    Public Sub SetPageData(ByVal fnc As Fnc420107M11P01V01, ByVal NowPage As Integer)

        ' Loads page NowPage of the records stored for this machine and refreshes the whole form.
        ' SetFormData must come first, because it sets the sequence and the checkbox that the next
        ' two calls read. SetTodokeGridEnabel also needs the DataTable that SetFormGrid binds to
        ' the grid.
        Dim tbl_Head As DataTable

        tbl_Head = Ent.GetFormData(SystemContext.MachineId, NowPage)

        Call SetFormData(tbl_Head)
        Call SetFormGrid()


        'グリッドにデータが存在しないとき、選択領域を無効にする
        Call SetTodokeGridEnabel()

        ' The navigation helper gets the total record count for the same machine and the page just
        ' shown.
        Call fnc.SetNavigationStatus(Ent.GetFormDataCnt(SystemContext.MachineId), _
                                     NowPage)
    End Sub

    ''' <summary>画面上の値をデータテーブルに取得する</summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFormData() As DataTable
        ' Builds a single-row table from the controls, using the columns of InitFormDataTable.
        ' Columns not assigned here, such as kokyaku_long_seq, daibiki_sbt, the mail2 columns,
        ' del_kbn and the toroku and koshin columns, stay DBNull.
        Dim tbl As DataTable = InitFormDataTable()
        Dim datarow As DataRow = tbl.NewRow

        With Me.m_form
            '客先ユーザー区分
            If .chkKokyaku_goirai_sbt.Checked = True Then
                datarow("kokyaku_goirai_sbt") = "1"
            Else
                datarow("kokyaku_goirai_sbt") = "0"
            End If
            If .chkKokyaku_otodoke_sbt.Checked = True Then
                datarow("kokyaku_otodoke_sbt") = "1"
            Else
                datarow("kokyaku_otodoke_sbt") = "0"
            End If

            If .chkKokyaku_syuka_sbt.Checked = True Then
                datarow("kokyaku_syuka_sbt") = "1"
            Else
                datarow("kokyaku_syuka_sbt") = "0"
            End If

            datarow("kokyaku1_nm") = .txtKokyaku1_nm.Text
            datarow("kokyaku2_nm") = .txtKokyaku2_nm.Text
            'コード
            datarow("keisho_kbn") = .cmbKeisho_kbn.SelectedValue

            datarow("kokyakukana1_kn") = .txtKokyakukana1_kn.Text
            datarow("kokyakukana2_kn") = .txtKokyakukana2_kn.Text
            ' Hyphens and underscores are stripped from the postal code, so "123-4567" is saved as
            ' "1234567".
            datarow("kokyaku_zip") = .txtKokyaku_zip.Text.Replace("-", "").Replace("_", "")
            datarow("kokyaku_adr1") = .txtKokyaku_adr1.Text
            datarow("kokyaku_adr2") = .txtKokyaku_adr2.Text
            datarow("kokyaku_adr3") = .txtKokyaku_adr3.Text
            datarow("kokyaku_tel") = .txtKokyaku_tel.Text
            datarow("kokyaku_intel") = .txtKokyaku_intel.Text
            datarow("kokyaku_fax") = .txtKokyaku_fax.Text
            datarow("mail1_adr") = .txtMail1_adr.Text

            datarow("kokyaku_key_cd") = .txtKokyaku_key_cd.Text

            '中分類　2012/12/13 
            datarow("yubin_sbt") = .cmbYubin_sbt.SelectedValue
            datarow("haitatsujikan_kbn") = .cmbHaitatsujikan_kbn.SelectedValue

            datarow("print_no") = .cmbPrint_no.SelectedValue

            '集荷時間 2012/10/03
            datarow("syukajikan_kbn") = .cmbSyukajikan_kbn.SelectedValue

            datarow("horei_sbt") = .cmbHorei_sbt.SelectedValue
            datarow("motochaku_sbt") = .cmbMotochaku_sbt.SelectedValue
            datarow("kyokudome_kbn") = .cmbKyokudome_kbn.SelectedValue

            datarow("kiji1") = .txtKiji1_nm.Text
            datarow("kiji2") = .txtKiji2_nm.Text
            datarow("todokehagaki_kbn") = String.Empty

            datarow("niokurishiji_kbn") = .cmbNiokurishiji_kbn.SelectedValue
            datarow("todokemail_kbn") = .cmbTodokemail_kbn.SelectedValue
            datarow("haitatsumail_kbn") = .cmbHaitatsumail_kbn.SelectedValue
            datarow("saihaitatsumail_kbn") = .cmbSaihaitatsumail_kbn.SelectedValue
            datarow("kyokudomemail_kbn") = .cmbKyokudomemail_kbn.SelectedValue

            '■ユーザー候補
            Dim key As String = Byd.Connection.DBHelper.GetString(.cmbSaki_com_member_id.SelectedValue)
            ' SetFormData selects this combo with the three saki IDs joined by commas, and they
            ' are split back into three columns here. The value needs at least two commas, or
            ' reading keys(2) raises IndexOutOfRangeException. An empty value leaves the three
            ' columns DBNull. The local array named keys hides the keys field inside this block.
            If Not key.Equals(String.Empty) Then
                Dim keys() As String
                keys = key.Split(","c)

                datarow("saki_com_member_id") = keys(0)
                datarow("saki_com_pc_id") = keys(1)
                datarow("saki_login_user_id") = keys(2)
            End If

            datarow("kokyaku_biko01") = .txtkokyaku_biko01.Text
            datarow("kokyaku_biko02") = .txtkokyaku_biko02.Text
            datarow("kokyaku_biko03") = .txtkokyaku_biko03.Text
            datarow("kokyaku_biko04") = .txtkokyaku_biko04.Text
            datarow("kokyaku_biko05") = .txtkokyaku_biko05.Text
            datarow("kokyaku_biko06") = .txtkokyaku_biko06.Text
            datarow("kokyaku_biko07") = .txtkokyaku_biko07.Text
            datarow("kokyaku_biko08") = .txtkokyaku_biko08.Text
            datarow("kokyaku_biko09") = .txtkokyaku_biko09.Text
            datarow("kokyaku_biko10") = .txtkokyaku_biko10.Text

        End With

        '住所JISコード
        If (Not String.IsNullOrEmpty(adrjiscd)) AndAlso (Not adrjiscd = "00000000000") AndAlso adrjiscd.Length = 11 Then
            ' adrjiscd is a Shared field, so its value may have been set during another instance's
            ' address check. It is saved only when it is exactly 11 characters and not the
            ' eleven-zero value; otherwise an empty string is stored.
            datarow("kokyaku_jis") = adrjiscd
        Else
            datarow("kokyaku_jis") = String.Empty
        End If

        ' Only one row is ever added, so consumers can read row 0.
        tbl.Rows.Add(datarow)

        Return tbl
    End Function

    ''' <summary>画面転記用のデータテーブルを初期化して取得</summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InitFormDataTable() As DataTable
        ' The columns are untyped and therefore String, so values are kept as text or DBNull. The
        ' names must match those written in GetFormData, because assigning to a missing column
        ' raises ArgumentException.
        Dim tbl As New DataTable

        tbl.Columns.Add("kokyaku_goirai_sbt")
        tbl.Columns.Add("kokyaku_otodoke_sbt")
        tbl.Columns.Add("kokyaku_syuka_sbt")
        tbl.Columns.Add("kokyaku_long_seq")
        tbl.Columns.Add("kokyaku1_nm")
        tbl.Columns.Add("kokyaku2_nm")
        tbl.Columns.Add("kokyakukana1_kn")
        tbl.Columns.Add("kokyakukana2_kn")
        tbl.Columns.Add("keisho_kbn")
        tbl.Columns.Add("kokyaku_adr1")
        tbl.Columns.Add("kokyaku_adr2")
        tbl.Columns.Add("kokyaku_adr3")
        tbl.Columns.Add("kokyaku_tel")
        tbl.Columns.Add("kokyaku_zip")
        tbl.Columns.Add("kokyaku_intel")
        tbl.Columns.Add("kokyaku_fax")
        tbl.Columns.Add("kokyaku_jis")
        tbl.Columns.Add("kiji1")
        tbl.Columns.Add("kiji2")
        tbl.Columns.Add("yubin_sbt")
        tbl.Columns.Add("horei_sbt")
        tbl.Columns.Add("motochaku_sbt")
        tbl.Columns.Add("daibiki_sbt")
        tbl.Columns.Add("print_no")
        tbl.Columns.Add("mail1_adr")
        tbl.Columns.Add("mail1_sbt")
        tbl.Columns.Add("mail2_adr")
        tbl.Columns.Add("mail2_sbt")
        tbl.Columns.Add("kokyaku_key_cd")
        tbl.Columns.Add("todokehagaki_kbn")
        tbl.Columns.Add("todokemail_kbn")
        tbl.Columns.Add("haitatsumail_kbn")
        tbl.Columns.Add("saihaitatsumail_kbn")
        tbl.Columns.Add("kyokudomemail_kbn")
        tbl.Columns.Add("niokurishiji_kbn")
        tbl.Columns.Add("haitatsujikan_kbn")
        tbl.Columns.Add("syukajikan_kbn")
        tbl.Columns.Add("haitatsudome_kbn")
        tbl.Columns.Add("kyokudome_kbn")

        tbl.Columns.Add("saki_com_member_id")
        tbl.Columns.Add("saki_com_pc_id")
        tbl.Columns.Add("saki_login_user_id")

        tbl.Columns.Add("kokyaku_biko01")
        tbl.Columns.Add("kokyaku_biko02")
        tbl.Columns.Add("kokyaku_biko03")
        tbl.Columns.Add("kokyaku_biko04")
        tbl.Columns.Add("kokyaku_biko05")
        tbl.Columns.Add("kokyaku_biko06")
        tbl.Columns.Add("kokyaku_biko07")
        tbl.Columns.Add("kokyaku_biko08")
        tbl.Columns.Add("kokyaku_biko09")
        tbl.Columns.Add("kokyaku_biko10")
        tbl.Columns.Add("del_kbn")

        tbl.Columns.Add("toroku_ymd")
        tbl.Columns.Add("koshin_login_group_id")
        tbl.Columns.Add("koshin_login_user_id")
        tbl.Columns.Add("koshin_ymd")

        Return tbl

    End Function

    ''' <summary>
    ''' Gridから追加・削除をチェック
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetGridData() As DataTable
        ' Collects the groups ticked in the grid into a two-column table, which UpdateData and
        ' InsertData pass to the group delete and insert.
        Dim tbl As DataTable
        Dim datarow As DataRow
        Dim Rowmax As Integer
        Dim Check As Object

        tbl = Me.InitGridDataTable()

        Rowmax = Me.m_form.frgGrid.Rows.Count

        ' Row 0 is skipped and rows 1 through Count - 1 are read. Column 1 holds the tick and
        ' columns 2 and 3 hold the group code and name, so these indexes must stay in step with
        ' the grid's column order.
        For index As Integer = 1 To (Rowmax - 1)

            Check = Me.m_form.frgGrid.Item(index, 1)

            ' Check is an Object compared with 1 through late binding; only rows whose cell
            ' compares equal to 1 are collected, and with none the table comes back empty.
            If Check = 1 Then
                datarow = tbl.NewRow

                datarow("todoke_group_cd") = Me.m_form.frgGrid.Item(index, 2)
                datarow("todoke_group_nm") = Me.m_form.frgGrid.Item(index, 3)

                tbl.Rows.Add(datarow)
            End If

        Next

        Return tbl
    End Function


    ''' <summary>
    ''' Gridのテーブル定義
    ''' </summary>
    ''' <remarks></remarks>
    Public Function InitGridDataTable() As DataTable
        ' Untyped string columns that GetGridData fills from grid columns 2 and 3.
        Dim tbl As New DataTable

        tbl.Columns.Add("todoke_group_cd")
        tbl.Columns.Add("todoke_group_nm")

        Return tbl

    End Function

    ''' <summary>
    ''' お届け先ﾁｪｯｸ時のグリッド制御
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetTodokeGridEnabel()
        '客先ユーザー区分がここにチェックされているとき
        If m_form.chkKokyaku_otodoke_sbt.Checked Then
            'Gridを有効に
            m_form.frgGrid.AllowEditing = True

        Else
            'Gridを無効に
            m_form.frgGrid.AllowEditing = False

            ' This branch runs only when the delivery checkbox is unticked: editing is off, every
            ' row's "選択" is cleared and the grid selection is removed. The DataSource must already
            ' be the DataTable bound by SetFormGrid; any other type makes DirectCast throw, and
            ' Nothing makes the loop throw.
            Dim tbl As DataTable
            Dim datarow As DataRow

            tbl = DirectCast(m_form.frgGrid.DataSource, DataTable)

            For Each datarow In tbl.Rows

                datarow("選択") = False

            Next
            'Gridを選択状態を解除
            m_form.frgGrid.Select(-1, -1, -1, -1)
        End If
    End Sub

    ''' <summary>実データ更新</summary>
    ''' <remarks></remarks>
    Public Sub UpdateData()
        ' Both tables are read from the form before the transaction starts. Inside it, the
        ' customer row is updated under the current sequence, then its group links are deleted,
        ' then the ticked groups are inserted, all on the same da.
        Dim da As DataAccess = DataAccess.GetInstance
        Dim tblForm As DataTable = Me.GetFormData()
        Dim tblGrid As DataTable = Me.GetGridData()

        Try

            da.BeginTransaction()

            'DATAを更新
            Ent.UpdateData(da, tblForm, keys.kokyaku_long_seq)

            Ent.DeleteGroupData(da, tblGrid, keys.kokyaku_long_seq)
            Ent.InsertGroupData(da, tblGrid, keys.kokyaku_long_seq)

            ' The success message is shown only after Commit returns.
            da.Commit()

            MessageBox.Show(Msg.GetMessage("I0742010013", "顧客"), _
                            "情報", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        Catch ex As Exception
            ' Any exception from the three calls or the commit shows the error message and then
            ' rolls back. The exception is not rethrown, so the caller cannot tell success from
            ' failure.
            MessageBox.Show(Msg.GetMessage("E0742019013", "顧客"), _
                            "情報", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)

            da.Rollback()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as UpdateData, except that the customer row is inserted and the group
    ''' links use the sequence returned by Ent.InsertData.
    ''' </summary>
    Public Sub InsertData()
        Dim da As DataAccess = DataAccess.GetInstance
        Dim tblForm As DataTable = Me.GetFormData()
        Dim tblGrid As DataTable = Me.GetGridData()
        Dim strCustomerSeq As String

        Try

            da.BeginTransaction()

            ' The new sequence is kept only in this local; keys.kokyaku_long_seq is not changed,
            ' so later calls on this instance still use the previous value.
            strCustomerSeq = Ent.InsertData(da, tblForm)


            Ent.DeleteGroupData(da, tblGrid, strCustomerSeq)
            Ent.InsertGroupData(da, tblGrid, strCustomerSeq)

            da.Commit()

            MessageBox.Show(Msg.GetMessage("I0742010013", "顧客"), _
                            "情報", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(Msg.GetMessage("E0742019013", "顧客"), _
                            "情報", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            da.Rollback()
        End Try
    End Sub


    ''' <summary>
    ''' 顧客キー重複チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ChkKokyaku_key_cd() As Boolean
        ' Returns True when Ent.GetSearchKey counts zero rows for the trimmed key code, the three
        ' flag values and the current sequence, and False for one or more.
        With m_form

            Dim kidou As String = Nothing   '客先ユーザー区分(機動便)
            Dim otodoke As String = Nothing '客先ユーザー区分(おとどけ受領)
            Dim syuka As String = Nothing   '客先ユーザー区分(集荷依頼)

            Dim Cnt As Long

            'チェックの内容をセット
            If .chkKokyaku_goirai_sbt.Checked = True Then
                kidou = "1"
            Else
                kidou = "0"
            End If

            If .chkKokyaku_otodoke_sbt.Checked = True Then
                otodoke = "1"
            Else
                otodoke = "0"
            End If

            If .chkKokyaku_syuka_sbt.Checked = True Then
                syuka = "1"
            Else
                syuka = "0"
            End If

            '取得
            Cnt = Ent.GetSearchKey(.txtKokyaku_key_cd.Text.Trim, kidou, otodoke, syuka, keys.kokyaku_long_seq)

            If Cnt = 0 Then
                '0件の時
                Return True
            Else
                '1件以上の時
                Return False
            End If
        End With

    End Function

    ''' <summary>
    ''' A Location of 1 puts the caret at position 0; any other value sets SelectionStart to the
    ''' control's MaxLength. Highlighting is turned off before focus is given. Control must derive
    ''' from TextBoxBase, or DirectCast raises InvalidCastException.
    ''' </summary>
    Public Sub SetCursor(ByVal Control As EditBase, ByVal Location As Integer)
        If Location = 1 Then
            Control.HighLightText = False
            DirectCast(Control, TextBoxBase).SelectionStart = 0
            Control.Focus()
        Else
            Control.HighLightText = False
            DirectCast(Control, TextBoxBase).SelectionStart = DirectCast(Control, TextBoxBase).MaxLength
            Control.Focus()
        End If
    End Sub

    ''' <returns>住所に該当する郵便番号があるかどうか。データがない場合はfalse</returns>
    Public Shared Function IsAvailableAddress(ByVal postalcode As String, ByVal telno As String, ByVal adr1 As String, ByVal adr2 As String, ByVal adr3 As String) As Boolean
        ' Returns True only when the lookup leaves a JIS code that is not blank and not the
        ' eleven-zero value, and the postal table has a row with this postal code whose
        ' LclPbcBdyCod starts with the code's first two characters. Example: a code "12345678901"
        ' and postal code "1234567" run a count on "1234567" with the pattern "12%".
        Dim existAdr As Boolean = False

        ' adrjiscd is Shared, so whatever it holds after this call is visible to every instance,
        ' including the one whose GetFormData saves it as kokyaku_jis.
        ShrJIS_GetJis(telno, adr1, adr2, adr3, adrjiscd)

        If Not Utility.Core.IsNullOrWhiteSpace(adrjiscd) AndAlso adrjiscd <> "00000000000" Then
            ' Substring(0, 2) needs at least two characters; a one-character code would raise
            ' ArgumentOutOfRangeException.
            existAdr = Svc420107M11P01V01.IsSameTodofukenData(adrjiscd.Substring(0, 2), postalcode)
        End If

        Return existAdr
    End Function

    ''' <param name="prefcode">県コード（２桁）</param>
    ''' <param name="postalcode">ハイフンを含まない郵便番号(7桁)</param>
    ''' <returns>県コードと郵便番号が同じであればtrue</returns>
    Private Shared Function IsSameTodofukenData(ByVal prefcode As String, ByVal postalcode As String) As Boolean
        ' Runs the count query from IsSameTodofukenDataSql. A result that is Nothing or not a
        ' value type leaves the answer False, and any count above zero gives True.
        Dim exist As Boolean = False

        Dim sql As String = Svc420107M11P01V01.IsSameTodofukenDataSql(prefcode, postalcode)

        Using pq As PreparedQuery = DataAccess.GetInstance.CreatePreparedQuery(sql)
            Try
                Dim result As Object = pq.ExecuteScalar()

                If Not result Is Nothing AndAlso TypeOf result Is ValueType Then
                    Dim cnt As Long = Utility.Core.ReplaceNullValueAsLong(result, 0)
                    exist = (cnt > 0)
                End If
            Finally
                ' Close runs in Finally even when ExecuteScalar throws, and the Using block
                ' disposes pq afterwards.
                pq.Close()
            End Try
        End Using

        Return exist
    End Function

    ''' <summary>
    ''' Both values are written into the SQL text as literals through SqlHelper.GetSqlCharForString.
    ''' The prefecture code gets a trailing "%", so LIKE matches any LclPbcBdyCod that begins with
    ''' it.
    ''' </summary>
    Private Shared Function IsSameTodofukenDataSql(ByVal prefcode As String, ByVal postalcode As String) As String
        Dim sql As New StringBuilder

        sql.Append("select")
        sql.Append("  count(1) as cnt")
        sql.Append(" from ")
        sql.Append("  T021PostalCodeList as pcl")

        sql.Append(" where ")
        sql.Append(" pcl.PslNum = " & SqlHelper.GetSqlCharForString(postalcode))
        sql.Append(" and pcl.LclPbcBdyCod like " & SqlHelper.GetSqlCharForString(prefcode & "%"))

        Return sql.ToString()
    End Function

    ''' <summary>
    ''' Builds the print-number filter from the combos. yubin_sbt "0" gives input_kbn "3", "1" to
    ''' "9" give "4", and anything else gives empty. The single motochaku combo sets two flags: "0"
    ''' gives motochaku 0 and daibiki 0, "1" gives 1 and 0, and "2" gives 0 and 1.
    ''' </summary>
    Public Function GetDataForPrintNo() As T070DpcPlnTrxHer.T070DpcPlnTrxData
        Dim data As T070DpcPlnTrxHer.T070DpcPlnTrxData = Nothing

        data.Head.yubin_sbt = Byd.Connection.DBHelper.GetString(m_form.cmbYubin_sbt.SelectedValue).Trim
        Select Case data.Head.yubin_sbt
            Case "0"
                data.Head.input_kbn = "3"
            Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                data.Head.input_kbn = "4"
            Case Else
                data.Head.input_kbn = String.Empty
        End Select

        data.Head.com_member_id = SystemContext.ComMemberID
        data.Head.com_pc_id = SystemContext.ComPcID
        data.Head.login_user_id = SystemContext.LoginUserID

        Select Case Byd.Connection.DBHelper.GetString(m_form.cmbMotochaku_sbt.SelectedValue).Trim
            Case "0"
                data.Head.motochaku_sbt = "0"
                data.Head.daibiki_sbt = "0"
            Case "1"
                data.Head.motochaku_sbt = "1"
                data.Head.daibiki_sbt = "0"
            Case "2"
                data.Head.motochaku_sbt = "0"
                data.Head.daibiki_sbt = "1"
            Case Else
                data.Head.motochaku_sbt = String.Empty
                data.Head.daibiki_sbt = String.Empty
        End Select

        ' For input_kbn "4" only motochaku_sbt is cleared; daibiki_sbt keeps its value. Example:
        ' yubin "5" with motochaku "2" ends with input_kbn "4", motochaku_sbt empty and
        ' daibiki_sbt "1".
        If data.Head.input_kbn = "4" Then
            data.Head.motochaku_sbt = String.Empty
        End If

        ' Always "0", whatever the form shows.
        data.Head.kakitome_security_sbt = "0"

        ' Only "0" and "1" pass through; any other selection, including none, becomes an empty
        ' string.
        Select Case Byd.Connection.DBHelper.GetString(m_form.cmbTodokehagaki_kbn.SelectedValue).Trim
            Case "0"
                data.Head.goirai_todokehagaki_kbn = "0"
            Case "1"
                data.Head.goirai_todokehagaki_kbn = "1"
            Case Else
                data.Head.goirai_todokehagaki_kbn = String.Empty
        End Select

        ' Only "0", "1" and "2" pass through; anything else becomes empty.
        Select Case Byd.Connection.DBHelper.GetString(m_form.cmbHorei_sbt.SelectedValue).Trim
            Case "0"
                data.Head.horei_sbt = "0"
            Case "1"
                data.Head.horei_sbt = "1"
            Case "2"
                data.Head.horei_sbt = "2"
            Case Else
                data.Head.horei_sbt = String.Empty
        End Select

        ' Passed on trimmed, with no check on its value.
        data.Head.haitatsushitei_zon_kbn = Byd.Connection.DBHelper.GetString(m_form.cmbHaitatsujikan_kbn.SelectedValue).Trim

        Return data
    End Function

    ''' <summary>
    ''' Rebuilds cmbPrintNo from the items T070PrtLblCnfMst.SelectPrintNoDropDownItems returns for
    ''' argData, then tries to restore the earlier selection.
    ''' </summary>
    Public Sub SetPrintNoControl(ByVal argData As T070DpcPlnTrxHer.T070DpcPlnTrxData, ByVal cmbPrintNo As DropDown)
        ''送り状種別の保持
        Dim SelectPrintNO As String = String.Empty
        ' The current selection is saved here because SetItems replaces the list below.
        If cmbPrintNo.SelectedValue IsNot Nothing Then
            SelectPrintNO = cmbPrintNo.SelectedValue.ToString
        End If

        Dim tbl As DataTable = T070PrtLblCnfMst.SelectPrintNoDropDownItems(argData)

        Dim items As New DropDownItems()
        ' A blank first entry whose value is Nothing lets the combo show no selection.
        items.Add(Nothing, String.Empty)

        '■コンビニ関連
        Dim rows As DataRow()
        ' By default, rows whose convenience_uketori_kbn is '1' are left out; with m_Conveni True
        ' only those rows are kept. Example: of print numbers A (kbn '1') and B (kbn '0'), only B
        ' appears by default and only A when m_Conveni is True.
        Dim Exp_str As String = "convenience_uketori_kbn <> '1'"  'その他のPRINT_NO
        If m_Conveni = True Then
            'コンビニの場合は、□コンビニ　払い　のみ選択可能にする
            Exp_str = "convenience_uketori_kbn = '1'"
        End If

        rows = tbl.Select(Exp_str)

        Dim cd As String
        Dim nm As String

        For Each row As DataRow In rows
            ' Codes are trimmed, as SetFormData trims print_no, so a value stored with trailing
            ' spaces still matches an item.
            cd = Utility.Core.ReplaceNullValueAsString(row.Item("comprint_no"), _
                                                      String.Empty).Trim

            nm = Utility.Core.ReplaceNullValueAsString(row.Item("report_type_nm"), _
                                                      String.Empty)


            items.Add(cd, nm)
        Next

        cmbPrintNo.SetItems(items)

        '保持していたPRINT_NoをDDLの初期値とする(2013/04/15)
        If SelectPrintNO <> String.Empty Then
            ' If the saved code is not among the new items, the combo reports Nothing after this
            ' assignment and a warning is shown. For example, a non-convenience print number
            ' chosen before m_Conveni became True is dropped this way.
            cmbPrintNo.SelectedValue = SelectPrintNO
            If cmbPrintNo.SelectedValue Is Nothing Then
                MessageBox.Show( _
                        "選択中の送り状種別がクリアされます", _
                        "確認", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

End Class
