' Stand-in for the ComponentOne C1FlexGrid library (not served by any registry): a grid of
' text cells. As in C1FlexGrid, row 0 and column 0 are the fixed header row and column, so
' Item(0, c) is a column caption, Item(r, 0) a row caption and Item(r, c) from 1 on a cell.
Namespace C1.Win.C1FlexGrid

    ''' <summary>The grid's cell styles, kept as the text they are given.</summary>
    Public Class CellStyleCollection
        Public ReadOnly Property Definition As String
        Public Sub New(ByVal definition As String)
            Me.Definition = definition
        End Sub
    End Class

    ''' <summary>The rows or the columns of the grid; Count includes the fixed one.</summary>
    Public Class RowColCollection
        Private ReadOnly m_Grid As DataGridView
        Private ReadOnly m_Rows As Boolean

        Friend Sub New(ByVal grid As DataGridView, ByVal rows As Boolean)
            m_Grid = grid
            m_Rows = rows
        End Sub

        Public Property Count As Integer
            Get
                Return If(m_Rows, m_Grid.RowCount, m_Grid.ColumnCount) + 1
            End Get
            Set(ByVal value As Integer)
                If m_Rows Then
                    m_Grid.RowCount = Math.Max(value - 1, 0)
                Else
                    Do While m_Grid.ColumnCount < value - 1
                        m_Grid.Columns.Add("C" & m_Grid.ColumnCount, "")
                    Loop
                    Do While m_Grid.ColumnCount > Math.Max(value - 1, 0)
                        m_Grid.Columns.RemoveAt(m_Grid.ColumnCount - 1)
                    Loop
                End If
            End Set
        End Property
    End Class

    Public Class C1FlexGrid
        Inherits DataGridView
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
            AllowUserToAddRows = False
            Rows = New RowColCollection(Me, True)
            Cols = New RowColCollection(Me, False)
        End Sub

        Public Property Styles As CellStyleCollection
        Public Shadows ReadOnly Property Rows As RowColCollection
        Public ReadOnly Property Cols As RowColCollection

        Default Public Overloads Property Item(ByVal Row As Integer, ByVal Col As Integer) As Object
            Get
                If Row = 0 AndAlso Col > 0 Then Return Columns(Col - 1).HeaderText
                If Col = 0 AndAlso Row > 0 Then Return MyBase.Rows(Row - 1).HeaderCell.Value
                Return MyBase.Rows(Row - 1).Cells(Col - 1).Value
            End Get
            Set(ByVal value As Object)
                If Row = 0 AndAlso Col > 0 Then
                    Columns(Col - 1).HeaderText = CStr(value)
                ElseIf Col = 0 AndAlso Row > 0 Then
                    MyBase.Rows(Row - 1).HeaderCell.Value = CStr(value)
                Else
                    MyBase.Rows(Row - 1).Cells(Col - 1).Value = value
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
