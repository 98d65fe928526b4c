' Reads and writes customer records in T070CliMst and the delivery-group rows linked to them in
' T070GrpDlivryPlcMst. Each statement is built as SQL text from SqlHelper-formatted literals and
' run through a PreparedQuery that is disposed in a Finally block. Reads use
' DataAccess.GetInstance, while writes use the DataAccess the caller passes in, so UpdateData or
' InsertData can run on the same connection as DeleteGroupData and InsertGroupData. The two page
' reads join the customer table to the work table T070WrkTblFwdDat through value01. Every other
' statement filters or stamps rows by SystemContext: ComMemberID, ComPcID, then either a
' single-space login_group_id plus LoginUserID (CommonCust = 0) or LoginGroupID.
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports System.Text
Imports Byd.Connection
''' <summary>
''' Declares no fields, so an instance keeps no state between calls; each method builds its own
''' StringBuilder and PreparedQuery, and callers may reuse one instance freely.
''' </summary>
Public Class CustomerMasterAccess

#Region "参照処理"
    ''' <summary>
    ''' 画面参照機能　該当レコードカウント
    ''' </summary>
    ''' <param name="machineID">端末識別子</param>
    Public Function GetFormDataCnt(ByVal machineID As String) As Integer

        Dim dt As New Data.DataTable
        Dim pq As PreparedQuery = Nothing
        Dim sb As StringBuilder = New StringBuilder()
        sb.AppendLine(" SELECT                  ")
        sb.AppendLine("  COUNT(1)  AS CNT       ")
        sb.AppendLine(" FROM                    ")
        ' The customer table and the work table are joined in the WHERE clause below rather than
        ' with JOIN syntax, so dropping the kokyaku_long_seq = value01 line would turn this into a
        ' cross product.
        sb.AppendLine("   T070CliMst AS  MK     ")
        sb.AppendLine("   ,T070WrkTblFwdDat  AS WK       ")
        sb.AppendLine(" WHERE 1 = 1             ")
        ' Both the machine id and the fixed process id must match, so work rows written for
        ' another process or terminal are never counted.
        sb.AppendLine(" AND WK.machine_id = " + SqlHelper.GetSqlCharForString(machineID))
        sb.AppendLine(" AND WK.process_id = " + SqlHelper.GetSqlCharForString("420107M11P01V01"))
        sb.AppendLine(" AND MK.kokyaku_long_seq = WK.value01  ")

        Try

            pq = DataAccess.GetInstance.CreatePreparedQuery(sb.ToString)
            pq.Fill(dt)
        Catch ex As Exception

            Throw ex
        Finally

            If Not pq Is Nothing Then
                pq.Dispose()
            End If

        End Try

        ' COUNT(1) without GROUP BY always yields exactly one row, so Rows(0) exists even when
        ' nothing matches; CInt then turns the count cell into the Integer result, for example 0
        ' for no matches.
        Return CInt(dt.Rows(0).Item(0))

    End Function
    ''' <summary>
    ''' 顧客情報テーブルから該当データを取得する（画面表示用）（INSERT用）
    ''' </summary>
    ''' <param name="machineID">IPアドレス</param>
    ''' <returns>DataTable</returns>
    Public Function GetFormData(ByVal machineID As String, NowPage As Integer) As System.Data.DataTable
        Dim dt As New System.Data.DataTable
        Dim pq As PreparedQuery = Nothing
        Dim sb As StringBuilder = New StringBuilder()

        sb.AppendLine(" SELECT                  ")
        sb.AppendLine("  com_member_id          ")
        sb.AppendLine("  ,com_pc_id             ")
        sb.AppendLine("  ,login_group_id        ")
        sb.AppendLine("  ,login_user_id         ")
        sb.AppendLine("  ,kokyaku_goirai_sbt    ")
        sb.AppendLine("  ,kokyaku_otodoke_sbt   ")
        sb.AppendLine("  ,kokyaku_syuka_sbt     ")
        sb.AppendLine("  ,kokyaku_long_seq      ")
        sb.AppendLine("  ,kokyaku1_nm           ")
        sb.AppendLine("  ,kokyaku2_nm           ")
        sb.AppendLine("  ,kokyakukana1_kn       ")
        sb.AppendLine("  ,kokyakukana2_kn       ")
        sb.AppendLine("  ,keisho_kbn            ")
        sb.AppendLine("  ,kokyaku_adr1          ")
        sb.AppendLine("  ,kokyaku_adr2          ")
        sb.AppendLine("  ,kokyaku_adr3          ")
        sb.AppendLine("  ,kokyaku_tel           ")
        ' rtrim strips trailing padding from the postal code so the screen gets the bare value;
        ' the mail addresses and mail type columns below are trimmed the same way.
        sb.AppendLine("  ,rtrim(kokyaku_zip) as kokyaku_zip           ")
        sb.AppendLine("  ,kokyaku_intel         ")
        sb.AppendLine("  ,kokyaku_fax           ")
        sb.AppendLine("  ,kokyaku_jis           ")
        sb.AppendLine("  ,kiji1                 ")
        sb.AppendLine("  ,kiji2                 ")
        sb.AppendLine("  ,yubin_sbt             ")
        sb.AppendLine("  ,horei_sbt             ")
        sb.AppendLine("  ,motochaku_sbt         ")
        sb.AppendLine("  ,daibiki_sbt           ")
        sb.AppendLine("  ,print_no              ")
        sb.AppendLine("  ,rtrim(mail1_adr) as mail1_adr             ")
        sb.AppendLine("  ,rtrim(mail1_sbt) as mail1_sbt             ")
        sb.AppendLine("  ,rtrim(mail2_adr) as mail2_adr             ")
        sb.AppendLine("  ,rtrim(mail2_sbt) as mail2_sbt             ")
        sb.AppendLine("  ,kokyaku_key_cd        ")
        sb.AppendLine("  ,todokehagaki_kbn      ")
        sb.AppendLine("  ,todokemail_kbn        ")
        sb.AppendLine("  ,haitatsumail_kbn      ")
        sb.AppendLine("  ,saihaitatsumail_kbn   ")
        sb.AppendLine("  ,kyokudomemail_kbn     ")
        sb.AppendLine("  ,niokurishiji_kbn      ")
        sb.AppendLine("  ,haitatsujikan_kbn     ")
        sb.AppendLine("  ,syukajikan_kbn        ")
        sb.AppendLine("  ,haitatsudome_kbn      ")
        sb.AppendLine("  ,kyokudome_kbn         ")
        sb.AppendLine("  ,saki_com_member_id    ")
        sb.AppendLine("  ,saki_com_pc_id        ")
        sb.AppendLine("  ,saki_login_user_id    ")
        sb.AppendLine("  ,kokyaku_biko01        ")
        sb.AppendLine("  ,kokyaku_biko02        ")
        sb.AppendLine("  ,kokyaku_biko03        ")
        sb.AppendLine("  ,kokyaku_biko04        ")
        sb.AppendLine("  ,kokyaku_biko05        ")
        sb.AppendLine("  ,kokyaku_biko06        ")
        sb.AppendLine("  ,kokyaku_biko07        ")
        sb.AppendLine("  ,kokyaku_biko08        ")
        sb.AppendLine("  ,kokyaku_biko09        ")
        sb.AppendLine("  ,kokyaku_biko10        ")
        sb.AppendLine("  ,del_kbn               ")
        sb.AppendLine("  ,toroku_ymd            ")
        sb.AppendLine("  ,koshin_login_group_id ")
        sb.AppendLine("  ,koshin_login_user_id  ")
        sb.AppendLine("  ,koshin_ymd            ")
        sb.AppendLine(" FROM                    ")
        sb.AppendLine("   T070CliMst AS  MK     ")
        sb.AppendLine("   ,T070WrkTblFwdDat  AS WK       ")
        sb.AppendLine(" WHERE 1 = 1             ")
        sb.AppendLine(" AND WK.machine_id = " + SqlHelper.GetSqlCharForString(machineID))
        sb.AppendLine(" AND WK.process_id = " + SqlHelper.GetSqlCharForString("420107M11P01V01"))
        sb.AppendLine(" AND MK.kokyaku_long_seq = WK.value01  ")
        ' NowPage is formatted as a number, not a quoted string, because sort_seq is compared
        ' numerically; page 3 matches only work rows stored with sort_seq 3.
        sb.AppendLine(" AND WK.sort_seq = " + SqlHelper.GetSqlCharForNumber(NowPage))
        ' Only decides the row order within the page picked by sort_seq: kana name first, then
        ' postal code, first address line and member id to break ties.
        sb.AppendLine(" ORDER BY")
        sb.AppendLine("   MK.kokyakukana1_kn")
        sb.AppendLine("   ,MK.kokyaku_zip    ")
        sb.AppendLine("   ,MK.kokyaku_adr1   ")
        sb.AppendLine("   ,MK.com_member_id  ")
        Try

            pq = DataAccess.GetInstance.CreatePreparedQuery(sb.ToString)
            pq.Fill(dt)
        Catch ex As Exception

            ' Rethrows to the caller after the Finally block disposes the query, so a failed read
            ' never returns a partly filled table.
            Throw ex
        Finally

            If Not pq Is Nothing Then
                pq.Dispose()
            End If

        End Try
        Return dt

    End Function

    ''' <summary>
    ''' 届け先グループをDBから取得してグリッドに表示する（展開時）
    ''' </summary>
    ''' <returns>DataTable</returns>
    Public Function GetGridDataFromSql() As System.Data.DataTable
        Dim dt As New System.Data.DataTable
        Dim pq As PreparedQuery = Nothing
        Dim sb As StringBuilder = New StringBuilder()

        '選択のデータタイプをchar(1)にしているため、0～9の数値を文字列ではいるようにする。
        sb.AppendLine(" SELECT DISTINCT         ")
        ' The constant 0 puts the same value in every row, so it has no effect on DISTINCT and
        ' every group starts with a selection value of 0.
        sb.AppendLine("  0 AS  [選択]       ")

        ' T070GrpDlivryPlcMst holds one row per customer per group (see InsertGroupData), so
        ' DISTINCT is what reduces it to a group list. For example, two customers both linked to
        ' group A with the same name give one grid row for A.
        sb.AppendLine("  ,todoke_group_cd       ")
        sb.AppendLine("  ,todoke_group_nm       ")
        sb.AppendLine(" FROM                    ")
        sb.AppendLine("   T070GrpDlivryPlcMst AS  MKG")
        sb.AppendLine(" WHERE 1 = 1             ")
        sb.AppendLine(" AND MKG.com_member_id = " & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sb.AppendLine(" AND MKG.com_pc_id = " & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))

        ' When CommonCust is 0, the rows are the user's own and are recognised by a single-space
        ' login_group_id plus the user id. Otherwise every row of the login group is shared and
        ' the user id is not checked. The same branch recurs in every group and customer statement
        ' below.
        If SystemContext.CommonCust = 0 Then
            sb.AppendLine(" AND MKG.login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sb.AppendLine(" AND MKG.login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sb.AppendLine(" AND MKG.login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If

        ' Sorting by code and then name gives the grid a stable order; if one code has two
        ' different names, both rows appear next to each other.
        sb.AppendLine(" ORDER BY")
        sb.AppendLine("   MKG.todoke_group_cd")
        sb.AppendLine("   ,MKG.todoke_group_nm")

        Try

            pq = DataAccess.GetInstance.CreatePreparedQuery(sb.ToString)
            pq.Fill(dt)
        Catch ex As Exception

            Throw ex
        Finally

            If Not pq Is Nothing Then
                pq.Dispose()
            End If

        End Try

        Return dt

    End Function

    ''' <summary>
    ''' DBから届け先グループを取得する（チェック済みの物のみ）
    ''' </summary>
    ''' <returns>DataTable</returns>
    Public Function GetGridCheckedData(ByVal kokyaku_long_seq As String) As System.Data.DataTable
        Dim dt As New System.Data.DataTable
        Dim pq As PreparedQuery = Nothing
        Dim sb As StringBuilder = New StringBuilder()

        ' There is no DISTINCT here because the kokyaku_long_cd filter already limits the result
        ' to one customer's links; duplicates would appear only if the same group had been
        ' inserted twice for that customer.
        sb.AppendLine(" SELECT          ")
        sb.AppendLine("  todoke_group_cd        ")
        sb.AppendLine("  ,todoke_group_nm       ")
        sb.AppendLine(" FROM                    ")
        sb.AppendLine("   T070GrpDlivryPlcMst AS  MKG")
        sb.AppendLine(" WHERE 1 = 1             ")
        sb.AppendLine(" AND MKG.com_member_id = " & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sb.AppendLine(" AND MKG.com_pc_id = " & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        If SystemContext.CommonCust = 0 Then
            sb.AppendLine(" AND MKG.login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sb.AppendLine(" AND MKG.login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sb.AppendLine(" AND MKG.login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' The customer key is matched against kokyaku_long_cd in this table, which holds the same
        ' value that InsertData writes to kokyaku_long_seq in T070CliMst.
        sb.AppendLine(" AND MKG.kokyaku_long_cd = " & SqlHelper.GetSqlCharForString(kokyaku_long_seq))
        sb.AppendLine(" ORDER BY")
        sb.AppendLine("   MKG.todoke_group_cd")
        sb.AppendLine("   ,MKG.todoke_group_nm")

        Try

            pq = DataAccess.GetInstance.CreatePreparedQuery(sb.ToString)
            pq.Fill(dt)
        Catch ex As Exception

            Throw ex
        Finally

            If Not pq Is Nothing Then
                pq.Dispose()
            End If

        End Try

        Return dt

    End Function

#End Region

#Region "更新処理"
    ''' <summary>
    ''' UPDATE処理
    ''' </summary>
    ''' <param name="dAccess">DB接続子</param>
    ''' <param name="dt">更新対象</param>
    ''' <param name="kokyaku_long_seq">更新対象ID</param>
    Public Function UpdateData(ByVal dAccess As DataAccess, ByVal dt As System.Data.DataTable, _
                               ByVal kokyaku_long_seq As String) As Boolean

        ' Only the first row is used; an empty table makes Rows(0) throw before any SQL is built,
        ' and extra rows are ignored.
        Dim dr As System.Data.DataRow = dt.Rows(0)
        Dim sb As StringBuilder = New StringBuilder()
        Dim pq As PreparedQuery = Nothing
        Dim res As Boolean = False

        sb.AppendLine("UPDATE T070CliMst ")
        sb.AppendLine("SET ")
        ' Each value is read by column name, so dt must contain every column named here, or Item
        ' throws an ArgumentException before the statement runs.
        sb.AppendLine(" kokyaku_goirai_sbt    =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_goirai_sbt")))
        sb.AppendLine(",kokyaku_otodoke_sbt   =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_otodoke_sbt")))
        sb.AppendLine(",kokyaku_syuka_sbt     =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_syuka_sbt")))
        sb.AppendLine(",kokyaku1_nm           =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku1_nm")))
        sb.AppendLine(",kokyaku2_nm           =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku2_nm")))
        sb.AppendLine(",kokyakukana1_kn       =" & SqlHelper.GetSqlCharForString(dr.Item("kokyakukana1_kn")))
        sb.AppendLine(",kokyakukana2_kn       =" & SqlHelper.GetSqlCharForString(dr.Item("kokyakukana2_kn")))
        sb.AppendLine(",keisho_kbn            =" & SqlHelper.GetSqlCharForString(dr.Item("keisho_kbn")))
        sb.AppendLine(",kokyaku_adr1          =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_adr1")))
        sb.AppendLine(",kokyaku_adr2          =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_adr2")))
        sb.AppendLine(",kokyaku_adr3          =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_adr3")))
        sb.AppendLine(",kokyaku_tel           =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_tel")))
        sb.AppendLine(",kokyaku_zip           =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_zip")))
        sb.AppendLine(",kokyaku_intel         =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_intel")))
        sb.AppendLine(",kokyaku_fax           =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_fax")))
        sb.AppendLine(",kokyaku_jis           =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_jis")))
        sb.AppendLine(",kiji1                 =" & SqlHelper.GetSqlCharForString(dr.Item("kiji1")))
        sb.AppendLine(",kiji2                 =" & SqlHelper.GetSqlCharForString(dr.Item("kiji2")))
        sb.AppendLine(",yubin_sbt             =" & SqlHelper.GetSqlCharForString(dr.Item("yubin_sbt")))
        sb.AppendLine(",horei_sbt             =" & SqlHelper.GetSqlCharForString(dr.Item("horei_sbt")))
        sb.AppendLine(",motochaku_sbt         =" & SqlHelper.GetSqlCharForString(dr.Item("motochaku_sbt")))
        sb.AppendLine(",daibiki_sbt           =" & SqlHelper.GetSqlCharForString(dr.Item("daibiki_sbt")))
        sb.AppendLine(",print_no              =" & SqlHelper.GetSqlCharForString(dr.Item("print_no")))
        sb.AppendLine(",mail1_adr             =" & SqlHelper.GetSqlCharForString(dr.Item("mail1_adr")))
        sb.AppendLine(",mail1_sbt             =" & SqlHelper.GetSqlCharForString(dr.Item("mail1_sbt")))
        sb.AppendLine(",mail2_adr             =" & SqlHelper.GetSqlCharForString(dr.Item("mail2_adr")))
        sb.AppendLine(",mail2_sbt             =" & SqlHelper.GetSqlCharForString(dr.Item("mail2_sbt")))
        sb.AppendLine(",kokyaku_key_cd        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_key_cd")))
        sb.AppendLine(",todokehagaki_kbn      =" & SqlHelper.GetSqlCharForString(dr.Item("todokehagaki_kbn")))
        sb.AppendLine(",todokemail_kbn        =" & SqlHelper.GetSqlCharForString(dr.Item("todokemail_kbn")))
        sb.AppendLine(",haitatsumail_kbn      =" & SqlHelper.GetSqlCharForString(dr.Item("haitatsumail_kbn")))
        sb.AppendLine(",saihaitatsumail_kbn   =" & SqlHelper.GetSqlCharForString(dr.Item("saihaitatsumail_kbn")))
        sb.AppendLine(",kyokudomemail_kbn     =" & SqlHelper.GetSqlCharForString(dr.Item("kyokudomemail_kbn")))
        sb.AppendLine(",niokurishiji_kbn      =" & SqlHelper.GetSqlCharForString(dr.Item("niokurishiji_kbn")))
        sb.AppendLine(",haitatsujikan_kbn     =" & SqlHelper.GetSqlCharForString(dr.Item("haitatsujikan_kbn")))
        sb.AppendLine(",syukajikan_kbn        =" & SqlHelper.GetSqlCharForString(dr.Item("syukajikan_kbn")))
        sb.AppendLine(",haitatsudome_kbn      =" & SqlHelper.GetSqlCharForString(dr.Item("haitatsudome_kbn")))
        sb.AppendLine(",kyokudome_kbn         =" & SqlHelper.GetSqlCharForString(dr.Item("kyokudome_kbn")))
        sb.AppendLine(",saki_com_member_id    =" & SqlHelper.GetSqlCharForString(dr.Item("saki_com_member_id")))
        sb.AppendLine(",saki_com_pc_id        =" & SqlHelper.GetSqlCharForString(dr.Item("saki_com_pc_id")))
        sb.AppendLine(",saki_login_user_id    =" & SqlHelper.GetSqlCharForString(dr.Item("saki_login_user_id")))
        sb.AppendLine(",kokyaku_biko01        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko01")))
        sb.AppendLine(",kokyaku_biko02        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko02")))
        sb.AppendLine(",kokyaku_biko03        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko03")))
        sb.AppendLine(",kokyaku_biko04        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko04")))
        sb.AppendLine(",kokyaku_biko05        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko05")))
        sb.AppendLine(",kokyaku_biko06        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko06")))
        sb.AppendLine(",kokyaku_biko07        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko07")))
        sb.AppendLine(",kokyaku_biko08        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko08")))
        sb.AppendLine(",kokyaku_biko09        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko09")))
        sb.AppendLine(",kokyaku_biko10        =" & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko10")))
        ' del_kbn is forced back to '0' on every update, so saving a record that was flagged
        ' deleted makes it active again; GetSearchKey only counts rows with '0'.
        sb.AppendLine(",del_kbn               = '0'                 ")
        ' The audit columns record the current login group and user and the date from
        ' ConvertSqlDate, whatever the CommonCust mode.
        sb.AppendLine(",koshin_login_group_id =" & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        sb.AppendLine(",koshin_login_user_id  =" & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        sb.AppendLine(",koshin_ymd            = " & SqlHelper.ConvertSqlDate() & "                   ")
        sb.AppendLine(" WHERE 1 = 1             ")
        sb.AppendLine(" AND com_member_id  =" & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sb.AppendLine(" AND com_pc_id      =" & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        ' The update must use the same scope branch that InsertData used to write login_group_id
        ' and login_user_id; otherwise the WHERE clause misses the row and nothing changes.
        If SystemContext.CommonCust = 0 Then
            sb.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sb.AppendLine(" AND login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sb.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        sb.AppendLine(" AND kokyaku_long_seq  =" & SqlHelper.GetSqlCharForString(kokyaku_long_seq))

        Try

            pq = dAccess.CreatePreparedQuery(sb.ToString())
            ' Runs on the caller's DataAccess, so any transaction the caller holds on it also
            ' covers this statement.
            pq.ExecuteNoQuery()

            res = True

        Catch ex As Exception
            Throw ex

        Finally
            If Not pq Is Nothing Then
                pq.Dispose()
            End If

        End Try

        Return res

    End Function

    ''' <summary>
    ''' INSERT処理
    ''' </summary>
    ''' <param name="dAccess">DB接続子</param>
    ''' <param name="dt">更新対象</param>
    Public Function InsertData(ByVal dAccess As DataAccess, ByVal dt As System.Data.DataTable) As String

        Dim dr As System.Data.DataRow = dt.Rows(0)
        Dim sb As StringBuilder = New StringBuilder()
        Dim pq As PreparedQuery = Nothing
        Dim nomax As Integer

        ' The number is drawn before the SQL is built; it is written as kokyaku_long_seq and is
        ' also the function's return value, e.g. GetNo returning 1205 gives kokyaku_long_seq
        ' '1205' and a return value of "1205".
        nomax = Entity.T070Numbering.GetNo("002")

        ' The column list and the VALUES list must stay in the same order and have the same count;
        ' adding a column means adding its value at the matching position below.
        sb.AppendLine("INSERT INTO T070CliMst ")
        sb.AppendLine("(")
        sb.AppendLine("com_member_id         ")
        sb.AppendLine(",com_pc_id             ")
        sb.AppendLine(",login_group_id        ")
        sb.AppendLine(",login_user_id         ")
        sb.AppendLine(",kokyaku_goirai_sbt    ")
        sb.AppendLine(",kokyaku_otodoke_sbt   ")
        sb.AppendLine(",kokyaku_syuka_sbt     ")
        sb.AppendLine(",kokyaku_long_seq      ")
        sb.AppendLine(",kokyaku1_nm           ")
        sb.AppendLine(",kokyaku2_nm           ")
        sb.AppendLine(",kokyakukana1_kn       ")
        sb.AppendLine(",kokyakukana2_kn       ")
        sb.AppendLine(",keisho_kbn            ")
        sb.AppendLine(",kokyaku_adr1          ")
        sb.AppendLine(",kokyaku_adr2          ")
        sb.AppendLine(",kokyaku_adr3          ")
        sb.AppendLine(",kokyaku_tel           ")
        sb.AppendLine(",kokyaku_zip           ")
        sb.AppendLine(",kokyaku_intel         ")
        sb.AppendLine(",kokyaku_fax           ")
        sb.AppendLine(",kokyaku_jis           ")
        sb.AppendLine(",kiji1                 ")
        sb.AppendLine(",kiji2                 ")
        sb.AppendLine(",yubin_sbt             ")
        sb.AppendLine(",horei_sbt             ")
        sb.AppendLine(",motochaku_sbt         ")
        sb.AppendLine(",daibiki_sbt           ")
        sb.AppendLine(",print_no              ")
        sb.AppendLine(",mail1_adr             ")
        sb.AppendLine(",mail1_sbt             ")
        sb.AppendLine(",mail2_adr             ")
        sb.AppendLine(",mail2_sbt             ")
        sb.AppendLine(",kokyaku_key_cd        ")
        sb.AppendLine(",todokehagaki_kbn      ")
        sb.AppendLine(",todokemail_kbn        ")
        sb.AppendLine(",haitatsumail_kbn      ")
        sb.AppendLine(",saihaitatsumail_kbn   ")
        sb.AppendLine(",kyokudomemail_kbn     ")
        sb.AppendLine(",niokurishiji_kbn      ")
        sb.AppendLine(",haitatsujikan_kbn     ")
        sb.AppendLine(",syukajikan_kbn        ")
        sb.AppendLine(",haitatsudome_kbn      ")
        sb.AppendLine(",kyokudome_kbn         ")
        sb.AppendLine(",saki_com_member_id    ")
        sb.AppendLine(",saki_com_pc_id        ")
        sb.AppendLine(",saki_login_user_id    ")
        sb.AppendLine(",kokyaku_biko01        ")
        sb.AppendLine(",kokyaku_biko02        ")
        sb.AppendLine(",kokyaku_biko03        ")
        sb.AppendLine(",kokyaku_biko04        ")
        sb.AppendLine(",kokyaku_biko05        ")
        sb.AppendLine(",kokyaku_biko06        ")
        sb.AppendLine(",kokyaku_biko07        ")
        sb.AppendLine(",kokyaku_biko08        ")
        sb.AppendLine(",kokyaku_biko09        ")
        sb.AppendLine(",kokyaku_biko10        ")
        sb.AppendLine(",del_kbn               ")
        sb.AppendLine(",toroku_ymd            ")
        sb.AppendLine(",koshin_login_group_id ")
        sb.AppendLine(",koshin_login_user_id  ")
        sb.AppendLine(",koshin_ymd            ")
        sb.AppendLine(")VALUES(")
        sb.AppendLine(SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        ' login_group_id gets a single space when CommonCust is 0 and the login group otherwise,
        ' which mirrors the WHERE clauses elsewhere in this class so the new row is found again.
        If SystemContext.CommonCust = 0 Then
            sb.AppendLine(" ," & SqlHelper.GetSqlCharForString(Space(1)))
        Else
            sb.AppendLine(" ," & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' login_user_id is always the current user, even in shared mode, where the other
        ' statements do not filter on it.
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_goirai_sbt")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_otodoke_sbt")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_syuka_sbt")))
        ' The drawn number is written as a quoted string, not a number, to match how
        ' kokyaku_long_seq is compared everywhere else in this class.
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(nomax.ToString()))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku1_nm")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku2_nm")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyakukana1_kn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyakukana2_kn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("keisho_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_adr1")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_adr2")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_adr3")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_tel")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_zip")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_intel")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_fax")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_jis")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kiji1")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kiji2")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("yubin_sbt")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("horei_sbt")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("motochaku_sbt")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("daibiki_sbt")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("print_no")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("mail1_adr")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("mail1_sbt")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("mail2_adr")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("mail2_sbt")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_key_cd")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("todokehagaki_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("todokemail_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("haitatsumail_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("saihaitatsumail_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kyokudomemail_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("niokurishiji_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("haitatsujikan_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("syukajikan_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("haitatsudome_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kyokudome_kbn")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("saki_com_member_id")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("saki_com_pc_id")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("saki_login_user_id")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko01")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko02")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko03")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko04")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko05")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko06")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko07")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko08")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko09")))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("kokyaku_biko10")))
        ' A new record is always active (del_kbn '0'), and its registration date and update date
        ' both come from ConvertSqlDate.
        sb.AppendLine(",'0'")
        sb.AppendLine(", " & SqlHelper.ConvertSqlDate() & " ")
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        sb.AppendLine(", " & SqlHelper.ConvertSqlDate() & " ")
        sb.AppendLine(")")
        Try

            pq = dAccess.CreatePreparedQuery(sb.ToString())
            pq.ExecuteNoQuery()

        Catch ex As Exception
            Throw ex

        Finally
            If Not pq Is Nothing Then
                pq.Dispose()
            End If

        End Try

        ' Reached only when the insert did not throw; the exception path rethrows, so a caller
        ' never gets a number for a row that failed to insert.
        Return nomax.ToString()

    End Function

    ''' <summary>
    ''' グループ情報を削除する
    ''' </summary>
    ''' <param name="dAccess">DB接続子</param>
    ''' <param name="dt">対象データテーブル</param>
    Public Sub DeleteGroupData(ByVal dAccess As DataAccess, ByVal dt As DataTable, _
                               ByVal kokyaku_long_seq As String)

        Dim sb As StringBuilder = New StringBuilder()
        Dim pq As PreparedQuery = Nothing

        ' The rows are deleted outright rather than flagged through del_kbn, so they cannot be
        ' found again afterwards.
        sb.AppendLine("DELETE FROM  T070GrpDlivryPlcMst ")
        sb.AppendLine(" WHERE 1 = 1             ")
        sb.AppendLine(" AND com_member_id  =" & SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
        sb.AppendLine(" AND com_pc_id      =" & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
        If SystemContext.CommonCust = 0 Then
            sb.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sb.AppendLine(" AND login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sb.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        ' InsertGroupData only adds rows, so replacing a customer's groups means running this
        ' delete first on the same DataAccess; otherwise old and new links would both remain.
        sb.AppendLine(" AND kokyaku_long_cd  =" & SqlHelper.GetSqlCharForString(kokyaku_long_seq))

        Try

            pq = dAccess.CreatePreparedQuery(sb.ToString())
            pq.ExecuteNoQuery()

        Catch ex As Exception
            Throw ex

        Finally
            If Not pq Is Nothing Then
                pq.Dispose()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' グループ情報を登録する
    ''' </summary>
    ''' <param name="dAccess">DB接続子</param>
    ''' <param name="dt">対象データテーブル</param>
    Public Sub InsertGroupData(ByVal dAccess As DataAccess, ByVal dt As DataTable, _
                               ByVal kokyaku_long_seq As String)

        Dim pq As PreparedQuery = Nothing
        ' nomax is the sort_seq counter, not a drawn number; it starts at 0 and counts up in dt
        ' row order.
        Dim nomax As Integer = 0

        Try

            For Each dr As DataRow In dt.Rows

                ' A new builder is made for each row, so each INSERT statement holds exactly one
                ' VALUES tuple.
                Dim sb As StringBuilder = New StringBuilder()
                sb.AppendLine("INSERT INTO T070GrpDlivryPlcMst ")
                sb.AppendLine("(")
                sb.AppendLine("com_member_id")
                sb.AppendLine(",com_pc_id")
                sb.AppendLine(",login_group_id")
                sb.AppendLine(",login_user_id")
                sb.AppendLine(",todoke_group_cd")
                sb.AppendLine(",todoke_group_nm")
                sb.AppendLine(",sort_seq")
                sb.AppendLine(",kokyaku_long_cd")
                sb.AppendLine(",del_kbn")
                sb.AppendLine(",toroku_ymd")
                sb.AppendLine(",koshin_login_group_id")
                sb.AppendLine(",koshin_login_user_id")
                sb.AppendLine(",koshin_ymd")
                sb.AppendLine(")VALUES(")
                sb.AppendLine(SqlHelper.GetSqlCharForString(SystemContext.ComMemberID))
                sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.ComPcID))
                ' The same scope branch as InsertData, so these rows are found by
                ' GetGridDataFromSql, GetGridCheckedData and DeleteGroupData in the same mode;
                ' login_user_id is always written.
                If SystemContext.CommonCust = 0 Then
                    sb.AppendLine("," & SqlHelper.GetSqlCharForString(Space(1)))
                Else
                    sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
                End If
                sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
                sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("todoke_group_cd")))
                sb.AppendLine("," & SqlHelper.GetSqlCharForString(dr.Item("todoke_group_nm")))
                sb.AppendLine("," & SqlHelper.GetSqlCharForNumber(nomax))
                sb.AppendLine("," & SqlHelper.GetSqlCharForString(kokyaku_long_seq))
                sb.AppendLine(",  '0'     ")
                sb.AppendLine("," & SqlHelper.ConvertSqlDate() & " ")
                sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
                sb.AppendLine("," & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
                sb.AppendLine("," & SqlHelper.ConvertSqlDate() & "    ")
                sb.AppendLine(")")
                ' The counter is raised before the statement runs, but the value written is the
                ' one appended above; three rows get sort_seq 0, 1 and 2.
                nomax = nomax + 1

                pq = dAccess.CreatePreparedQuery(sb.ToString())
                pq.ExecuteNoQuery()
                ' Each query is disposed and cleared right after it runs, so the Finally block
                ' only disposes the query whose execution threw; the rows already inserted stay
                ' unless the caller rolls back.
                pq.Dispose()
                pq = Nothing

            Next

        Catch ex As Exception
            Throw ex

        Finally
            If Not pq Is Nothing Then
                pq.Dispose()
            End If

        End Try

    End Sub
#End Region


#Region "共通関数"
    ''' <summary>
    ''' 検索キーから該当レコード（削除以外）に一致するレコードの存在チェック
    ''' </summary>
    ''' <param name="kokyaku_key_cd">検索キー（顧客キーコード）</param>
    ''' <param name="kokyaku_goirai_sbt">検索キー（依頼主）</param>
    ''' <param name="kokyaku_otodoke_sbt">検索キー（お届け先）</param>
    ''' <param name="kokyaku_syuka_sbt">検索キー（出荷）</param>
    ''' <param name="kokyaku_long_seq">検索キー（顧客ロングコード）</param>
    Public Function GetSearchKey( _
        ByVal kokyaku_key_cd As String _
        , ByVal kokyaku_goirai_sbt As String _
        , ByVal kokyaku_otodoke_sbt As String _
        , ByVal kokyaku_syuka_sbt As String _
        , ByVal kokyaku_long_seq As String _
    ) As Long

        Dim sb As New StringBuilder
        Dim pq As PreparedQuery = Nothing
        Dim dt As New System.Data.DataTable
        Dim cnt As Long = 0

        sb.AppendLine("SELECT COUNT(1) ")
        sb.AppendLine("FROM T070CliMst")
        sb.AppendLine("WHERE 1= 1")

        sb.AppendLine("AND com_member_id = " & Z01I01V01.Utility.SqlHelper.GetSqlCharForString(Z01I01V01.Configuration.SystemContext.ComMemberID))
        sb.AppendLine("AND com_pc_id = " & Z01I01V01.Utility.SqlHelper.GetSqlCharForString(Z01I01V01.Configuration.SystemContext.ComPcID))
        If SystemContext.CommonCust = 0 Then
            sb.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(Space(1)))
            sb.AppendLine(" AND login_user_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginUserID))
        Else
            sb.AppendLine(" AND login_group_id = " & SqlHelper.GetSqlCharForString(SystemContext.LoginGroupID))
        End If
        sb.AppendLine("AND kokyaku_key_cd = " & SqlHelper.GetSqlCharForString(kokyaku_key_cd))
        ' Excluding the record's own kokyaku_long_seq keeps an edited record from matching itself;
        ' for a new record this holds any value that is not an existing seq.
        sb.AppendLine("AND kokyaku_long_seq <> " & SqlHelper.GetSqlCharForString(kokyaku_long_seq))
        sb.AppendLine("AND del_kbn = '0' ")


        '依頼主・お届け先・出荷のいずれも1でない場合(0の場合は検索キーに含めない)は条件なし
        sb.AppendLine("AND(")
        ' 1<>1 is false, so it seeds the OR chain. If none of the three flags is exactly "1", the
        ' group stays false and the count is 0. For example, flags "1","0","1" give AND( 1<>1 OR
        ' kokyaku_goirai_sbt = '1' OR kokyaku_syuka_sbt = '1' ).
        sb.AppendLine(" 1<>1 ") '以降の条件をOR演算子でつなぐ
        ' The test is an exact string comparison, so values such as "0", Nothing or " 1" leave
        ' that type out of the check.
        If kokyaku_goirai_sbt = "1" Then
            sb.AppendLine("OR kokyaku_goirai_sbt = " & SqlHelper.GetSqlCharForString(kokyaku_goirai_sbt))
        End If
        If kokyaku_otodoke_sbt = "1" Then
            sb.AppendLine("OR kokyaku_otodoke_sbt = " & SqlHelper.GetSqlCharForString(kokyaku_otodoke_sbt))
        End If
        If kokyaku_syuka_sbt = "1" Then
            sb.AppendLine("OR kokyaku_syuka_sbt = " & SqlHelper.GetSqlCharForString(kokyaku_syuka_sbt))
        End If
        sb.AppendLine(")")

        Try

            pq = DataAccess.GetInstance.CreatePreparedQuery(sb.ToString())
            pq.Fill(dt)
            ' The COUNT query always returns one row, so Rows(0) is always present; the helper
            ' converts that cell to Long, with 0 passed as the default.
            cnt = Utility.Core.ReplaceNullValueAsLong(dt.Rows(0).Item(0), 0)

        Catch ex As Exception

            Throw ex

        Finally

            If Not pq Is Nothing Then

                pq.Dispose()

            End If

        End Try

        Return cnt

    End Function
#End Region


End Class
