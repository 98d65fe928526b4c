Imports jp.pelrora.LabelPrintClient.CustomerMaster

''' <summary>Jobs 1, 4 and 16: the screen opens in each mode (or says why it can't), pages and closes.</summary>
Public Class StartAndPagingTests
    Inherits ScreenTest

    <Fact>
    Public Sub UpdateModeShowsTheFirstCustomerOfTheWorkTable()
        Dim form As CustomerEditForm = Open(2)
        ' The header labels show the member, group and user names. The partner combo's value is a
        ' comma-joined composite key.
        Assert.Equal("M0001", form.lblCom_member_id.Text)
        Assert.Equal("営業部", form.lblLogin_group_id.Text)
        Assert.Equal("山田 太郎", form.lblLogin_user_id.Text)
        Assert.Equal("丸の内物産株式会社", form.txtKokyaku1_nm.Text)
        Assert.Equal("御中", form.cmbKeisho_kbn.Text)
        Assert.Equal("P01", form.cmbPrint_no.SelectedValue)
        Assert.Equal("M0002,01,U010", form.cmbSaki_com_member_id.SelectedValue)
        ' Four rows are the header plus three groups, and column 1 holds the 選択 flags as Long.
        Assert.Equal(4, form.frgGrid.Rows.Count)
        Assert.Equal({1L, 1L, 0L}, {form.frgGrid(1, 1), form.frgGrid(2, 1), form.frgGrid(3, 1)})
        Assert.True(form.frgGrid.AllowEditing)
        Assert.Equal("（更新）", form.lblMode.Text)
        Assert.False(form.btnPrevious.Enabled)
        Assert.True(form.btnNext.Enabled)
    End Sub

    <Fact>
    Public Sub InsertModeOpensEmptyWithTheFirstHonorific()
        Dim form As CustomerEditForm = Open(1)
        Assert.Equal("", form.txtKokyaku1_nm.Text)
        ' The first honorific is the default, and the postal-type list has six entries.
        Assert.Equal("様", form.cmbKeisho_kbn.Text)
        Assert.Equal(6, form.cmbYubin_sbt.Items.Count)
        Assert.Equal("（登録）", form.lblMode.Text)
        Assert.False(form.frgGrid.AllowEditing)
        ' The grid is editable only while the delivery type is ticked.
        form.chkKokyaku_otodoke_sbt.Checked = True
        Assert.True(form.frgGrid.AllowEditing)
        Assert.False(form.btnNext.Visible)
    End Sub

    <Fact>
    Public Sub AnAddressEngineThatCannotStartIsShownAndClosesTheScreen()
        ' Dropping the postal-code table makes the address engine fail. Open runs inside Answer
        ' because the error box is modal during the open.
        Exec("drop table T021PostalCodeList")
        Dim form As CustomerEditForm = Nothing
        Answer(Sub() form = Open(1), DialogResult.OK)
        Assert.Equal({"住所検索エンジン起動エラー"}, Seen)
        Assert.True(form.IsDisposed)
        ' After the failure the form is gone and T070WrkToggleState is empty.
        Assert.Equal("0", Scalar("select count(1) from T070WrkToggleState"))
    End Sub

    <Fact>
    Public Sub NextAndPreviousPageThroughTheWorkTable()
        Dim form As CustomerEditForm = Open(2)
        form.btnNext.Focus()
        ' Paging runs inside Answer so that an unexpected box would be recorded and cancelled
        ' instead of blocking the test.
        Answer(Sub()
                   form.btnNext.PerformClick()
                   Assert.Equal("梅田 次郎", form.txtKokyaku1_nm.Text)
                   Assert.Equal("P04", form.cmbPrint_no.SelectedValue)
                   Assert.Equal({0L, 0L, 1L}, {form.frgGrid(1, 1), form.frgGrid(2, 1), form.frgGrid(3, 1)})
                   Assert.True(form.btnPrevious.Enabled)
                   form.btnNext.PerformClick()
                   Assert.Equal("札幌 三郎", form.txtKokyaku1_nm.Text)
                   Assert.False(form.btnNext.Enabled)
                   ' The third customer's grid is not editable.
                   Assert.False(form.frgGrid.AllowEditing)
                   form.btnPrevious.PerformClick()
               End Sub)
        ' Loaded values never refilter the print numbers: no warning, and the stored one stays.
        Assert.Empty(Seen)
        Assert.Equal("梅田 次郎", form.txtKokyaku1_nm.Text)
        Assert.Equal("P04", form.cmbPrint_no.SelectedValue)
        Assert.True(form.btnNext.Enabled)
        ' Saving the customer reached by paging keeps P04 in the database.
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK, DialogResult.OK)
        Assert.Equal("P04", Scalar("select print_no from T070CliMst where kokyaku_long_seq = '2'"))
    End Sub

    <Fact>
    Public Sub CancelClosesWithoutSaving()
        Dim form As CustomerEditForm = Open(2)
        form.txtKokyaku1_nm.Text = "変更"
        ' Cancel is not wrapped in Answer, so it closes at once without any box and leaves the
        ' stored name unchanged.
        form.btnCancel.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal("丸の内物産株式会社", Scalar("select kokyaku1_nm from T070CliMst where kokyaku_long_seq = '1'"))
    End Sub
End Class
