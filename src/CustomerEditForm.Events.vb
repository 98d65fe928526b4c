' Event handlers and helpers for the customer edit form. The open or closed state of three
' collapsible group boxes is saved and restored through T070WrkToggleState, keyed by FORM_ID and
' the box name. The address search dialog fills the customer address and name fields, and
' IsAvailableAddress checks the postal code against the address and reports a mismatch. Choosing a
' postal item type reloads the delivery-time combo, and closing the form runs the SearchJisBridge
' end calls.
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports Byd.Connection

Partial Public Class CustomerEditForm
    Inherits Z01I01V01.Forms.BaseSubForm

    'トグルボックスの開閉読み込み処理
    Public Overrides Sub SetToggleStatus()
        ' A stored True restores the box with Maxmize and False with Minimize, the inverse of how
        ' SaveToggleStatus maps IsPlus.
        If T070WrkToggleState.GetToggleState(FORM_ID, "CollapseGroupBox1") Then
            Me.CollapseGroupBox1.Maxmize()
        Else
            Me.CollapseGroupBox1.Minimize()
        End If
        If T070WrkToggleState.GetToggleState(FORM_ID, "CollapseGroupBox2") Then
            Me.CollapseGroupBox2.Maxmize()
        Else
            Me.CollapseGroupBox2.Minimize()
        End If
        If T070WrkToggleState.GetToggleState(FORM_ID, "CollapseGroupBox3") Then
            Me.CollapseGroupBox3.Maxmize()
        Else
            Me.CollapseGroupBox3.Minimize()
        End If
    End Sub

    'トグルボックスの開閉保存処理
    Public Overrides Sub SaveToggleStatus()
        If Me.CollapseGroupBox1.collapseBox.IsPlus Then
            ' A box showing the plus sign is saved as False, so SetToggleStatus reopens it
            ' minimized. Both methods must change together to keep this pairing.
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox1", False)
        Else
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox1", True)
        End If
        If Me.CollapseGroupBox2.collapseBox.IsPlus Then
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox2", False)
        Else
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox2", True)
        End If
        If Me.CollapseGroupBox3.collapseBox.IsPlus Then
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox3", False)
        Else
            T070WrkToggleState.SaveToggleState(FORM_ID, "CollapseGroupBox3", True)
        End If
    End Sub

