' Stand-in for the base screen of the product's common framework (Z01I01V01): the load order
' (an error there is shown and closes the screen), the field check on leaving an input, the
' group check and clearing of the inputs.
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls

Namespace jp.pelrora.LabelPrintClient.Z01I01V01.Forms

    Public Class BaseSubForm
        Inherits Form

        Protected m_Controls As New List(Of IControlEx)
        Protected m_IsCheckGroup As Boolean
        Private m_Loaded As Boolean

        Protected Overridable Sub Initialize()
        End Sub

        Protected Overridable Sub InitializeForm()
        End Sub

        Public Overridable Sub SetToggleStatus()
        End Sub

        Public Overridable Sub SaveToggleStatus()
        End Sub

        Protected Overridable Function CheckItem(ByVal argControl As IControlEx) As Boolean
            Return True
        End Function

        ''' <summary>An error while loading shows its message and closes the screen.</summary>
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            Try
                Initialize()
                For Each item As IControlEx In m_Controls
                    AddHandler DirectCast(item, Control).Leave, AddressOf Item_Leave
                Next
                InitializeForm()
                SetToggleStatus()
                m_Loaded = True
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Close()
                Return
            End Try
            MyBase.OnLoad(e)
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            If m_Loaded Then SaveToggleStatus()
            MyBase.OnFormClosing(e)
        End Sub

        Private Sub Item_Leave(ByVal sender As Object, ByVal e As EventArgs)
            CheckItem(DirectCast(sender, IControlEx))
        End Sub

        ''' <summary>Runs CheckItem over every input and stops at the first that fails.</summary>
        Protected Function CheckGroup() As Boolean
            m_IsCheckGroup = True
            Try
                For Each item As IControlEx In m_Controls
                    If Not CheckItem(item) Then Return False
                Next
                Return True
            Finally
                m_IsCheckGroup = False
            End Try
        End Function

        Protected Sub ClearControlsValue()
            For Each item As Control In m_Controls
                If TypeOf item Is CheckBox Then
                    DirectCast(item, CheckBox).Checked = False
                ElseIf TypeOf item Is ComboBox Then
                    Dim combo As ComboBox = DirectCast(item, ComboBox)
                    combo.SelectedIndex = If(combo.Items.Count > 0, 0, -1)
                ElseIf TypeOf item Is TextBoxBase Then
                    item.Text = String.Empty
                End If
            Next
        End Sub
    End Class

End Namespace
