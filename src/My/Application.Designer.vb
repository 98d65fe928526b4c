Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.jp.pelrora.LabelPrintClient.CustomerMaster.CustomerEditForm
        End Sub

    End Class

End Namespace
