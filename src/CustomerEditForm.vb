' Designer-generated partial class of the customer data edit form, derived from BaseSubForm. It
' declares the form's input controls, its form identifiers, and private fields that hold customer
' values: the key, names, honorific class, postal code, three address lines, phone number, mail
' address and three Boolean classification flags. Dispose releases the designer's component
' container before handing control to the base class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CustomerEditForm
    Inherits jp.pelrora.LabelPrintClient.Z01I01V01.Forms.BaseSubForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base class still disposes even if releasing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not during
            ' finalization, and is skipped when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class is torn down last, after this form's own components are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles bind to this control's events. Friend makes
    ''' the control reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents txtKiji2_nm As Z01I01V01.Controls.EditText
    Friend WithEvents btnKiji1_nm As Z01I01V01.Controls.FunctionButton
    Friend WithEvents txtKiji1_nm As Z01I01V01.Controls.EditText
    Friend WithEvents cmbSaki_com_member_id As Z01I01V01.Controls.DropDown
    Friend WithEvents lblMode As Z01I01V01.Controls.LabelEx
    Friend WithEvents lblBiko01 As System.Windows.Forms.Label
    Friend WithEvents lblBiko05 As System.Windows.Forms.Label
    Friend WithEvents lblBiko09 As System.Windows.Forms.Label
    Friend WithEvents lblBiko02 As System.Windows.Forms.Label
    Friend WithEvents lblBiko03 As System.Windows.Forms.Label
    Friend WithEvents lblBiko04 As System.Windows.Forms.Label
    Friend WithEvents lblBiko06 As System.Windows.Forms.Label
    Friend WithEvents lblBiko07 As System.Windows.Forms.Label
    Friend WithEvents lblBiko08 As System.Windows.Forms.Label
    Friend WithEvents lblBiko10 As System.Windows.Forms.Label
    Friend WithEvents cmbKyokudomemail_kbn As Z01I01V01.Controls.DropDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKokyaku_zip As Z01I01V01.Controls.MaskedEditText
    Friend WithEvents btnTodoke_kokyaku_adr As Z01I01V01.Controls.FunctionButton

#Region "定数定義"
    ''' <summary>
    ''' フォームID
    ''' </summary>
    Public Const FORM_ID As String = "420107M11P01V01"
    ''' <summary>
    ''' 親フォームID
    ''' </summary>
    Public Const PARENT_FORM_ID As String = "420107M03P01V01"
    ''' <summary>
    ''' フォーム名
    ''' </summary>
    Public Const FORM_NM As String = "顧客データ編集"

#End Region

#Region "共通変数定義"
    ''' <summary>
    ''' svcインスタンス
    ''' </summary>
    Private service As Svc420107M11P01V01

    ''' <summary>
    ''' fncクラス
    ''' </summary>
    Private FormFunctions As Fnc420107M11P01V01

#End Region

#Region "プロパティ"
    ''' <summary>
    ''' 顧客区分関連
    ''' </summary>
    Private m_Kokyaku_goirai_sbt As Boolean
    ''' <summary>
    ''' These classification flags default to False until assigned.
    ''' </summary>
    Private m_Kokyaku_otodoke_sbt As Boolean
    Private m_Kokyaku_syuka_sbt As Boolean

    ''' <summary>
    ''' 顧客キー
    ''' </summary>
    Private m_Kokyaku_key_cd As String
    ''' <summary>
    ''' Like every String field here, the names and honorific class start as Nothing, not empty
    ''' strings, until assigned.
    ''' </summary>
    Private m_Kokyaku1_nm As String
    Private m_Kokyaku2_nm As String
    Private m_Keisho_kbn As String

    ''' <summary>
    ''' 郵便番号・住所関連
    ''' </summary>
    Private m_Kokyaku_zip As String
    Private m_Kokyaku_adr1 As String
    Private m_Kokyaku_adr2 As String
    Private m_Kokyaku_adr3 As String

    ''' <summary>
    ''' 顧客電話番号
    ''' </summary>
    Private m_Kokyaku_tel As String

    ''' <summary>
    ''' メールアドレス１
    ''' </summary>
    Private m_Mail1_adr As String

#End Region

End Class
