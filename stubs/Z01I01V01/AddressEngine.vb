' Stand-in for the address engine of the product's common framework (Z01I01V01), a native
' product that can't be had: it answers from the postal list T021PostalCodeList.
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity

Namespace jp.pelrora.LabelPrintClient.Z01I01V01

    Public Class SearchJisBridge
        Private Shared m_ZipOpen, m_JisOpen As Boolean

        ''' <summary>Opens the zip search; -1 when the postal list can't be read.</summary>
        Public Shared Function ShrJIS_InitZip() As Integer
            m_ZipOpen = Open()
            Return If(m_ZipOpen, 0, -1)
        End Function

        Public Shared Function ShrJIS_InitJis() As Integer
            m_JisOpen = Open()
            Return If(m_JisOpen, 0, -1)
        End Function

        Private Shared Function Open() As Boolean
            Try
                T021PostalCodeList.FindByZip(String.Empty)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Sub ShrJIS_FinZip()
            m_ZipOpen = False
        End Sub

        Public Shared Sub ShrJIS_FinJis()
            m_JisOpen = False
        End Sub

        Public Shared Sub ShrJIS_EndZip()
            m_ZipOpen = False
        End Sub

        ''' <summary>The zip of the typed address (with its prefecture); "" when unknown. Returns -1
        ''' when the engine is not open, 1 when nothing was found.</summary>
        Public Shared Function ShrJIS_GetZip(ByVal tel As String, ByVal adr1 As String, ByVal adr2 As String, ByVal adr3 As String, ByRef zip As String) As Integer
            zip = String.Empty
            If Not m_ZipOpen Then Return -1
            zip = T021PostalCodeList.FindByAddress(adr1 & adr2 & adr3, False).PslNum
            Return If(zip = String.Empty, 1, 0)
        End Function

        ''' <summary>The 11-digit address code of the typed address (the first two digits are the
        ''' prefecture); "" when unknown.</summary>
        Public Shared Function ShrJIS_GetJis(ByVal tel As String, ByVal adr1 As String, ByVal adr2 As String, ByVal adr3 As String, ByRef jis As String) As Integer
            jis = String.Empty
            If Not m_JisOpen Then Return -1
            jis = T021PostalCodeList.FindByAddress(adr1 & adr2 & adr3, False).AdrCod
            Return If(jis = String.Empty, 1, 0)
        End Function
    End Class

    Public Class JISUtility
        ''' <summary>The postal row of a zip (empty strings when none).</summary>
        Public Shared Function ConvertZipToJis(ByVal zip As String) As T021PostalCodeList.PostalRow
            Return T021PostalCodeList.FindByZip(zip)
        End Function

        ''' <summary>The postal row of a typed address, which may leave the prefecture out.</summary>
        Public Shared Function ConvertJisToZip(ByVal adr1 As String, ByVal adr2 As String, ByVal adr3 As String) As T021PostalCodeList.PostalRow
            Return T021PostalCodeList.FindByAddress(adr1 & adr2 & adr3, True)
        End Function
    End Class

End Namespace
