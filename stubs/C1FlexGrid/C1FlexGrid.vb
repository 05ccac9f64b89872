' Stand-in for the ComponentOne C1FlexGrid library (not served by any registry): a grid of
' text cells. As in C1FlexGrid, row 0 and column 0 are the fixed header row and column, so
' Item(0, c) is a column caption, Item(r, 0) a row caption and Item(r, c) from 1 on a cell.
' Custom cell styles draw their fill colour only.
Imports System.Collections.Generic

Namespace C1.Win.C1FlexGrid

    ''' <summary>A named look for cells; only its fill colour is drawn here.</summary>
    Public Class CellStyle
        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
        ''' <summary>The cells' fill; Color.Empty leaves the grid's own.</summary>
        Public Property BackColor As Color = Color.Empty
    End Class

    ''' <summary>The grid's cell styles by name; a definition a designer gives is kept as its text.</summary>
    Public Class CellStyleCollection
        Private ReadOnly m_Styles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Definition As String

        Public Sub New(ByVal definition As String)
            Me.Definition = definition
        End Sub

        ''' <summary>Adds a style named name and returns it (the one there is when the name is taken).</summary>
        Public Function Add(ByVal name As String) As CellStyle
            If Not m_Styles.ContainsKey(name) Then m_Styles.Add(name, New CellStyle(name))
            Return m_Styles(name)
        End Function

        ''' <summary>The style named name, Nothing when there is none.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As CellStyle
            Get
                Dim Style As CellStyle = Nothing
                m_Styles.TryGetValue(name, Style)
                Return Style
            End Get
        End Property
    End Class

    ''' <summary>When the selected cells are drawn highlighted.</summary>
    Public Enum HighLightEnum
        Never
        Always
        WithFocus
    End Enum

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

        Private m_HighLight As HighLightEnum = HighLightEnum.Always

        Public Sub New()
            AllowUserToAddRows = False
            Rows = New RowColCollection(Me, True)
            Cols = New RowColCollection(Me, False)
            Styles = New CellStyleCollection("")
            _MouseRow = -1
            _MouseCol = -1
        End Sub

        Public Property Styles As CellStyleCollection
        Public Shadows ReadOnly Property Rows As RowColCollection
        Public ReadOnly Property Cols As RowColCollection

        ''' <summary>False stops the user typing into the cells.</summary>
        Public Property AllowEditing As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        Public Property HighLight As HighLightEnum
            Get
                Return m_HighLight
            End Get
            Set(ByVal value As HighLightEnum)
                m_HighLight = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The row under the mouse pointer (0 the fixed row), -1 when it is over no cell.</summary>
        Public ReadOnly Property MouseRow As Integer
        ''' <summary>The column under the mouse pointer (0 the fixed column), -1 when it is over no cell.</summary>
        Public ReadOnly Property MouseCol As Integer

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

        ''' <summary>Gives a cell a custom style; Nothing gives it back the grid's own look.</summary>
        Public Sub SetCellStyle(ByVal row As Integer, ByVal col As Integer, ByVal newStyle As CellStyle)
            CellAt(row, col).Tag = newStyle
            Invalidate()
        End Sub

        ''' <summary>The custom style of a cell, Nothing when it has none.</summary>
        Public Function GetCellStyle(ByVal row As Integer, ByVal col As Integer) As CellStyle
            Return TryCast(CellAt(row, col).Tag, CellStyle)
        End Function

        ''' <summary>Where a cell is drawn, in the grid's client coordinates.</summary>
        Public Function GetCellRect(ByVal row As Integer, ByVal col As Integer) As Rectangle
            Return GetCellDisplayRectangle(col - 1, row - 1, False)
        End Function

        ''' <summary>Sizes every column, the fixed one too, to its contents.</summary>
        Public Sub AutoSizeCols()
            AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
        End Sub

        ''' <summary>The cell at a grid row and column, the fixed ones being the headers.</summary>
        Private Function CellAt(ByVal row As Integer, ByVal col As Integer) As DataGridViewCell
            If row = 0 AndAlso col = 0 Then Return TopLeftHeaderCell
            If row = 0 Then Return Columns(col - 1).HeaderCell
            If col = 0 Then Return MyBase.Rows(row - 1).HeaderCell
            Return MyBase.Rows(row - 1).Cells(col - 1)
        End Function

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            Dim Style As CellStyle = GetCellStyle(e.RowIndex + 1, e.ColumnIndex + 1)
            If Style IsNot Nothing AndAlso Not Style.BackColor.IsEmpty Then e.CellStyle.BackColor = Style.BackColor
            If m_HighLight = HighLightEnum.Never OrElse (m_HighLight = HighLightEnum.WithFocus AndAlso Not Focused) Then
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
                e.CellStyle.SelectionForeColor = e.CellStyle.ForeColor
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        ''' <summary>Draws the fixed column's captions, with no current-row mark over them.</summary>
        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            If e.Handled OrElse e.ColumnIndex <> -1 OrElse e.RowIndex < 0 Then Return
            e.PaintBackground(e.ClipBounds, False)
            TextRenderer.DrawText(e.Graphics, CStr(MyBase.Rows(e.RowIndex).HeaderCell.Value), e.CellStyle.Font, e.CellBounds,
                                  e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            e.Handled = True
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim Hit As HitTestInfo = HitTest(e.X, e.Y)
            Dim Over As Boolean = Hit.Type <> DataGridViewHitTestType.None
            _MouseRow = If(Over, Hit.RowIndex + 1, -1)
            _MouseCol = If(Over, Hit.ColumnIndex + 1, -1)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            _MouseRow = -1
            _MouseCol = -1
            MyBase.OnMouseLeave(e)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
