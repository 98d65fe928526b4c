' Stand-in for the phone directory service of the product's common framework (Z01I01V01),
' which can't be had: it looks the number up in the table T021TelCodeList.
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity

Namespace jp.pelrora.LabelPrintClient.Z01I01V01

    Public Class TelCodeUtility
        Public Structure IN_REC_TYPE_AXS_STR
            Public Telno, Tel_Eda As String
        End Structure

        Public Structure OUT_REC_TYPE_AXS_STR
            Public Post_No, Name_Kj, Adrs1_Kj, Adrs2_Kj, Adrs1_Kn, Adrs2_Kn As String
        End Structure

        ''' <summary>Looks a number (digits compared, with its extension) up: 0 on a hit, 1 when unknown.</summary>
        Public Shared Function TELCDCALL(ByRef inRec As IN_REC_TYPE_AXS_STR, ByRef outRec As OUT_REC_TYPE_AXS_STR) As Integer
            Dim digits As String = New String(If(inRec.Telno, "").Where(AddressOf Char.IsDigit).ToArray())
            Dim rows As DataRowCollection = Query("select * from T021TelCodeList where replace(replace(replace(telno, '-', ''), '(', ''), ')', '') = @p0 and ifnull(tel_eda, '') = @p1",
                                                  digits, If(inRec.Tel_Eda, "")).Rows
            If digits = String.Empty OrElse rows.Count = 0 Then Return 1
            Dim row As DataRow = rows(0)
            outRec.Post_No = row("post_no").ToString()
            outRec.Name_Kj = row("name_kj").ToString()
            outRec.Adrs1_Kj = row("adrs1_kj").ToString()
            outRec.Adrs2_Kj = row("adrs2_kj").ToString()
            outRec.Adrs1_Kn = row("adrs1_kn").ToString()
            outRec.Adrs2_Kn = row("adrs2_kn").ToString()
            Return 0
        End Function
    End Class

End Namespace
