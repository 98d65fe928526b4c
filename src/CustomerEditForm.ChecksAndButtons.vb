' Validates each customer field as focus leaves it, and handles the page, submit, cancel,
' article-picker and postal lookup buttons. CheckItem picks a rule by the Id of the control, shows
' a catalogued error through MessageManger and returns False to reject the value, while cases that
' pass fall through to the base class check. The telephone case, the zip case and the two lookup
' buttons all write into the same zip, address and name boxes, so what one path fills changes what
' the others find already filled. Submit needs CheckGroup and IsAvailableAddress to pass before
' any confirmation, insert or update through the service.
Imports System.Text
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports Byd.Connection

Partial Public Class CustomerEditForm
    Inherits Z01I01V01.Forms.BaseSubForm

#Region "チェック処理"
    '==============================================================================
    '　機能：コントロールのフォーカスが離れたときのチェック処理
    '　引数：ByVal argControl As Z01I01V01.Controls.IControlEx  :チェック対象コントロール
    '　戻値：チェック結果
    '==============================================================================
    Protected Overrides Function CheckItem(ByVal argControl As Z01I01V01.Controls.IControlEx) As Boolean

        ' Dispatches on the Id of the control losing focus. A case that returns ends the check
        ' there. A case that finishes without returning, including the empty ones, drops to the
        ' base class check after End Select.
        Select Case argControl.Id

            Case Me.chkKokyaku_syuka_sbt.Id
                ' Rejects only when all three type boxes are unchecked, so any one checked box is
                ' enough. The rule is tied to chkKokyaku_syuka_sbt alone, so it runs only when
                ' focus leaves that box. And is not short-circuiting, so all three Checked values
                ' are read every time.
                If Not chkKokyaku_goirai_sbt.Checked _
                  And Not chkKokyaku_otodoke_sbt.Checked _
                And Not chkKokyaku_syuka_sbt.Checked Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019200"
                    ReDim messageArgs(0)
                    ' One argument names all three fields, so a single message covers the group.
                    messageArgs(0) = "ご依頼主種別、お届け先種別、集荷先種別"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                  "エラー", _
                                  MessageBoxButtons.OK, _
                                  MessageBoxIcon.Error)
                    Return False
                End If

            Case Me.txtKokyaku1_nm.Id
                ' The two name boxes act as one required field. Either box holding non-blank text
                ' after Trim passes, so a blank first line is accepted when the second has text.
                ' The same test is repeated under txtKokyaku2_nm, so the error appears whichever
                ' name box the user leaves.
                If (Me.txtKokyaku1_nm.Text.Trim() = String.Empty) _
                    And (Me.txtKokyaku2_nm.Text.Trim() = String.Empty) Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019030"
                    ReDim messageArgs(0)
                    messageArgs(0) = "顧客名"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                    "エラー", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                    Return False
                End If
            ' Same test as the case above, so leaving the second name box with both boxes blank is
            ' also rejected.
            Case Me.txtKokyaku2_nm.Id
                If (Me.txtKokyaku1_nm.Text.Trim() = String.Empty) _
                    And (Me.txtKokyaku2_nm.Text.Trim() = String.Empty) Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019030"
                    ReDim messageArgs(0)
                    messageArgs(0) = "顧客名"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                    "エラー", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                    Return False
                End If
            Case Me.txtKokyaku_adr1.Id
                ' The three address lines are required as a group. One line with non-blank text
                ' after Trim is enough, and the identical test is repeated for each of the three
                ' boxes.
                If (Me.txtKokyaku_adr1.Text.Trim() = String.Empty) _
                  And (Me.txtKokyaku_adr2.Text.Trim() = String.Empty) _
                  And (Me.txtKokyaku_adr3.Text.Trim() = String.Empty) Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019030"
                    ReDim messageArgs(0)
                    messageArgs(0) = "住所"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                "エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                    Return False
                End If
            Case Me.txtKokyaku_adr2.Id
                ' Same group test as for txtKokyaku_adr1, run when leaving the second line.
                If (Me.txtKokyaku_adr1.Text.Trim() = String.Empty) _
                  And (Me.txtKokyaku_adr2.Text.Trim() = String.Empty) _
                  And (Me.txtKokyaku_adr3.Text.Trim() = String.Empty) Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019030"
                    ReDim messageArgs(0)
                    messageArgs(0) = "住所"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                "エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                    Return False
                End If
            Case Me.txtKokyaku_adr3.Id
                ' Same group test again, run when leaving the third line.
                If (Me.txtKokyaku_adr1.Text.Trim() = String.Empty) _
                  And (Me.txtKokyaku_adr2.Text.Trim() = String.Empty) _
                  And (Me.txtKokyaku_adr3.Text.Trim() = String.Empty) Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019030"
                    ReDim messageArgs(0)
                    messageArgs(0) = "住所"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                "エラー", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
                    Return False
                End If
            Case Me.txtKokyaku_tel.Id
                ' The phone lookup runs only when the box has text and m_IsCheckGroup is False.
                ' While m_IsCheckGroup is set, this case never rewrites the other fields and goes
                ' straight to the base check.
                If (Me.txtKokyaku_tel.Text.Trim() <> String.Empty) AndAlso Not m_IsCheckGroup Then
                    Dim inTelcode As New Z01I01V01.TelCodeUtility.IN_REC_TYPE_AXS_STR
                    Dim outTelcode As New Z01I01V01.TelCodeUtility.OUT_REC_TYPE_AXS_STR

                    inTelcode.Telno = Me.txtKokyaku_tel.Text.Trim()

                    ' The value in txtKokyaku_intel goes with the number as Tel_Eda.
                    inTelcode.Tel_Eda = Me.txtKokyaku_intel.Text.Trim()

                    ' A return of 0 counts as a match. The zip, first name line, first two address
                    ' lines and the two kana boxes are then overwritten unconditionally, even if
                    ' the user typed them, and the case falls to the base check. Any other return
                    ' accepts the entry with True and skips the base check, so an unmatched number
                    ' is never an error here.
                    If TelCodeUtility.TELCDCALL(inTelcode, outTelcode) = 0 Then
                        Me.txtKokyaku_zip.Text = outTelcode.Post_No
                        Me.txtKokyaku1_nm.Text = outTelcode.Name_Kj
                        Me.txtKokyaku_adr1.Text = outTelcode.Adrs1_Kj
                        Me.txtKokyaku_adr2.Text = outTelcode.Adrs2_Kj
                        Me.txtKokyakukana1_kn.Text = outTelcode.Adrs1_Kn
                        Me.txtKokyakukana2_kn.Text = outTelcode.Adrs2_Kn
                    Else
                        Return True
                    End If
                End If

            ' txtMail1_adr has no rule of its own and goes straight to the base check. Whether it
            ' is blank is tested only from the four mail combo cases below.
            Case Me.txtMail1_adr.Id
            Case Me.txtKokyaku_key_cd.Id
                ' A blank customer code is accepted. A non-blank one is judged by
                ' service.ChkKokyaku_key_cd, which takes no argument, and a False result rejects
                ' the code.
                If Me.txtKokyaku_key_cd.Text.Trim() <> String.Empty Then
                    If Not service.ChkKokyaku_key_cd() Then
                        Dim messageId As String
                        Dim messageArgs() As String
                        messageId = "E0742019022"
                        ReDim messageArgs(0)
                        messageArgs(0) = "顧客コード"
                        MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                    "エラー", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                        Return False
                    End If
                End If


            Case Me.cmbTodokemail_kbn.Id
                ' Each of the four mail combo cases applies the same rule. SelectedValue is turned
                ' into a string, with Nothing mapped to "", then trimmed. The setting is rejected
                ' only when that string equals "1" and the mail address is blank. For example,
                ' Nothing gives "", which is not "1", so the combo passes. The second message
                ' argument names which option was involved.
                If (Me.txtMail1_adr.Text.Trim() = String.Empty) And Utility.Core.ReplaceNullValueAsString(Me.cmbTodokemail_kbn.SelectedValue, "").Trim().Equals("1") Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019003"
                    ReDim messageArgs(1)
                    messageArgs(0) = "メールアドレス"
                    messageArgs(1) = "お届け完了メール利用区分に「必要」"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                    "エラー", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                    Return False
                End If
            Case Me.cmbHaitatsumail_kbn.Id
                ' Same rule as the case above, for cmbHaitatsumail_kbn.
                If (Me.txtMail1_adr.Text.Trim() = String.Empty) And Utility.Core.ReplaceNullValueAsString(Me.cmbHaitatsumail_kbn.SelectedValue, "").Trim().Equals("1") Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019003"
                    ReDim messageArgs(1)
                    messageArgs(0) = "メールアドレス"
                    messageArgs(1) = "お届け予定メール利用区分に「必要」"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                    "エラー", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                    Return False
                End If
            Case Me.cmbSaihaitatsumail_kbn.Id
                ' Same rule, for cmbSaihaitatsumail_kbn.
                If (Me.txtMail1_adr.Text.Trim() = String.Empty) And Utility.Core.ReplaceNullValueAsString(Me.cmbSaihaitatsumail_kbn.SelectedValue, "").Trim().Equals("1") Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019003"
                    ReDim messageArgs(1)
                    messageArgs(0) = "メールアドレス"
                    messageArgs(1) = "ご不在連絡メール利用区分に「必要」"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                    "エラー", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                    Return False
                End If
            Case Me.cmbKyokudomemail_kbn.Id
                ' Same rule, for cmbKyokudomemail_kbn.
                If (Me.txtMail1_adr.Text.Trim() = String.Empty) And Utility.Core.ReplaceNullValueAsString(Me.cmbKyokudomemail_kbn.SelectedValue, "").Trim().Equals("1") Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019003"
                    ReDim messageArgs(1)
                    messageArgs(0) = "メールアドレス"
                    messageArgs(1) = "郵便局留めメール利用区分に「必要」"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                    "エラー", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                    Return False
                End If
            ' cmbTodokehagaki_kbn and cmbNiokurishiji_kbn have no local rule and go to the base
            ' check.
            Case Me.cmbTodokehagaki_kbn.Id
            Case Me.cmbNiokurishiji_kbn.Id
            Case Me.txtKokyaku_zip.Id
                ' While m_IsCheckGroup is set, the zip box is accepted outright. This skips the
                ' length check, the lookup, the cursor move and the base check.
                If Me.m_IsCheckGroup Then
                    Return True
                End If
                ' Counts what is left after removing hyphens and underscores, and rejects fewer
                ' than 3 characters, passing "3" into the message. For example, "12_-____" becomes
                ' "12", length 2, and is rejected. An enabled empty box gives length 0 and is
                ' rejected too. A disabled box skips this test.
                If txtKokyaku_zip.Enabled() = True And txtKokyaku_zip.Text.Trim().Replace("-", "").Replace("_", "").Length < 3 Then
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "E0742019041"
                    ReDim messageArgs(1)
                    messageArgs(0) = "郵便番号"
                    messageArgs(1) = "3"
                    MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), _
                                    "エラー", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                    Return False
                End If

                ' The lookup code comes from Value rather than Text, with underscores and hyphens
                ' stripped. If nothing is left, the box is accepted with no lookup and no base
                ' check.
                Dim codeStr As String = Me.txtKokyaku_zip.Value.ToString().Replace("_", "").Replace("-", "")
                Dim postalInfo As Entity.T021PostalCodeList.PostalRow = Nothing
                If codeStr = String.Empty Then Return True
                postalInfo = JISUtility.ConvertZipToJis(codeStr)

                ' A non-empty PslNum from the lookup replaces what was typed in the zip box.
                If postalInfo.PslNum <> String.Empty Then
                    Me.txtKokyaku_zip.Text = postalInfo.PslNum
                End If

                ' Address filling happens only when the first address box is enabled, and it never
                ' overwrites typed text. If LrgLotCliNme and LrgLotCliSglBytKanNme are both empty,
                ' the three address boxes are filled only when all three are blank. Otherwise they
                ' are filled only when the address boxes and both name boxes are all blank, and
                ' LrgLotCliNme then also goes into the first name box.
                If Me.txtKokyaku_adr1.Enabled Then
                    If (postalInfo.LrgLotCliNme + postalInfo.LrgLotCliSglBytKanNme).Equals(String.Empty) Then
                        If (Me.txtKokyaku_adr1.Text.Trim() + Me.txtKokyaku_adr2.Text.Trim() + Me.txtKokyaku_adr3.Text.Trim()).Equals(String.Empty) Then
                            ' The first line joins AllPfcNme and D20CtyDivWadTwnVlgNme, and
                            ' LclAdrNme and D62AzaChoumeNme each get their own line. The zip
                            ' button uses the same layout.
                            Me.txtKokyaku_adr1.Text = postalInfo.AllPfcNme + postalInfo.D20CtyDivWadTwnVlgNme
                            Me.txtKokyaku_adr2.Text = postalInfo.LclAdrNme
                            Me.txtKokyaku_adr3.Text = postalInfo.D62AzaChoumeNme
                        End If
                    Else
                        If (Me.txtKokyaku_adr1.Text.Trim() + Me.txtKokyaku_adr2.Text.Trim() + Me.txtKokyaku_adr3.Text.Trim()).Equals(String.Empty) And (Me.txtKokyaku1_nm.Text.Trim() + Me.txtKokyaku2_nm.Text.Trim()).Equals(String.Empty) Then
                            Me.txtKokyaku_adr1.Text = postalInfo.AllPfcNme + postalInfo.D20CtyDivWadTwnVlgNme
                            Me.txtKokyaku_adr2.Text = postalInfo.LclAdrNme
                            Me.txtKokyaku_adr3.Text = postalInfo.D62AzaChoumeNme
                            Me.txtKokyaku1_nm.Text = postalInfo.LrgLotCliNme
                        End If
                    End If


                End If
                If Me.m_IsCheckGroup Then
                    Return True
                End If
                ' Puts the cursor in the last address box that has text, falling back to the first
                ' box when all are empty.
                If txtKokyaku_adr3.Text <> "" Then
                    service.SetCursor(txtKokyaku_adr3, 2)
                ElseIf txtKokyaku_adr2.Text <> "" Then
                    service.SetCursor(txtKokyaku_adr2, 2)
                Else
                    service.SetCursor(txtKokyaku_adr1, 2)
                End If
                ' Every code that reaches the lookup ends here with False, whether or not anything
                ' was filled. The base check is therefore not run for this box.
                Return False
        End Select
        ' Reached by cases that did not return early and by any control Id not listed above.
        Return MyBase.CheckItem(argControl)
    End Function
