' Stand-in for the database access library Byd.Connection (the product's server can't be had):
' one shared connection to the SQLite file named by the DatabaseFile setting.
Imports System.Configuration
Imports Microsoft.Data.Sqlite

Namespace Byd.Connection

    Public Class DataAccess
        Private Shared m_Instance As DataAccess
        Private m_Connection As SqliteConnection
        Private m_Transaction As SqliteTransaction

        Public Shared Function GetInstance() As DataAccess
            If m_Instance Is Nothing Then
                SQLitePCL.Batteries.Init()
                m_Instance = New DataAccess()
                m_Instance.m_Connection = New SqliteConnection("Data Source=" & ConfigurationManager.AppSettings("DatabaseFile") & ";Mode=ReadWrite")
                m_Instance.m_Connection.Open()
            End If
            Return m_Instance
        End Function

        Public Function CreatePreparedQuery(ByVal sql As String) As PreparedQuery
            Dim cmd As SqliteCommand = m_Connection.CreateCommand()
            cmd.CommandText = sql
            cmd.Transaction = m_Transaction
            Return New PreparedQuery(cmd)
        End Function

        Public Sub BeginTransaction()
            m_Transaction = m_Connection.BeginTransaction()
        End Sub

        Public Sub Commit()
            m_Transaction.Commit()
            m_Transaction = Nothing
        End Sub

        Public Sub Rollback()
            If m_Transaction IsNot Nothing Then m_Transaction.Rollback()
            m_Transaction = Nothing
        End Sub
    End Class

    Public Class PreparedQuery
        Implements IDisposable

        Private m_Command As SqliteCommand

        Friend Sub New(ByVal command As SqliteCommand)
            m_Command = command
        End Sub

        ''' <summary>Adds a value for a @name placeholder of the SQL.</summary>
        Public Sub AddParameter(ByVal name As String, ByVal value As Object)
            m_Command.Parameters.AddWithValue(name, If(value, DBNull.Value))
        End Sub

        Public Sub Fill(ByVal table As DataTable)
            Using reader As SqliteDataReader = m_Command.ExecuteReader()
                For i As Integer = 0 To reader.FieldCount - 1
                    table.Columns.Add(reader.GetName(i), If(reader.GetDataTypeName(i) = "INTEGER", GetType(Long), GetType(String)))
                Next
                Dim values(reader.FieldCount - 1) As Object
                While reader.Read()
                    reader.GetValues(values)
                    table.Rows.Add(values)
                End While
            End Using
        End Sub

        Public Function ExecuteScalar() As Object
            Return m_Command.ExecuteScalar()
        End Function

        Public Function ExecuteNoQuery() As Integer
            Return m_Command.ExecuteNonQuery()
        End Function

        Public Sub Close()
            m_Command.Dispose()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class DBHelper
        Public Shared Function GetString(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return String.Empty
            Return value.ToString()
        End Function
    End Class

End Namespace