#Region "イベント処理"

    Private Sub chkKokyaku_otodoke_sbt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkKokyaku_otodoke_sbt.CheckedChanged
        'お届け先顧客流用チェック処理
        service.SetTodokeGridEnabel()
    End Sub

    ''' <summary>
    ''' The three SearchJisBridge calls run in this order every time the form closes, however it was
    ''' closed.
    ''' </summary>
    Private Sub CustomerEditForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        '変換処理共通クラス
        SearchJisBridge.ShrJIS_FinZip()
        SearchJisBridge.ShrJIS_FinJis()
        SearchJisBridge.ShrJIS_EndZip()

    End Sub

    '住所検索オープンボタンクリック時
    Private Sub btnTodoke_kokyaku_adr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnTodoke_kokyaku_adr.Click

        Dim returnData As New T021PostalCodeList.PostalRow

        ' The dialog opens in KANA mode, seeded with the current phone number and the three
        ' address lines.
        Dim subForm As New Z01I01V01.SubJyusyoForm( _
                   Z01I01V01.SubJyusyoForm.SEARCH_TYPE.KANA, _
                   Me.txtKokyaku_tel.Text, Me.txtKokyaku_adr1.Text, Me.txtKokyaku_adr2.Text, Me.txtKokyaku_adr3.Text)

        ' Fields are copied only on an OK result. Any other result leaves the form unchanged.
        If subForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

            returnData = subForm.JISData

            'データが返ってきた場合
            If (returnData.AllPfcNme & returnData.D20CtyDivWadTwnVlgNme & _
               returnData.LclAdrNme & returnData.D62AzaChoumeNme) <> String.Empty Then

                '郵便番号
                If Me.txtKokyaku_zip.Enabled Then
                    ' The address fields are filled only when the four returned parts together are
                    ' non-empty. A disabled field is skipped, so its value is kept.
                    Me.txtKokyaku_zip.Text = returnData.PslNum
                End If
                '住所1
                If Me.txtKokyaku_adr1.Enabled Then
                    Me.txtKokyaku_adr1.Text = returnData.AllPfcNme & returnData.D20CtyDivWadTwnVlgNme
                End If
                '住所2
                If Me.txtKokyaku_adr2.Enabled Then
                    Me.txtKokyaku_adr2.Text = returnData.LclAdrNme
                End If
                '住所3
                If Me.txtKokyaku_adr3.Enabled Then
                    Me.txtKokyaku_adr3.Text = returnData.D62AzaChoumeNme
                End If

            End If

            ' This name check runs even when the address parts came back empty.
            If DBHelper.GetString(returnData.LrgLotCliNme).Trim <> String.Empty Then
                If Me.txtKokyaku1_nm.Enabled Then
                    Me.txtKokyaku1_nm.Text = returnData.LrgLotCliNme
                End If
                '会社・部署名はまとめて１つで取得されるので会社・部署名1に設定する
                '会社・部署名2は空とし、ユーザに再設定してもらう
                If Me.txtKokyaku2_nm.Enabled Then
                    Me.txtKokyaku2_nm.Text = String.Empty
                End If

            End If

        End If
        ' Runs after both OK and non-OK results.
        subForm.Dispose()

    End Sub

    '郵政省コード　郵便データ相違チェック
    '戻り値  : TRUE  :正常
    '       : FALSE :異常   
    Protected Function IsAvailableAddress() As Boolean
        ' Stays True unless the service call returns False.
        Dim bRtn As Boolean = True

        '郵便番号未設定の場合も住所チェックを行う
        If Configuration.SystemContext.AddressExcludeFlg Then
            ' With AddressExcludeFlg set, no check runs and no message appears.
            Return True
        End If

        ' The zip has hyphens and underscores removed and the phone has parentheses and hyphens
        ' removed. For example, "100-0001" becomes "1000001" and "(03)1234-5678" becomes
        ' "0312345678". The address lines are passed as typed.
        bRtn = Svc420107M11P01V01.IsAvailableAddress(Me.txtKokyaku_zip.Text.Trim.Replace("-", "").Replace("_", ""), _
                                                     Me.txtKokyaku_tel.Text.Replace("(", "").Replace(")", "").Replace("-", ""), _
                                                     Me.txtKokyaku_adr1.Text, Me.txtKokyaku_adr2.Text, Me.txtKokyaku_adr3.Text)

        If Not bRtn Then
            Dim msgCodeStr As String = "E0742019064"    '郵便番号と住所の不整合チェック
            ' The two arguments fill the message's placeholders with the two fields being
            ' compared.
            Dim errmsg As String = Utility.MessageManger.GetMessage(msgCodeStr, New String() {"郵便番号の都道府県", "住所の都道府県"})
            MessageBox.Show(errmsg, _
                            "エラー", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error, _
                            MessageBoxDefaultButton.Button1)
        End If

        ' On False, the user has already dismissed the error box.
        Return bRtn
    End Function

    '印字№コントロール
    '参照元     ：M11P01V01
    '参照先     : Svc420107M11P01V01.vb
    '機能       : 印字№テーブルからデータを取得、設定する
    '           　印字№コントロールの設定を行う
    '戻り値     : なし
    Public Sub SetPrintNoControl(ByVal sender As Object, ByVal e As EventArgs)

        ' This instance is replaced straight away by the service result.
        Dim rtnData As New T070DpcPlnTrxHer.T070DpcPlnTrxData

        'データ取得
        rtnData = service.GetDataForPrintNo()
        '印字№コントロールの設定
        service.SetPrintNoControl(rtnData, Me.cmbPrint_no)

    End Sub

    '郵便物種別選択時、配達時間帯を設定する
    Private Sub cmbYubin_sbt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYubin_sbt.SelectedIndexChanged
        ' A null Value becomes "", which falls to the final Else branch.
        Dim yub_sbt As String = Core.ReplaceNullValueAsString(Me.cmbYubin_sbt.Value, "").Trim
        If yub_sbt = "0" Then
            '条件付郵便物（引受）
            Me.cmbHaitatsujikan_kbn.KBN_NAME = "配達時間帯区分"
            ' Type "0" and unmatched values such as "" or "4" load the same "配達時間帯区分" list through
            ' SetItems_SysCodSort.
            Me.cmbHaitatsujikan_kbn.SetItems_SysCodSort(True, String.Empty)
        ElseIf yub_sbt = "1" OrElse _
               yub_sbt = "2" OrElse _
               yub_sbt = "3" OrElse _
               yub_sbt = "5" OrElse _
               yub_sbt = "6" OrElse _
               yub_sbt = "9" Then
            '書留類、特殊取扱、現金及小切手等書留、代金引換サービス、速達、貯留
            Me.cmbHaitatsujikan_kbn.KBN_NAME = String.Empty
            ' For types 1, 2, 3, 5, 6 and 9, KBN_NAME is emptied before SetItems runs.
            Me.cmbHaitatsujikan_kbn.SetItems(True)
        ElseIf yub_sbt = "7" OrElse _
               yub_sbt = "8" Then

            Me.cmbHaitatsujikan_kbn.KBN_NAME = "配達時間帯区分（郵便）"
            ' Types "7" and "8" load the "配達時間帯区分（郵便）" list instead.
            Me.cmbHaitatsujikan_kbn.SetItems(True)
        Else
            '0で返ってくる可能性もあり、該当なしの場合と全てを表示する
            Me.cmbHaitatsujikan_kbn.KBN_NAME = "配達時間帯区分"
            Me.cmbHaitatsujikan_kbn.SetItems_SysCodSort(True, String.Empty)
        End If
    End Sub

#End Region

End Class