#End Region

#Region "ボタン クリック処理"
#Region "前へ ボタン クリック処理 "
    '==============================================================================
    '　機能：前へ ボタン押下時の処理
    '　引数：ByVal sender As System.Object     :イベント発生元
    '　　　：ByVal e As System.EventArgs        :イベント引数
    '　戻値：無し 
    '==============================================================================
    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' NowPage is changed first because SetPageData receives it as the page to load into the
        ' form.
        Me.NowPage -= 1
        Me.service.SetPageData(Me.FormFunctions, Me.NowPage)
    End Sub
#End Region
#Region "次へ ボタン クリック処理 "
    '==============================================================================
    '　機能：次へ ボタン押下時の処理
    '　引数：ByVal sender As System.Object     :イベント発生元
    '　　　：ByVal e As System.EventArgs        :イベント引数
    '　戻値：無し 
    '==============================================================================
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Same order as the previous button: NowPage moves forward first, then SetPageData loads
        ' that page.
        Me.NowPage += 1
        Me.service.SetPageData(Me.FormFunctions, Me.NowPage)
    End Sub
#End Region
#Region "登録ボタン押下時処理"
    '==============================================================================
    '　機能：登録ボタン押下時の処理
    '　引数：ByVal sender As System.Object     :イベント発生元
    '　　　：ByVal e As System.EventArgs        :イベント引数
    '　戻値：無し 
    '==============================================================================
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

        ' A False result from CheckGroup stops the submit with nothing saved. IsAvailableAddress
        ' must then pass, or focus returns to the zip box and nothing is saved.
        If Not CheckGroup() Then Return

        If Not Me.IsAvailableAddress() Then
            Me.txtKokyaku_zip.Focus()
            Return
        End If

        Dim flag As Boolean = False
        ' When confirmation messages are enabled, the user must press OK on a prompt chosen by
        ' ProcessMode. In any mode other than insert or update, flag stays False. When
        ' confirmation is disabled, flag is True, yet the save below still acts only for the two
        ' known modes.
        If SystemContext.AllowConfirmMsg() Then
            Select Case Me.ProcessMode
                Case Constant.ProcessMode.INSERT_MODE
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "I0742010009"
                    ReDim messageArgs(0)
                    messageArgs(0) = "顧客"

                    ' flag becomes True only for OK. Cancel, or closing the prompt, leaves the
                    ' record unsaved.
                    flag = MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), "情報", _
                                         MessageBoxButtons.OKCancel, _
                                         MessageBoxIcon.Question) = DialogResult.OK

                Case Constant.ProcessMode.UPDATE_MODE
                    Dim messageId As String
                    Dim messageArgs() As String
                    messageId = "I0742010010"
                    ReDim messageArgs(0)
                    messageArgs(0) = "顧客"

                    flag = MessageBox.Show(MessageManger.GetMessage(messageId, messageArgs), "情報", _
                                         MessageBoxButtons.OKCancel, _
                                         MessageBoxIcon.Question) = DialogResult.OK

                Case Else
                    flag = False
            End Select
        Else
            flag = True
        End If


        ' Insert saves through the service, then closes the form with DialogResult OK. Update
        ' saves but leaves the form open and sets no DialogResult.
        If flag = True Then
            Select Case Me.ProcessMode
                Case Constant.ProcessMode.INSERT_MODE
                    '顧客情報を作成する
                    service.InsertData()
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Case Constant.ProcessMode.UPDATE_MODE
                    '顧客情報を更新する
                    service.UpdateData()
            End Select
        End If
    End Sub
