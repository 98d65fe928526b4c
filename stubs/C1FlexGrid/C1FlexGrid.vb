' Stand-in for the commercial grid control C1.Win.C1FlexGrid (not served by any registry), built
' on DataGridView. As in the grid it stands in for, row 0 is the header and column 0 the row
' header column: Item(1, 1) is the first column of the first data row. ColumnInfo lists the
' columns as "name,caption,width[,CheckBox]" separated by ";".

Namespace C1.Win.C1FlexGrid

    Public Enum AllowDraggingEnum
        None
        Columns
        Rows
        Both
    End Enum

    <Flags()> Public Enum ScrollFlags
        None = 0
        DelayedScroll = 1
    End Enum

    Public Enum SelectionModeEnum
        [Default]
        Cell
        CellRange
        Column
        ColumnRange
        Row
        RowRange
        ListBox
    End Enum

    ''' <summary>A check box shown ticked for a non-zero number in the data.</summary>
    Public Class CheckCell
        Inherits DataGridViewCheckBoxCell

        Friend Shared Function IsTicked(ByVal value As Object) As Boolean
            Return value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CLng(value) <> 0
        End Function

        Protected Overrides Function GetValue(ByVal rowIndex As Integer) As Object
            Return IsTicked(MyBase.GetValue(rowIndex))
        End Function
    End Class

    Public Class C1FlexGrid
        Inherits DataGridView

        Public Property AllowDragging As AllowDraggingEnum
        Public Property ScrollOptions As ScrollFlags
        Public Property StyleInfo As String
        Public Shadows Property SelectionMode As SelectionModeEnum
        Public Shadows ReadOnly Rows As RowCollection
        Private m_ColumnInfo As String

        Public Sub New()
            Rows = New RowCollection(Me)
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            RowHeadersWidth = 24
        End Sub

        ''' <summary>A click on a check box, while editing is allowed, ticks or unticks it in the data.</summary>
        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If [ReadOnly] OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not TypeOf Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Return
            Dim data As DataRowView = DirectCast(MyBase.Rows(e.RowIndex).DataBoundItem, DataRowView)
            Dim name As String = Columns(e.ColumnIndex).DataPropertyName
            data(name) = If(CheckCell.IsTicked(data(name)), 0, 1)
        End Sub

        Public Class RowCollection
            Private ReadOnly m_Grid As C1FlexGrid

            Friend Sub New(ByVal grid As C1FlexGrid)
                m_Grid = grid
            End Sub

            ''' <summary>The data rows and the header row.</summary>
            Public Property Count As Integer
                Get
                    Return m_Grid.RowCount + 1
                End Get
                Set(ByVal value As Integer)
                    If m_Grid.DataSource Is Nothing Then m_Grid.RowCount = Math.Max(value - 1, 0)
                End Set
            End Property

            Public Property DefaultSize As Integer
                Get
                    Return m_Grid.RowTemplate.Height
                End Get
                Set(ByVal value As Integer)
                    m_Grid.RowTemplate.Height = value
                End Set
            End Property
        End Class

        Public Property ColumnInfo As String
            Get
                Return m_ColumnInfo
            End Get
            Set(ByVal value As String)
                m_ColumnInfo = value
                Columns.Clear()
                For Each info As String In value.Split(";"c)
                    Dim parts() As String = info.Split(","c)
                    Dim column As DataGridViewColumn
                    If parts.Length > 3 AndAlso parts(3) = "CheckBox" Then
                        column = New DataGridViewCheckBoxColumn With {.CellTemplate = New CheckCell, .ReadOnly = True}
                    Else
                        column = New DataGridViewTextBoxColumn With {.ReadOnly = True}
                    End If
                    column.Name = parts(0)
                    column.DataPropertyName = parts(0)
                    column.HeaderText = parts(1)
                    column.Width = CInt(parts(2))
                    Columns.Add(column)
                Next
            End Set
        End Property

        Public Property AllowEditing As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        ''' <summary>The data of a cell; row 0 and column 0 are the headers.</summary>
        Default Public Shadows ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return DirectCast(MyBase.Rows(row - 1).DataBoundItem, DataRowView)(Columns(col - 1).DataPropertyName)
            End Get
        End Property

        ''' <summary>Selects a range of cells; -1 clears the selection.</summary>
        Public Overloads Sub [Select](ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            ClearSelection()
            If row1 < 1 OrElse col1 < 1 Then Return
            For r As Integer = row1 To row2
                For c As Integer = col1 To col2
                    MyBase.Rows(r - 1).Cells(c - 1).Selected = True
                Next
            Next
        End Sub
    End Class

End Namespace
