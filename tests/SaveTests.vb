Imports jp.pelrora.LabelPrintClient.CustomerMaster

''' <summary>Jobs 2, 3, 5 and 11: saving with the field rules, the address check and the groups.</summary>
Public Class SaveTests
    Inherits ScreenTest

    ''' <summary>
    ''' Gives the minimum a save accepts: one type ticked, a name and an address. Zip 1000005
    ''' matches the prefecture of the address, which is what later gives the address code
    ''' 13101005001.
    ''' </summary>
    Private Shared Sub FillNewCustomer(ByVal form As CustomerEditForm)
        form.chkKokyaku_goirai_sbt.Checked = True
        form.chkKokyaku_otodoke_sbt.Checked = True
        form.txtKokyaku1_nm.Text = "新規 花子"
        form.txtKokyaku_zip.Text = "1000005"
        form.txtKokyaku_adr1.Text = "東京都千代田区"
        form.txtKokyaku_adr2.Text = "丸の内"
        form.txtKokyaku_adr3.Text = "一丁目9番9号"
    End Sub

    Private Shared Sub Tick(ByVal form As CustomerEditForm, ByVal row As Integer, ByVal ticked As Boolean)
        ' Writes the 選択 column of the grid's table directly. The index is 0-based over data rows,
        ' while frgGrid(r, 1) in the assertions counts grid rows, with row 0 as the header.
        DirectCast(form.frgGrid.DataSource, DataTable).Rows(row)("選択") = If(ticked, 1, 0)
    End Sub

    <Fact>
    Public Sub InsertWritesTheRowWithTheNextNumberItsGroupsAndItsAddressCode()
        Dim form As CustomerEditForm = Open(1)
        FillNewCustomer(form)
        ' Data row 1 is G02, the only group expected in T070GrpDlivryPlcMst.
        Tick(form, 1, True)
        ' The two answers go to the confirmation box and then to the completion box.
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK, DialogResult.OK)
        Assert.Equal({"顧客を登録します。よろしいですか？", "顧客の保存が完了しました。"}, Seen)
        Assert.Equal(DialogResult.OK, form.DialogResult)
        ' In insert mode a successful save closes the form with OK. In update mode it stays open.
        Assert.True(form.IsDisposed)
        ' Numbering key '002' supplies the new kokyaku_long_seq, here 1001.
        Assert.Equal("1001", Scalar("select no from T070Numbering where numbering_key = '002'"))
        Dim row As DataRow = Query("select * from T070CliMst where kokyaku_long_seq = '1001'").Rows(0)
        ' keisho_kbn "0" is the first honorific, login_group_id is a single space, and only the
        ' two ticked types are "1".
        Assert.Equal({"新規 花子", "1000005", "13101005001", "0", " ", "U001", "1", "1", "0"},
                     {row("kokyaku1_nm"), row("kokyaku_zip"), row("kokyaku_jis"), row("keisho_kbn"), row("login_group_id"),
                      row("login_user_id"), row("kokyaku_goirai_sbt"), row("kokyaku_otodoke_sbt"), row("kokyaku_syuka_sbt")})
        Assert.Equal("G02", Scalar("select group_concat(todoke_group_cd) from T070GrpDlivryPlcMst where kokyaku_long_cd = '1001'"))
    End Sub

    <Fact>
    Public Sub UpdateChangesTheShownCustomerAndReplacesItsGroups()
        Dim form As CustomerEditForm = Open(2)
        form.txtKokyaku1_nm.Text = "丸の内物産（新）"
        Tick(form, 0, False)
        Tick(form, 2, True)
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK, DialogResult.OK)
        Assert.Equal({"顧客を更新します。よろしいですか？", "顧客の保存が完了しました。"}, Seen)
        Assert.False(form.IsDisposed)
        Assert.Equal("丸の内物産（新）", Scalar("select kokyaku1_nm from T070CliMst where kokyaku_long_seq = '1'"))
        ' Seed rows G01 and G02 become G02 and G03. The inner order by makes group_concat
        ' deterministic.
        Assert.Equal("G02,G03", Scalar("select group_concat(todoke_group_cd) from (select todoke_group_cd from T070GrpDlivryPlcMst where kokyaku_long_cd = '1' order by 1)"))
    End Sub

    <Fact>
    Public Sub AFailingStatementRollsTheWholeUpdateBackAndSaysSo()
        Dim form As CustomerEditForm = Open(2)
        form.txtKokyaku1_nm.Text = "保存されない名前"
        ' The trigger aborts the group insert that follows the customer update. The restored name
        ' and the two old group rows show that the update and the group delete were rolled back
        ' with it.
        Exec("create trigger fail before insert on T070GrpDlivryPlcMst begin select raise(abort, 'fail'); end")
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK, DialogResult.OK)
        Assert.Equal("顧客の保存に失敗しました。変更は取り消されました。", Seen(1))
        Assert.Equal("丸の内物産株式会社", Scalar("select kokyaku1_nm from T070CliMst where kokyaku_long_seq = '1'"))
        Assert.Equal("2", Scalar("select count(1) from T070GrpDlivryPlcMst where kokyaku_long_cd = '1'"))
    End Sub

    <Fact>
    Public Sub WithoutConfirmationAZipOfAnotherPrefectureStopsTheSaveUnlessTheCheckIsOff()
        ' With AllowConfirmMsg "0" no confirmation box appears, so the single answer goes straight
        ' to the error.
        Setting("AllowConfirmMsg", "0")
        Dim form As CustomerEditForm = Open(1)
        FillNewCustomer(form)
        form.txtKokyaku_zip.Text = "5300001"
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK)
        Assert.Equal({"郵便番号の都道府県と住所の都道府県が一致しません。"}, Seen)
        Assert.Equal("0", Scalar("select count(1) from T070CliMst where kokyaku1_nm = '新規 花子'"))

        ' With AddressExcludeFlg "1" the same mismatch saves. Seen is not cleared between the
        ' halves, so Seen(1) is this run's completion message.
        Setting("AddressExcludeFlg", "1")
        form = Open(1)
        FillNewCustomer(form)
        form.txtKokyaku_zip.Text = "5300001"
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK)
        Assert.Equal("顧客の保存が完了しました。", Seen(1))
        Assert.Equal("1", Scalar("select count(1) from T070CliMst where kokyaku1_nm = '新規 花子'"))
    End Sub

    <Fact>
    Public Sub EachFieldRuleStopsTheSaveWithItsMessage()
        Dim form As CustomerEditForm = Open(1)
        Dim submit As Action = Sub() form.btnSubmit.PerformClick()
        ' Each submit stops at the first failing rule. kokyaku2_nm alone satisfies the name rule
        ' and adr3 alone satisfies the address rule, as the next messages show.
        Answer(submit, DialogResult.OK)
        form.chkKokyaku_goirai_sbt.Checked = True
        Answer(submit, DialogResult.OK)
        form.txtKokyaku2_nm.Text = "部署のみ"
        Answer(submit, DialogResult.OK)
        form.txtKokyaku_adr3.Text = "一丁目"
        form.cmbHaitatsumail_kbn.SelectedValue = "1"
        Answer(submit, DialogResult.OK)
        Assert.Equal({"ご依頼主種別、お届け先種別、集荷先種別のいずれかを選択してください。", "顧客名を入力してください。",
                      "住所を入力してください。", "お届け予定メール利用区分に「必要」が設定されているときは、メールアドレスを入力してください。"}, Seen)
        Assert.Equal("0", Scalar("select count(1) from T070CliMst where kokyaku2_nm = '部署のみ'"))
    End Sub

    <Fact>
    Public Sub TheKeyCodeIsTakenOnlyByAnotherActiveCustomerOfATickedType()
        Dim form As CustomerEditForm = Open(1)
        FillNewCustomer(form)
        form.chkKokyaku_otodoke_sbt.Checked = False
        ' With only the sender type ticked, K001 clashes.
        form.txtKokyaku_key_cd.Text = "K001"
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK)
        Assert.Equal({"入力された顧客コードは既に使用されています。"}, Seen)
        ' K003 is held by a 依頼主 too, K009 only by a deleted customer.
        form.chkKokyaku_goirai_sbt.Checked = False
        form.chkKokyaku_otodoke_sbt.Checked = True
        form.txtKokyaku_key_cd.Text = "K003"
        ' Seen(1) is the confirmation, so no duplicate error came first. The save closes this
        ' form, so a new one is opened.
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK, DialogResult.OK)
        Assert.Equal("顧客を登録します。よろしいですか？", Seen(1))
        ' The shown customer's own key is not a duplicate.
        form = Open(2)
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.Cancel)
        ' Seen(0) to Seen(2) came from the insert attempts, so Seen(3) is the update confirmation.
        Assert.Equal("顧客を更新します。よろしいですか？", Seen(3))
    End Sub

    <Fact>
    Public Sub UntickingTheDeliveryTypeClearsTheGroupsAndSavesNone()
        Dim form As CustomerEditForm = Open(2)
        ' Unticking zeroes every 選択 cell and locks the grid, so the save deletes all of the
        ' customer's groups.
        form.chkKokyaku_otodoke_sbt.Checked = False
        Assert.False(form.frgGrid.AllowEditing)
        Assert.Equal({0L, 0L, 0L}, {form.frgGrid(1, 1), form.frgGrid(2, 1), form.frgGrid(3, 1)})
        Answer(Sub() form.btnSubmit.PerformClick(), DialogResult.OK, DialogResult.OK)
        Assert.Equal("0", Scalar("select count(1) from T070GrpDlivryPlcMst where kokyaku_long_cd = '1'"))
        form.chkKokyaku_otodoke_sbt.Checked = True
        Assert.True(form.frgGrid.AllowEditing)
    End Sub
End Class
