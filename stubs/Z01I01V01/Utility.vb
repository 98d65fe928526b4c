' Stand-in for the utilities of the product's common framework (Z01I01V01): null handling,
' SQL literals for the given SQL, and the message catalogue (Messages.txt, shipped as data).
Imports System.Globalization
Imports System.IO

Namespace jp.pelrora.LabelPrintClient.Z01I01V01.Utility

    Public Class Core
        Public Shared Function ReplaceNullValueAsString(ByVal value As Object, ByVal defaultValue As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
            Return value.ToString()
        End Function

        Public Shared Function ReplaceNullValueAsLong(ByVal value As Object, ByVal defaultValue As Long) As Long
            If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
            Return CLng(value)
        End Function

        Public Shared Function IsNullOrWhiteSpace(ByVal value As String) As Boolean
            Return String.IsNullOrWhiteSpace(value)
        End Function
    End Class

    Public Class SqlHelper
        ''' <summary>A quoted SQL string literal; Nothing and DBNull give ''.</summary>
        Public Shared Function GetSqlCharForString(ByVal value As Object) As String
            Return "'" & Core.ReplaceNullValueAsString(value, String.Empty).Replace("'", "''") & "'"
        End Function

        Public Shared Function GetSqlCharForNumber(ByVal value As Object) As String
            Return Convert.ToDecimal(value).ToString(CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The SQL expression for the current date and time.</summary>
        Public Shared Function ConvertSqlDate() As String
            Return "datetime('now', 'localtime')"
        End Function
    End Class

    Public Class MessageManger
        Private Shared m_Messages As Dictionary(Of String, String)

        Public Shared Function GetMessage(ByVal id As String, ByVal ParamArray args() As String) As String
            If m_Messages Is Nothing Then
                m_Messages = New Dictionary(Of String, String)
                Using reader As New StreamReader(GetType(MessageManger).Assembly.GetManifestResourceStream("Messages.txt"))
                    While Not reader.EndOfStream
                        Dim parts() As String = reader.ReadLine().Split(ControlChars.Tab)
                        If parts.Length = 2 Then m_Messages(parts(0)) = parts(1)
                    End While
                End Using
            End If
            Return String.Format(m_Messages(id), args)
        End Function
    End Class

End Namespace
