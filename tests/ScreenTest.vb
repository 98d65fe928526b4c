Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.CustomerMaster

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts on a database made anew from db/schema.sql and db/seed.sql, with the settings
''' of App.config, and drives the real screen.
''' </summary>
Public MustInherit Class ScreenTest
    Implements IDisposable

    Private ReadOnly m_Changed As New Dictionary(Of String, String)
    ''' <summary>The texts of the message boxes and dialogs answered, in order.</summary>
    Protected ReadOnly Seen As New List(Of String)

    Protected Sub New()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        If Not File.Exists("test.db") Then File.WriteAllBytes("test.db", New Byte() {})
        DataAccess.GetInstance().Rollback()
        Dim tables As DataTable = Query("select name from sqlite_master where type = 'table'")
        Exec(String.Concat(tables.Rows.Cast(Of DataRow).Select(Function(r) "drop table " & r(0).ToString() & ";")) &
             File.ReadAllText("schema.sql") & File.ReadAllText("seed.sql"))
    End Sub

    Protected Shared Sub Exec(ByVal sql As String)
        DataAccess.GetInstance().CreatePreparedQuery(sql).ExecuteNoQuery()
    End Sub

    Protected Shared Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable
        DataAccess.GetInstance().CreatePreparedQuery(sql).Fill(table)
        Return table
    End Function

    Protected Shared Function Scalar(ByVal sql As String) As String
        Return DBHelper.GetString(DataAccess.GetInstance().CreatePreparedQuery(sql).ExecuteScalar())
    End Function

    ''' <summary>Changes a setting of the config file for this test.</summary>
    Protected Sub Setting(ByVal key As String, ByVal value As String)
        Dim config As Configuration = ConfigurationManager.OpenMappedExeConfiguration(
            New ExeConfigurationFileMap With {.ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile}, ConfigurationUserLevel.None)
        If Not m_Changed.ContainsKey(key) Then m_Changed(key) = config.AppSettings.Settings(key).Value
        config.AppSettings.Settings(key).Value = value
        config.Save()
    End Sub

    ''' <summary>Opens the screen as a parent would, after setup has set its properties.</summary>
    Protected Function Open(ByVal mode As Integer, Optional ByVal setup As Action(Of CustomerEditForm) = Nothing) As CustomerEditForm
        Dim form As New CustomerEditForm(mode)
        If setup IsNot Nothing Then setup(form)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Runs action and answers each modal window it opens with the next answer: a
    ''' DialogResult or an Action(Of Form). A window with no answer left is cancelled.</summary>
    Protected Sub Answer(ByVal action As Action, ByVal ParamArray answers() As Object)
        Dim pending As New Queue(Of Object)(answers)
        Dim handled As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not window.Modal OrElse Not handled.Add(window) Then Continue For
                    Dim message As FieldInfo = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    Seen.Add(If(message Is Nothing, window.Text, CStr(message.GetValue(window))))
                    Dim reply As Object = If(pending.Count > 0, pending.Dequeue(), DialogResult.Cancel)
                    If TypeOf reply Is DialogResult Then window.DialogResult = CType(reply, DialogResult) Else CType(reply, Action(Of Form))(window)
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Assert.Empty(pending)
    End Sub

    ''' <summary>Moves the focus from one input to another, as the user's Tab does.</summary>
    Protected Shared Sub Leave(ByVal from As Control, ByVal [to] As Control)
        from.Focus()
        Application.DoEvents()
        [to].Focus()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each window As Form In Application.OpenForms.Cast(Of Form)().ToList()
            window.Close()
        Next
        For Each key As String In m_Changed.Keys.ToList()
            Setting(key, m_Changed(key))
        Next
    End Sub
End Class
