' Stand-ins for the input controls of the product's common framework (Z01I01V01), plain
' Windows Forms controls with the properties the screens set.
Imports System.ComponentModel
Imports System.Threading
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration

Namespace jp.pelrora.LabelPrintClient.Z01I01V01.Controls

    ''' <summary>An input of a screen; Id tells the inputs apart in CheckItem.</summary>
    Public Interface IControlEx
        ReadOnly Property Id As Integer
    End Interface

    Friend Module ControlIds
        Private m_Last As Integer
        Friend Function NextId() As Integer
            Return Interlocked.Increment(m_Last)
        End Function
    End Module

    Public Class EditBase
        Inherits TextBox
        Implements IControlEx, ISupportInitialize

        Private ReadOnly m_Id As Integer = NextId()
        Public Property CanCustomilze As Boolean
        Public Property Group As Short
        Public Property GuideText As String
        Public Property BgColor As Color
        Public Property FocusColor As Color
        Public Property IsRequired As Boolean
        Public Property AllowSpace As Boolean
        Public Property Format As String
        Public Property LinkLabelControl As Control
        ''' <summary>Selects the whole text when the field is entered.</summary>
        Public Property HighLightText As Boolean

        Public ReadOnly Property Id As Integer Implements IControlEx.Id
            Get
                Return m_Id
            End Get
        End Property

        Public Property Value As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If HighLightText Then SelectAll()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class EditText
        Inherits EditBase
    End Class

    Public Class MaskedEditText
        Inherits MaskedTextBox
        Implements IControlEx

        Private ReadOnly m_Id As Integer = NextId()
        Public Property CanCustomilze As Boolean
        Public Property Group As Short
        Public Property GuideText As String
        Public Property BgColor As Color
        Public Property FocusColor As Color
        Public Property IsRequired As Boolean
        Public Property HighLightText As Boolean

        Public ReadOnly Property Id As Integer Implements IControlEx.Id
            Get
                Return m_Id
            End Get
        End Property

        ''' <summary>The text with its prompt characters and literals, e.g. "123-____".</summary>
        Public Property Value As String
            Get
                Return MaskedTextProvider.ToString(True, True)
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
    End Class

    ''' <summary>The items of a DropDown: a value and the text shown for it.</summary>
    Public Class DropDownItems
        Inherits DataTable

        Public Sub New()
            Columns.Add("VALUE")
            Columns.Add("TEXT")
        End Sub

        Public Overloads Sub Add(ByVal value As String, ByVal text As String)
            Rows.Add(value, text)
        End Sub
    End Class

    Public Class DropDown
        Inherits ComboBox
        Implements IControlEx

        Private ReadOnly m_Id As Integer = NextId()
        Public Property CanCustomilze As Boolean
        Public Property Group As Short
        Public Property GuideText As String
        Public Property BgColor As Color
        Public Property FocusColor As Color
        Public Property IsRequired As Boolean
        ''' <summary>The kind of the code master that SetItems lists.</summary>
        Public Property KBN_NAME As String

        Public ReadOnly Property Id As Integer Implements IControlEx.Id
            Get
                Return m_Id
            End Get
        End Property

        Public Property Value As Object
            Get
                Return SelectedValue
            End Get
            Set(ByVal value As Object)
                If DataSource IsNot Nothing Then SelectedValue = value
            End Set
        End Property

        Public Sub SetItems()
            SetItems(False)
        End Sub

        Public Sub SetItems(ByVal blank As Boolean)
            SetItems(blank, String.Empty)
        End Sub

        ''' <summary>Lists the code master rows of KBN_NAME; extraWhere is SQL added to the query.</summary>
        Public Sub SetItems(ByVal blank As Boolean, ByVal extraWhere As String)
            SetItems(Entity.T070SysCodMst.SelectItems(KBN_NAME, blank, extraWhere, "code_no"))
        End Sub

        Public Sub SetItems_SysCodSort(ByVal blank As Boolean, ByVal extraWhere As String)
            SetItems(Entity.T070SysCodMst.SelectItems(KBN_NAME, blank, extraWhere, "sort_no"))
        End Sub

        Public Sub SetItems(ByVal items As DropDownItems)
            DataSource = Nothing
            ValueMember = "VALUE"
            DisplayMember = "TEXT"
            DataSource = items
        End Sub
    End Class

    Public Class CheckBoxEx
        Inherits CheckBox
        Implements IControlEx

        Private ReadOnly m_Id As Integer = NextId()
        Public Property CanCustomilze As Boolean
        Public Property Group As Short
        Public Property GuideText As String

        Public ReadOnly Property Id As Integer Implements IControlEx.Id
            Get
                Return m_Id
            End Get
        End Property

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(ByVal value As Boolean)
                Checked = value
            End Set
        End Property
    End Class

    Public Class FunctionButton
        Inherits Button
        Implements ISupportInitialize

        Public Property CanCustomilze As Boolean
        Public Property Group As Short
        Public Property GuideText As String
        Public Property Assembly As String
        Public Property Method As String
        Public Property Parameter As String
        Public Property Value As Object

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelEx
        Inherits Label
        Implements ISupportInitialize

        Public Property Group As Short
        Public Property GuideText As String

        Public Property Value As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The +/- box in the caption of a CollapseGroupBox; IsPlus while collapsed.</summary>
    Public Class CollapseBox
        Inherits Button

        Public ReadOnly Property IsPlus As Boolean
            Get
                Return Text = "+"
            End Get
        End Property
    End Class

    ''' <summary>A group box that collapses to its caption and opens again.</summary>
    Public Class CollapseGroupBox
        Inherits GroupBox

        Public ReadOnly collapseBox As New CollapseBox With {.Text = "-", .Size = New Size(24, 20), .Padding = Padding.Empty}
        Public Property Parallel_ID As Integer
        Private m_OpenHeight As Integer

        Public Sub New()
            Controls.Add(collapseBox)
            AddHandler collapseBox.Click, Sub() If collapseBox.IsPlus Then Maxmize() Else Minimize()
        End Sub

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            collapseBox.Location = New Point(Width - collapseBox.Width - 4, 0)
        End Sub

        Public Sub Maxmize()
            If collapseBox.IsPlus Then Height = m_OpenHeight
            collapseBox.Text = "-"
        End Sub

        Public Sub Minimize()
            If Not collapseBox.IsPlus Then m_OpenHeight = Height
            collapseBox.Text = "+"
            Height = collapseBox.Height + 2
        End Sub
    End Class

    Public Class FlexGridEx
        Inherits C1.Win.C1FlexGrid.C1FlexGrid
        Implements IControlEx

        Private ReadOnly m_Id As Integer = NextId()
        Public Property Group As Short
        Public Property GuideText As String
        Public Property AllCheckBox As CheckBox
        Public Property Value As Object

        ''' <summary>The grid starts read-only; the screen allows editing where it needs it.</summary>
        Public Sub New()
            AllowEditing = False
        End Sub

        Public ReadOnly Property Id As Integer Implements IControlEx.Id
            Get
                Return m_Id
            End Get
        End Property
    End Class

End Namespace
