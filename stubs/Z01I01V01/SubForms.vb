' Stand-ins for two sub-dialogs of the product's common framework (Z01I01V01): the address
' search over the postal list and the article master list.
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity

Namespace jp.pelrora.LabelPrintClient.Z01I01V01

    ''' <summary>A dialog that lists rows; OK takes the chosen one.</summary>
    Public Class ListDialog
        Inherits Form

        Public ReadOnly lstItems As New ListBox With {.Dock = DockStyle.Fill}
        Public ReadOnly btnOk As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Right}
        Public ReadOnly btnCancel As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Right}

        Friend Sub New(ByVal title As String, ByVal items As IEnumerable(Of Object))
            Text = title
            Size = New Size(520, 360)
            StartPosition = FormStartPosition.CenterParent
            Dim buttons As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
            buttons.Controls.AddRange(New Control() {btnOk, btnCancel})
            Controls.AddRange(New Control() {lstItems, buttons})
            lstItems.Items.AddRange(items.ToArray())
            If lstItems.Items.Count > 0 Then lstItems.SelectedIndex = 0
            AcceptButton = btnOk
            CancelButton = btnCancel
        End Sub
    End Class

    Public Class SubJyusyoForm
        Inherits ListDialog

        Public Enum SEARCH_TYPE
            KANA
        End Enum

        ''' <summary>Lists the postal rows that fit the typed address.</summary>
        Public Sub New(ByVal searchType As SEARCH_TYPE, ByVal tel As String, ByVal adr1 As String, ByVal adr2 As String, ByVal adr3 As String)
            MyBase.New("住所選択", T021PostalCodeList.SelectByAddress(adr1.Trim() & adr2.Trim() & adr3.Trim()))
        End Sub

        ''' <summary>The chosen postal row once the dialog closed with OK.</summary>
        Public ReadOnly Property JISData As T021PostalCodeList.PostalRow
            Get
                Return If(DirectCast(lstItems.SelectedItem, T021PostalCodeList.PostalRow), New T021PostalCodeList.PostalRow)
            End Get
        End Property
    End Class

    Public Class SubAtcMstForm
        Inherits ListDialog

        Public Sub New()
            MyBase.New("記事選択", T070AtcMst.SelectRows())
        End Sub

        ''' <summary>Shows the article master; with OK, argRow is the chosen article.</summary>
        Public Function showSubDialog(ByRef argRow As T070AtcMst.ProductRow) As DialogResult
            If ShowDialog() = DialogResult.OK AndAlso lstItems.SelectedItem IsNot Nothing Then
                argRow = DirectCast(lstItems.SelectedItem, T070AtcMst.ProductRow)
                Return DialogResult.OK
            End If
            Return DialogResult.Cancel
        End Function
    End Class

End Namespace