#End Region
#Region "キャンセル ボタン クリック処理 "
    '==============================================================================
    '　機能：キャンセル ボタン押下時の処理
    '　引数：ByVal sender As System.Object     :イベント発生元
    '　　　：ByVal e As System.EventArgs        :イベント引数
    '　戻値：無し 
    '==============================================================================
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without saving and without setting DialogResult here.
        Me.Close()
    End Sub
#End Region

#Region "記事選択ボタン クリック処理 "
    '==============================================================================
    '　機能：系１　記事選択ボタン押下時の処理
    '　引数：ByVal sender As System.Object     :イベント発生元
    '　　　：ByVal e As System.EventArgs        :イベント引数
    '　戻値：無し 
    '==============================================================================
    Private Sub btnKiji1_nm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKiji1_nm.Click
        ' Opens the article picker with a new, empty ProductRow. After OK, the row's kiji_nm goes
        ' into the first article box. Any other result leaves the box unchanged.
        Dim frm As New Z01I01V01.SubAtcMstForm
        Dim res As DialogResult
        Dim productRow As New Z01I01V01.Entity.T070AtcMst.ProductRow
        res = frm.showSubDialog(productRow)
        If res = Windows.Forms.DialogResult.OK Then
            Me.txtKiji1_nm.Text = productRow.kiji_nm
        End If

    End Sub

    '==============================================================================
    '　機能：系２　記事選択ボタン押下時の処理
    '　引数：ByVal sender As System.Object     :イベント発生元
    '　　　：ByVal e As System.EventArgs        :イベント引数
    '　戻値：無し 
    '==============================================================================
    Private Sub btnKiji2_nm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKiji2_nm.Click
        ' Same picker and flow as the first article button, writing into txtKiji2_nm.
        Dim frm As New Z01I01V01.SubAtcMstForm
        Dim res As DialogResult
        Dim productRow As New Z01I01V01.Entity.T070AtcMst.ProductRow
        res = frm.showSubDialog(productRow)
        If res = Windows.Forms.DialogResult.OK Then
            Me.txtKiji2_nm.Text = productRow.kiji_nm
        End If
    End Sub
