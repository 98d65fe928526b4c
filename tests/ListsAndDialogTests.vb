Imports jp.pelrora.LabelPrintClient.CustomerMaster

''' <summary>Jobs 12 to 15: lists that follow the choices, remembered boxes, the dialog for a parent.</summary>
Public Class ListsAndDialogTests
    Inherits ScreenTest

    ''' <summary>
    ''' Reads the "TEXT" column of each bound DataRowView in list order, blank first entry included,
    ''' so the combo must be bound to rows that have that column.
    ''' </summary>
    Private Shared Function Texts(ByVal combo As ComboBox) As String()
        Return combo.Items.Cast(Of DataRowView)().Select(Function(item) item("TEXT").ToString()).ToArray()
    End Function

    <Fact>
    Public Sub EachPostTypeReloadsItsTimeBands()
        Dim form As CustomerEditForm = Open(1)
        Dim bands As New Dictionary(Of String, String())
        ' The postal type is set without focusing the combo, and the time-band list still reloads
        ' on each change.
        For Each code As String In {"0", "1", "7", "4"}
            form.cmbYubin_sbt.SelectedValue = code
            bands(code) = Texts(form.cmbHaitatsujikan_kbn)
        Next
        ' Code "4" must give the same six bands as code "0", code "1" only the blank entry, and
        ' code "7" a morning/afternoon pair.
        Assert.Equal({"", "指定なし", "午前中", "12時～14時", "14時～16時", "19時～21時"}, bands("0"))
        Assert.Equal({""}, bands("1"))
        Assert.Equal({"", "午前", "午後"}, bands("7"))
        Assert.Equal(bands("0"), bands("4"))
    End Sub

    <Fact>
    Public Sub FrozenIsOfferedOnlyWhenTheMemberMayUseIt()
        ' A fresh form is opened after the config change, so each list is built from the setting
        ' in force at that open. Dispose puts the old value back.
        Assert.Equal({"", "なし", "冷蔵"}, Texts(Open(1).cmbHorei_sbt))
        Setting("FrzUtlPbyFlg", "1")
        Assert.Equal({"", "なし", "冷蔵", "冷凍"}, Texts(Open(1).cmbHorei_sbt))
    End Sub

    <Fact>
    Public Sub PrintNumbersFollowTheChoicesAndAChosenOneThatDropsOutIsClearedWithAWarning()
        Dim form As CustomerEditForm = Open(1)
        ' Reads the "VALUE" column, not "TEXT", so the assertions compare print codes.
        Dim numbers As Func(Of String()) = Function() form.cmbPrint_no.Items.Cast(Of DataRowView)().Select(Function(item) item("VALUE").ToString()).ToArray()
        Dim all As String() = {"", "P01", "P02", "P03", "P04", "P05", "P06", "P07", "P08"}
        Assert.Equal(all, numbers())
        ' Only the user's changes (the combo focused) refilter the list.
        Dim choose As Action(Of ComboBox, String) = Sub(combo, value)
                                                        combo.Focus()
                                                        combo.SelectedValue = value
                                                    End Sub
        ' Set without focus, the sender type leaves all eight numbers in place.
        form.cmbMotochaku_sbt.SelectedValue = "1"
        Assert.Equal(all, numbers())
        ' Once the postal type is chosen with focus, the list narrows to the codes allowed for
        ' "0".
        choose(form.cmbYubin_sbt, "0")
        Assert.Equal({"", "P02", "P04", "P07", "P08"}, numbers())
        form.cmbPrint_no.SelectedValue = "P02"
        ' P02 drops out when the sender type becomes "2". The warning box is answered OK and
        ' recorded in Seen, then the selection is cleared and P03 takes P02's place.
        Answer(Sub() choose(form.cmbMotochaku_sbt, "2"), DialogResult.OK)
        Assert.Equal({"選択中の送り状種別がクリアされます"}, Seen)
        Assert.Null(form.cmbPrint_no.SelectedValue)
        Assert.Equal({"", "P03", "P04", "P07", "P08"}, numbers())
    End Sub

    <Fact>
    Public Sub CollapsedBoxesStayCollapsedAtTheNextOpen()
        Dim form As CustomerEditForm = Open(1)
        ' Box 2 starts expanded. Clicking its button and closing the form must be remembered for a
        ' later form.
        Assert.False(form.CollapseGroupBox2.collapseBox.IsPlus)
        form.CollapseGroupBox2.collapseBox.PerformClick()
        form.Close()
        ' The next open, even in another mode, shows only box 2 collapsed, and its height shrinks
        ' below 30.
        form = Open(2)
        Assert.Equal({False, True, False}, {form.CollapseGroupBox1.collapseBox.IsPlus, form.CollapseGroupBox2.collapseBox.IsPlus, form.CollapseGroupBox3.collapseBox.IsPlus})
        Assert.True(form.CollapseGroupBox2.Height < 30)
    End Sub

    <Fact>
    Public Sub AParentSeesItsPresetValuesAndGetsTheScreensValuesBack()
        ' Properties are set before showing, as a parent would set them. Keisho_kbn "2" must show
        ' as 殿, and Kokyaku_sbt_Enabled False must disable the delivery-type check box.
        Dim form As New CustomerEditForm(1) With {.Kokyaku_key_cd = "K100", .Kokyaku1_nm = "親画面 一郎", .Keisho_kbn = "2",
                                                  .Kokyaku_otodoke_sbt = True, .Kokyaku_zip = "1000001", .Kokyaku_sbt_Enabled = False}
        Dim table As DataTable = Nothing
        Dim result As DialogResult
        Dim shown As String() = Nothing
        ' showSubDialog is modal, so the reading, editing and cancelling happen inside the Answer
        ' callback while the window is up.
        Answer(Sub() result = form.showSubDialog(table),
               New Action(Of Form)(Sub(window)
                   shown = {form.cmbKeisho_kbn.Text, form.txtKokyaku1_nm.Text, form.chkKokyaku_otodoke_sbt.Enabled.ToString()}
                   form.txtKokyaku2_nm.Text = "経理部"
                   form.btnCancel.PerformClick()
               End Sub))
        Assert.Equal({"殿", "親画面 一郎", "False"}, shown)
        Assert.Equal(DialogResult.Cancel, result)
        ' Even after Cancel, the table holds both the preset values and the edit made in the
        ' dialog. The True delivery flag comes back as "1".
        Assert.Equal({"K100", "経理部", "2", "1", "1000001"},
                     {table.Rows(0)("kokyaku_key_cd"), table.Rows(0)("kokyaku2_nm"), table.Rows(0)("keisho_kbn"), table.Rows(0)("kokyaku_otodoke_sbt"), table.Rows(0)("kokyaku_zip")})
    End Sub
End Class
