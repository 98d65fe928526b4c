Imports jp.pelrora.LabelPrintClient.Z01I01V01

''' <summary>
''' Sets the screen for its mode and the paging buttons for the shown page, and hands the
''' print-number handler of the screen to the combos it depends on, for the user's changes only.
''' </summary>
Public Class Fnc420107M11P01V01

    Private m_form As CustomerEditForm

    Public Sub New(ByVal argForm As CustomerEditForm)
        m_form = argForm
        With m_form
            AddHandler .cmbYubin_sbt.SelectedIndexChanged, AddressOf PrintNoCombo_SelectedIndexChanged
            AddHandler .cmbMotochaku_sbt.SelectedIndexChanged, AddressOf PrintNoCombo_SelectedIndexChanged
            AddHandler .cmbTodokehagaki_kbn.SelectedIndexChanged, AddressOf PrintNoCombo_SelectedIndexChanged
            AddHandler .cmbHorei_sbt.SelectedIndexChanged, AddressOf PrintNoCombo_SelectedIndexChanged
            AddHandler .cmbHaitatsujikan_kbn.SelectedIndexChanged, AddressOf PrintNoCombo_SelectedIndexChanged
        End With
    End Sub

    ''' <summary>印字№の絞り込みは、ユーザが変更したとき（そのコンボが画面のアクティブコントロールのとき）
    ''' だけ行う。顧客の読込など、プログラムが設定した値では行わない。</summary>
    Private Sub PrintNoCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_form.ActiveControl Is sender Then m_form.SetPrintNoControl(sender, e)
    End Sub

    ''' <summary>モード別の画面設定</summary>
    Public Sub SetControlStatus(ByVal mode As Integer)
        Select Case mode
            Case Constant.ProcessMode.INSERT_MODE
                m_form.lblMode.Text = "（登録）"
            Case Constant.ProcessMode.UPDATE_MODE
                m_form.lblMode.Text = "（更新）"
            Case Else
                m_form.lblMode.Text = String.Empty
        End Select
        m_form.btnPrevious.Visible = (mode = Constant.ProcessMode.UPDATE_MODE)
        m_form.btnNext.Visible = (mode = Constant.ProcessMode.UPDATE_MODE)
    End Sub

    ''' <summary>前へ／次へ ボタンの使用可否</summary>
    Public Sub SetNavigationStatus(ByVal count As Integer, ByVal nowPage As Integer)
        m_form.btnPrevious.Enabled = nowPage > 0
        m_form.btnNext.Enabled = nowPage < count - 1
    End Sub

End Class