#End Region
#Region "郵便番号から住所をサジェストするボタン押下処理"
    '==============================================================================
    '　機能：郵便番号から住所をサジェストするボタン押下処理 
    '　引数：ByVal sender As System.Object     :イベント発生元
    '　　　：ByVal e As System.EventArgs        :イベント引数
    '　戻値：無し 
    '==============================================================================
    Private Sub btnZipToAdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZipToAdr.Click
        ' Strips underscores and hyphens from the zip Value. An empty code shows message
        ' I0742010206 and returns focus to the zip box without a lookup.
        Dim codeStr As String = Me.txtKokyaku_zip.Value.ToString().Replace("_", "").Replace("-", "")
        Dim postalInfo As New Entity.T021PostalCodeList.PostalRow
        If codeStr = String.Empty Then
            MessageBox.Show(MessageManger.GetMessage("I0742010206"), _
                                 "エラー", _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Error)
            Me.txtKokyaku_zip.Focus()
            Return
        End If

        ' Unlike the zip case in CheckItem, this button overwrites every enabled address box, even
        ' when the user already typed an address.
        postalInfo = JISUtility.ConvertZipToJis(codeStr)

        ' A blank AllPfcNme is treated as no match. The method then returns and leaves every box
        ' as it was.
        If DBHelper.GetString(postalInfo.AllPfcNme).Trim() = String.Empty Then
            Return
        End If
        ' A non-empty PslNum replaces the typed code, as in the focus-leave check.
        If postalInfo.PslNum <> String.Empty Then
            Me.txtKokyaku_zip.Text = postalInfo.PslNum
        End If


        If Me.txtKokyaku_adr1.Enabled Then
            Me.txtKokyaku_adr1.Text = postalInfo.AllPfcNme + postalInfo.D20CtyDivWadTwnVlgNme
        End If

        If Me.txtKokyaku_adr2.Enabled Then
            Me.txtKokyaku_adr2.Text = postalInfo.LclAdrNme
        End If

        If Me.txtKokyaku_adr3.Enabled Then
            Me.txtKokyaku_adr3.Text = postalInfo.D62AzaChoumeNme
        End If

        ' A non-blank LrgLotCliNme replaces the first name line and clears the second. Each box is
        ' changed only if it is enabled.
        If DBHelper.GetString(postalInfo.LrgLotCliNme).Trim() <> String.Empty Then
            If Me.txtKokyaku1_nm.Enabled Then
                Me.txtKokyaku1_nm.Text = postalInfo.LrgLotCliNme
            End If
            If Me.txtKokyaku2_nm.Enabled Then
                Me.txtKokyaku2_nm.Text = String.Empty
            End If
        End If

        ' Same cursor rule as the zip check: the last non-empty address box, else the first.
        If txtKokyaku_adr3.Text <> "" Then
            service.SetCursor(txtKokyaku_adr3, 2)
        ElseIf txtKokyaku_adr2.Text <> "" Then
            service.SetCursor(txtKokyaku_adr2, 2)
        Else
            service.SetCursor(txtKokyaku_adr1, 2)
        End If
    End Sub
