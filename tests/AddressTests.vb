Imports jp.pelrora.LabelPrintClient.CustomerMaster
Imports jp.pelrora.LabelPrintClient.Z01I01V01

''' <summary>Jobs 6 to 10: zip and address, the address dialog, the phone lookup and the articles.</summary>
Public Class AddressTests
    Inherits ScreenTest

    ''' <summary>
    ''' Returns the five fields the tests compare, in this order: the zip, the three address lines
    ''' and the first name line. Each expected array below follows that order.
    ''' </summary>
    Private Shared Function Address(ByVal form As CustomerEditForm) As String()
        Return {form.txtKokyaku_zip.Text, form.txtKokyaku_adr1.Text, form.txtKokyaku_adr2.Text, form.txtKokyaku_adr3.Text, form.txtKokyaku1_nm.Text}
    End Function

    ''' <summary>
    ''' Builds the answer for a list dialog. When listed is given, it first records how many rows
    ''' the dialog shows. It then selects the row at index (counted from zero) and clicks OK, whose
    ''' DialogResult closes the modal dialog with OK.
    ''' </summary>
    Private Shared Function Choose(ByVal index As Integer, Optional ByVal listed As List(Of Integer) = Nothing) As Action(Of Form)
        Return Sub(window)
                   Dim dialog As ListDialog = DirectCast(window, ListDialog)
                   If listed IsNot Nothing Then listed.Add(dialog.lstItems.Items.Count)
                   dialog.lstItems.SelectedIndex = index
                   dialog.btnOk.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub LeavingTheZipFillsTheEmptyAddressAndPutsTheCaretAtItsEnd()
        Dim form As CustomerEditForm = Open(1)
        form.txtKokyaku_zip.Text = "1000005"
        Leave(form.txtKokyaku_zip, form.txtKokyaku_tel)
        ' Zip 1000005 is shown with its hyphen, and the empty address lines are filled from the
        ' postal row. The name line stays empty because this row has no large-lot client.
        Assert.Equal({"100-0005", "東京都千代田区", "丸の内", "一丁目", ""}, Address(form))
        Assert.Same(form.txtKokyaku_adr3, form.ActiveControl)
        ' Start 3 with length 0 puts the caret after the last character of the three-character
        ' third line, with nothing selected.
        Assert.Equal({3, 0}, {form.txtKokyaku_adr3.SelectionStart, form.txtKokyaku_adr3.SelectionLength})
    End Sub

    <Fact>
    Public Sub LeavingTheZipKeepsTypedTextFillsALargeLotClientAndRejectsShortZips()
        Dim form As CustomerEditForm = Open(1)
        form.txtKokyaku_zip.Text = "1008799"
        Leave(form.txtKokyaku_zip, form.txtKokyaku_tel)
        ' A large-lot client's zip also fills the first name line.
        Assert.Equal({"100-8799", "東京都千代田区", "大手町", "一丁目", "株式会社大手町サンプル商事"}, Address(form))
        form.txtKokyaku_zip.Text = "5300001"
        Leave(form.txtKokyaku_zip, form.txtKokyaku_tel)
        ' The address is already filled, so the second zip changes only the zip field. The earlier
        ' address and name stay.
        Assert.Equal({"530-0001", "東京都千代田区", "大手町", "一丁目", "株式会社大手町サンプル商事"}, Address(form))
        form.txtKokyaku_zip.Text = "99"
        Answer(Sub() Leave(form.txtKokyaku_zip, form.txtKokyaku_tel), DialogResult.OK)
        ' A two-digit zip is refused with a message, which the test closes with OK.
        Assert.Equal({"郵便番号は3桁以上で入力してください。"}, Seen)
    End Sub

    <Fact>
    Public Sub TheZipButtonOverwritesTheAddressOrAsksForAZip()
        Dim form As CustomerEditForm = Open(1)
        Answer(Sub() form.btnZipToAdr.PerformClick(), DialogResult.OK)
        ' With an empty zip, the button only asks for one.
        Assert.Equal({"郵便番号を入力してください。"}, Seen)
        form.txtKokyaku_adr1.Text = "古い住所"
        form.txtKokyaku_zip.Text = "0600001"
        form.btnZipToAdr.PerformClick()
        ' Unlike leaving the zip field, the button replaces the text already typed in the first
        ' line.
        Assert.Equal({"060-0001", "北海道札幌市中央区", "北一条西", "", ""}, Address(form))
        form.txtKokyaku_zip.Text = "9999999"
        form.btnZipToAdr.PerformClick()
        ' An unknown zip changes only the zip field's text. The address found for 0600001 stays.
        Assert.Equal({"999-9999", "北海道札幌市中央区", "北一条西", "", ""}, Address(form))
    End Sub

    <Fact>
    Public Sub TheAddressButtonFindsTheZipOrRewritesTheAddressFromThePostalList()
        Dim form As CustomerEditForm = Open(1)
        form.txtKokyaku_adr1.Text = "大阪府大阪市北区"
        form.txtKokyaku_adr2.Text = "梅田一丁目2番3号"
        form.btnAdrToZip.PerformClick()
        ' The typed address begins with a postal row's whole address, so the zip is found and the
        ' typed lines are kept.
        Assert.Equal({"530-0001", "大阪府大阪市北区", "梅田一丁目2番3号", "", ""}, Address(form))
        form.txtKokyaku_adr1.Text = "千代田区丸の内"
        form.txtKokyaku_adr2.Text = "一丁目"
        form.btnAdrToZip.PerformClick()
        ' The typed text still matches without the prefecture. The address is then rewritten as
        ' the postal list splits it.
        Assert.Equal({"100-0005", "東京都千代田区", "丸の内", "一丁目", ""}, Address(form))
    End Sub

    <Fact>
    Public Sub TheAddressDialogListsTheFittingRowsAndFillsTheChosenOne()
        Dim form As CustomerEditForm = Open(1)
        form.txtKokyaku_adr1.Text = "東京都千代田区大手町"
        Dim listed As New List(Of Integer)
        ' The typed first line begins the addresses of two rows. Row 1, in zip order, is the one
        ' with a large-lot client.
        Answer(Sub() form.btnTodoke_kokyaku_adr.PerformClick(), Choose(1, listed))
        Assert.Equal({2}, listed)
        Assert.Equal({"100-8799", "東京都千代田区", "大手町", "一丁目", "株式会社大手町サンプル商事"}, Address(form))
        Answer(Sub() form.btnTodoke_kokyaku_adr.PerformClick(), DialogResult.Cancel)
        ' Cancel leaves the fields as the first choice set them.
        Assert.Equal("100-8799", form.txtKokyaku_zip.Text)
    End Sub

    <Fact>
    Public Sub LeavingAKnownPhoneFillsTheCustomerAndAnUnknownOneChangesNothing()
        Dim form As CustomerEditForm = Open(1)
        form.txtKokyaku_tel.Text = "03-9999-9999"
        Leave(form.txtKokyaku_tel, form.txtKokyaku_fax)
        ' The digits of an unknown number match no row, so the address and name stay empty.
        Assert.Equal({"___-____", "", "", "", ""}, Address(form))
        form.txtKokyaku_tel.Text = "06-6345-0001"
        Leave(form.txtKokyaku_tel, form.txtKokyaku_fax)
        ' A known number fills the zip, both address lines and the name, and also the kana name
        ' checked next.
        Assert.Equal({"530-0001", "大阪府大阪市北区梅田", "一丁目2番3号", "", "梅田テスト商店"}, Address(form))
        Assert.Equal("ｳﾒﾀﾞﾃｽﾄｼｮｳﾃﾝ", form.txtKokyakukana1_kn.Text)
    End Sub

    <Fact>
    Public Sub TheArticleButtonsTakeTheChosenArticleAndCancelChangesNothing()
        Dim form As CustomerEditForm = Open(1)
        Dim listed As New List(Of Integer)
        Answer(Sub() form.btnKiji1_nm.PerformClick(), Choose(1, listed))
        Answer(Sub() form.btnKiji2_nm.PerformClick(), Choose(2))
        Answer(Sub() form.btnKiji1_nm.PerformClick(), DialogResult.Cancel)
        ' Only the first dialog records its count, so the single entry is the three articles it
        ' listed.
        Assert.Equal({3}, listed)
        ' Row 1 went to the first article and row 2 to the second. The cancelled third dialog left
        ' the first article as it was.
        Assert.Equal({"天地無用", "水濡れ厳禁"}, {form.txtKiji1_nm.Text, form.txtKiji2_nm.Text})
    End Sub
End Class
