' Stand-ins for the table classes of the product's common framework (Z01I01V01), over the
' tables of db/schema.sql.
Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls

Namespace jp.pelrora.LabelPrintClient.Z01I01V01.Entity

    Friend Module Db
        ''' <summary>Runs sql with the values for @p0, @p1, ... and returns its rows.</summary>
        Friend Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using pq As PreparedQuery = DataAccess.GetInstance().CreatePreparedQuery(sql)
                For i As Integer = 0 To values.Length - 1
                    pq.AddParameter("@p" & i, values(i))
                Next
                pq.Fill(table)
            End Using
            Return table
        End Function
    End Module

    ''' <summary>The code master: the codes and names of each kind (KBN_NAME).</summary>
    Public Class T070SysCodMst
        Friend Shared Function SelectItems(ByVal kbnName As String, ByVal blank As Boolean, ByVal extraWhere As String, ByVal orderColumn As String) As DropDownItems
            Dim items As New DropDownItems
            If blank Then items.Add(String.Empty, String.Empty)
            For Each row As DataRow In Query("select code_no, code_nm from T070SysCodMst where kbn_name = @p0 " & extraWhere & " order by " & orderColumn, kbnName).Rows
                items.Add(row("code_no"), row("code_nm"))
            Next
            Return items
        End Function
    End Class

    Public Class T070PrtLblCnfMst
        Private Const SELECT_SQL As String = "select comprint_no, report_type_nm, convenience_uketori_kbn from T070PrtLblCnfMst"

        Public Shared Function SelectPrintNoDropDownItems() As DataTable
            Return Query(SELECT_SQL & " order by comprint_no")
        End Function

        ''' <summary>The print numbers whose attributes fit the values of argData.Head; an empty
        ''' value on either side fits any.</summary>
        Public Shared Function SelectPrintNoDropDownItems(ByVal argData As T070DpcPlnTrxHer.T070DpcPlnTrxData) As DataTable
            Dim columns() As String = {"input_kbn", "motochaku_sbt", "daibiki_sbt", "horei_sbt", "goirai_todokehagaki_kbn", "haitatsushitei_zon_kbn"}
            Dim sql As String = SELECT_SQL & " where 1 = 1"
            For i As Integer = 0 To columns.Length - 1
                sql &= String.Format(" and (@p{0} = '' or ifnull({1}, '') = '' or {1} = @p{0})", i, columns(i))
            Next
            With argData.Head
                Return Query(sql & " order by comprint_no", If(.input_kbn, ""), If(.motochaku_sbt, ""), If(.daibiki_sbt, ""),
                             If(.horei_sbt, ""), If(.goirai_todokehagaki_kbn, ""), If(.haitatsushitei_zon_kbn, ""))
            End With
        End Function
    End Class

    Public Class T070DpcPlnTrxHer
        Public Structure T070DpcPlnTrxData
            Public Head As T070DpcPlnTrxHead
        End Structure

        Public Structure T070DpcPlnTrxHead
            Public yubin_sbt, input_kbn, com_member_id, com_pc_id, login_user_id, motochaku_sbt, daibiki_sbt,
                   kakitome_security_sbt, goirai_todokehagaki_kbn, horei_sbt, haitatsushitei_zon_kbn As String
        End Structure
    End Class

    Public Class T070MemberHndlngPlcLnkageDic
        ''' <summary>The members linked to the signed-in member: VALUE_MEMBER "member,pc,user"
        ''' and DISPLAY_MEMBER.</summary>
        Public Shared Function GetMemberUserList() As DataTable
            Return Query("select saki_com_member_id || ',' || saki_com_pc_id || ',' || saki_login_user_id as VALUE_MEMBER," &
                         " saki_com_member_id || ' ' || saki_login_user_nm as DISPLAY_MEMBER from T070MemberHndlngPlcLnkageDic" &
                         " where com_member_id = @p0 order by saki_com_member_id, saki_login_user_id", SystemContext.ComMemberID)
        End Function
    End Class

    ''' <summary>Whether each collapsible box of a screen was left open, per signed-in user.</summary>
    Public Class T070WrkToggleState
        Public Shared Function GetToggleState(ByVal formId As String, ByVal boxName As String) As Boolean
            Dim rows As DataRowCollection = Query("select open_flg from T070WrkToggleState where login_user_id = @p0 and form_id = @p1 and box_nm = @p2",
                                                  SystemContext.LoginUserID, formId, boxName).Rows
            Return rows.Count = 0 OrElse rows(0)(0).ToString() = "1"
        End Function

        Public Shared Sub SaveToggleState(ByVal formId As String, ByVal boxName As String, ByVal open As Boolean)
            Query("delete from T070WrkToggleState where login_user_id = @p0 and form_id = @p1 and box_nm = @p2;" &
                  " insert into T070WrkToggleState (login_user_id, form_id, box_nm, open_flg) values (@p0, @p1, @p2, @p3)",
                  SystemContext.LoginUserID, formId, boxName, If(open, "1", "0"))
        End Sub
    End Class

    Public Class T070Numbering
        ''' <summary>Hands out the next number of the key and stores it.</summary>
        Public Shared Function GetNo(ByVal key As String) As Integer
            Return CInt(Query("update T070Numbering set no = no + 1 where numbering_key = @p0; select no from T070Numbering where numbering_key = @p0", key).Rows(0)(0))
        End Function
    End Class

    Public Class T021PostalCodeList
        ''' <summary>A row of the postal list; every text is "" when nothing was found.</summary>
        Public Class PostalRow
            Public PslNum, AllPfcNme, D20CtyDivWadTwnVlgNme, LclAdrNme, D62AzaChoumeNme, LrgLotCliNme, LrgLotCliSglBytKanNme, AdrCod As String

            Public Sub New()
                PslNum = "" : AllPfcNme = "" : D20CtyDivWadTwnVlgNme = "" : LclAdrNme = "" : D62AzaChoumeNme = ""
                LrgLotCliNme = "" : LrgLotCliSglBytKanNme = "" : AdrCod = ""
            End Sub

            Public Overrides Function ToString() As String
                Return PslNum & "  " & AllPfcNme & D20CtyDivWadTwnVlgNme & LclAdrNme & D62AzaChoumeNme & "  " & LrgLotCliNme
            End Function
        End Class

        Private Const ADDRESS As String = "(AllPfcNme || D20CtyDivWadTwnVlgNme || LclAdrNme || D62AzaChoumeNme)"
        Private Const ADDRESS_NO_PREFECTURE As String = "(D20CtyDivWadTwnVlgNme || LclAdrNme || D62AzaChoumeNme)"

        ''' <summary>The rows whose address fits the typed address: one is the start of the other.</summary>
        Friend Shared Function SelectByAddress(ByVal typed As String) As List(Of PostalRow)
            Return SelectRows("where substr(@p0, 1, length(" & ADDRESS & ")) = " & ADDRESS & " or substr(" & ADDRESS & ", 1, length(@p0)) = @p0 order by PslNum", typed)
        End Function

        ''' <summary>The row whose whole address starts the typed address, the longest first; with
        ''' withoutPrefecture the typed address may also leave the prefecture out.</summary>
        Friend Shared Function FindByAddress(ByVal typed As String, ByVal withoutPrefecture As Boolean) As PostalRow
            Dim where As String = "where ifnull(LrgLotCliNme, '') = '' and (substr(@p0, 1, length(" & ADDRESS & ")) = " & ADDRESS
            If withoutPrefecture Then where &= " or substr(@p0, 1, length(" & ADDRESS_NO_PREFECTURE & ")) = " & ADDRESS_NO_PREFECTURE
            Dim rows As List(Of PostalRow) = SelectRows(where & ") order by length(" & ADDRESS_NO_PREFECTURE & ") desc", typed)
            Return If(rows.Count > 0, rows(0), New PostalRow)
        End Function

        Friend Shared Function FindByZip(ByVal zip As String) As PostalRow
            Dim rows As List(Of PostalRow) = SelectRows("where PslNum = @p0", zip)
            Return If(rows.Count > 0, rows(0), New PostalRow)
        End Function

        Private Shared Function SelectRows(ByVal where As String, ByVal typed As String) As List(Of PostalRow)
            Dim result As New List(Of PostalRow)
            For Each row As DataRow In Query("select * from T021PostalCodeList " & where, typed).Rows
                Dim text = Function(name As String) Utility.Core.ReplaceNullValueAsString(row(name), "")
                result.Add(New PostalRow With {.PslNum = text("PslNum"), .AllPfcNme = text("AllPfcNme"), .D20CtyDivWadTwnVlgNme = text("D20CtyDivWadTwnVlgNme"),
                    .LclAdrNme = text("LclAdrNme"), .D62AzaChoumeNme = text("D62AzaChoumeNme"), .LrgLotCliNme = text("LrgLotCliNme"),
                    .LrgLotCliSglBytKanNme = text("LrgLotCliSglBytKanNme"), .AdrCod = text("AdrCod")})
            Next
            Return result
        End Function
    End Class

    Public Class T070AtcMst
        Public Class ProductRow
            Public kiji_cd, kiji_nm As String

            Public Overrides Function ToString() As String
                Return kiji_cd & "  " & kiji_nm
            End Function
        End Class

        ''' <summary>The articles of the signed-in member.</summary>
        Friend Shared Function SelectRows() As List(Of ProductRow)
            Dim result As New List(Of ProductRow)
            For Each row As DataRow In Query("select kiji_cd, kiji_nm from T070AtcMst where com_member_id = @p0 order by kiji_cd", SystemContext.ComMemberID).Rows
                result.Add(New ProductRow With {.kiji_cd = row("kiji_cd"), .kiji_nm = row("kiji_nm")})
            Next
            Return result
        End Function
    End Class

End Namespace