#End Region

#Region "住所から郵便番号をサジェストするボタン押下処理"

    '==============================================================================
    '　機能：住所から郵便番号をサジェストするボタン押下処理
    '　引数：ByVal sender As System.Object     :イベント発生元
    '　　　：ByVal e As System.EventArgs        :イベント引数
    '　戻値：無し 
    '==============================================================================
    Private Sub btnAdrToZip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdrToZip.Click
        Dim txtAddress As String = Me.txtKokyaku_adr1.Text.Trim() & Me.txtKokyaku_adr2.Text.Trim() & Me.txtKokyaku_adr3.Text.Trim()
        Dim postalInfo As New Entity.T021PostalCodeList.PostalRow
        Dim strZip As String

        ' strZip starts empty, so if ShrJIS_GetZip leaves it unset, the code falls through to the
        ' ConvertJisToZip path.
        strZip = String.Empty
        ' Tries ShrJIS_GetZip first with the phone number and the three address lines. A non-blank
        ' strZip is written to the zip box, and the method ends without touching the address or
        ' names.
        SearchJisBridge.ShrJIS_GetZip( _
                                                    Me.txtKokyaku_tel.Text.Trim(), _
                                                    Me.txtKokyaku_adr1.Text.Trim(), _
                                                    Me.txtKokyaku_adr2.Text.Trim(), _
                                                    Me.txtKokyaku_adr3.Text.Trim(), _
                                                    strZip)

        If strZip.Trim() <> String.Empty Then
            Me.txtKokyaku_zip.Text = strZip


            ' With any name present, the cursor goes to the second name box if it has text, else
            ' the first. With no name, it goes to the last non-empty address box.
            If (Me.txtKokyaku1_nm.Text <> "") Or (Me.txtKokyaku2_nm.Text <> "") Then
                If txtKokyaku2_nm.Text <> "" Then
                    service.SetCursor(txtKokyaku2_nm, 2)
                Else
                    service.SetCursor(txtKokyaku1_nm, 2)
                End If
            Else
                If txtKokyaku_adr3.Text <> "" Then
                    service.SetCursor(txtKokyaku_adr3, 2)
                ElseIf txtKokyaku_adr2.Text <> "" Then
                    service.SetCursor(txtKokyaku_adr2, 2)
                Else
                    service.SetCursor(txtKokyaku_adr1, 2)
                End If
            End If
            Return
        End If
        'ここから郵便番号を取得する
        Me.txtKokyaku_zip.Text = String.Empty
        ' The zip box was cleared just before this call, so a failed match leaves it empty rather
        ' than holding an earlier code. ConvertJisToZip works from the three trimmed address lines
        ' alone.
        postalInfo = JISUtility.ConvertJisToZip(Me.txtKokyaku_adr1.Text.Trim(), Me.txtKokyaku_adr2.Text.Trim(), Me.txtKokyaku_adr3.Text.Trim())
        ' When the zip box is enabled and a PslNum comes back, the code is set. The address is
        ' laid out as AllPfcNme, then D20CtyDivWadTwnVlgNme, then LclAdrNme joined with
        ' D62AzaChoumeNme.
        If Me.txtKokyaku_zip.Enabled() = True Then
            If DBHelper.GetString(postalInfo.PslNum) <> "" Then
                Me.txtKokyaku_zip.Text = postalInfo.PslNum
                Me.txtKokyaku_adr1.Text = postalInfo.AllPfcNme.Trim()
                Me.txtKokyaku_adr2.Text = postalInfo.D20CtyDivWadTwnVlgNme.Trim()
                Me.txtKokyaku_adr3.Text = postalInfo.LclAdrNme.Trim + postalInfo.D62AzaChoumeNme.Trim
            End If
        End If
        ' Any non-empty address part then rewrites all three boxes in the other layout, and this
        ' runs even when the zip box is disabled. After a match, this is the layout that stays:
        ' parts "A", "B", "C", "D" end as "AB", "C", "D", not "A", "B", "CD". The boxes are
        ' written without checking whether they are enabled.
        If postalInfo.AllPfcNme & postalInfo.D20CtyDivWadTwnVlgNme & postalInfo.LclAdrNme & postalInfo.D62AzaChoumeNme <> String.Empty Then
            Me.txtKokyaku_adr1.Text = postalInfo.AllPfcNme & postalInfo.D20CtyDivWadTwnVlgNme
            Me.txtKokyaku_adr2.Text = postalInfo.LclAdrNme
            Me.txtKokyaku_adr3.Text = postalInfo.D62AzaChoumeNme
        End If
        ' Same name handling as the zip button: a non-blank LrgLotCliNme fills the first name line
        ' and clears the second, each only if that box is enabled.
        If DBHelper.GetString(postalInfo.LrgLotCliNme).Trim() <> String.Empty Then
            If Me.txtKokyaku1_nm.Enabled Then
                Me.txtKokyaku1_nm.Text = postalInfo.LrgLotCliNme
            End If
            If Me.txtKokyaku2_nm.Enabled Then
                Me.txtKokyaku2_nm.Text = String.Empty
            End If
        End If
    End Sub
#End Region
#End Region

End Class
