' Stand-in for the SpreadsheetGear.Windows.Forms library (not served by any registry): the
' workbook view, a grid of a workbook's active sheet on a plain Windows Forms DataGridView, with
' one small tab button per sheet under it when there are several.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Linq
Imports System.Threading
Imports ClosedXML.Excel

Namespace SpreadsheetGear.Windows.Forms

    ''' <summary>Shows a workbook's active sheet as a grid: column letters, row numbers, cell text
    ''' and fill colours. Edits typed into the grid go into the cells.</summary>
    Public Class WorkbookView
        Inherits UserControl

        ''' <summary>Rows and columns shown at least, and shown past the used range.</summary>
        Private Const MinimumRows As Integer = 100
        Private Const MinimumColumns As Integer = 26
        Private Const ExtraRows As Integer = 20
        Private Const ExtraColumns As Integer = 5

        Private ReadOnly mGrid As New DataGridView
        Private ReadOnly mTabs As New FlowLayoutPanel
        Private ReadOnly mLock As New Object
        Private Shared ReadOnly ActiveTabFont As New Font(Control.DefaultFont, FontStyle.Bold)
        Private mWorkbook As IWorkbook
        Private mAllowEditCommands As Boolean = True

        ''' <summary>Designer settings, kept as set; there are no explorers or designer here.</summary>
        Public Property WorkbookSetState As String
        Public Property AllowRangeExplorer As Boolean = True
        Public Property AllowShapeExplorer As Boolean = True
        Public Property AllowWorkbookDesigner As Boolean = True
        Public Property AllowWorkbookExplorer As Boolean = True

        Public Sub New()
            With mGrid
                .Dock = DockStyle.Fill
                .VirtualMode = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeRows = False
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
                .RowHeadersWidth = 56
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                .BackgroundColor = SystemColors.Window
            End With
            With mTabs
                .Dock = DockStyle.Bottom
                .AutoSize = True
                .WrapContents = False
                .Padding = New Padding(0)
                .Visible = False
            End With
            AddHandler mGrid.CellValueNeeded, AddressOf Grid_CellValueNeeded
            AddHandler mGrid.CellValuePushed, AddressOf Grid_CellValuePushed
            AddHandler mGrid.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler mGrid.CellPainting, AddressOf Grid_CellPainting
            Controls.Add(mGrid)
            Controls.Add(mTabs)
            RefreshView()
        End Sub

        ''' <summary>False makes the grid read-only.</summary>
        Public Property AllowEditCommands As Boolean
            Get
                Return mAllowEditCommands
            End Get
            Set(ByVal Value As Boolean)
                mAllowEditCommands = Value
                RefreshView()
            End Set
        End Property

        ''' <summary>The workbook shown; Nothing shows an empty grid.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ActiveWorkbook As IWorkbook
            Get
                Return mWorkbook
            End Get
            Set(ByVal Value As IWorkbook)
                mWorkbook = Value
                RefreshView()
            End Set
        End Property

        ''' <summary>The smallest rectangle holding the selected cells of the shown sheet (A1 when
        ''' nothing is selected); Nothing when no workbook is shown.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property RangeSelection As IRange
            Get
                SyncLock mLock
                    Dim Sheet As IWorksheet = ShownSheet()
                    If Sheet Is Nothing Then Return Nothing
                    Dim Top As Integer = Integer.MaxValue, Left As Integer = Integer.MaxValue
                    Dim Bottom As Integer = -1, Right As Integer = -1
                    For Each Cell As DataGridViewCell In mGrid.SelectedCells
                        Top = Math.Min(Top, Cell.RowIndex)
                        Left = Math.Min(Left, Cell.ColumnIndex)
                        Bottom = Math.Max(Bottom, Cell.RowIndex)
                        Right = Math.Max(Right, Cell.ColumnIndex)
                    Next
                    If Bottom < 0 Then Return Sheet.Cells(0, 0)
                    Return New Range(DirectCast(Sheet, Worksheet), Top, Left, Bottom - Top + 1, Right - Left + 1)
                End SyncLock
            End Get
        End Property

        ''' <summary>Call before changing the shown workbook from code.</summary>
        Public Sub GetLock()
            Monitor.Enter(mLock)
        End Sub

        ''' <summary>Call after changing the shown workbook from code; redraws the grid from it.</summary>
        Public Sub ReleaseLock()
            Monitor.Exit(mLock)
            RefreshView()
        End Sub

        ''' <summary>The workbook's active sheet, Nothing when no workbook is shown.</summary>
        Private Function ShownSheet() As IWorksheet
            If mWorkbook Is Nothing Then Return Nothing
            Return mWorkbook.ActiveWorksheet
        End Function

        ''' <summary>Sizes the grid to the shown sheet's used range, sets it read-only or not and
        ''' lays out the sheet tabs, then repaints.</summary>
        Private Sub RefreshView()
            If InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf RefreshView))
                Return
            End If
            SyncLock mLock
                Dim Sheet As IWorksheet = ShownSheet()
                Dim Rows As Integer = MinimumRows
                Dim Columns As Integer = MinimumColumns
                If Sheet IsNot Nothing Then
                    Dim Used As IRange = Sheet.UsedRange
                    Rows = Math.Max(Rows, Used.RowCount + ExtraRows)
                    Columns = Math.Max(Columns, Used.ColumnCount + ExtraColumns)
                End If
                SizeGrid(Rows, Columns)
                mGrid.ReadOnly = Sheet Is Nothing OrElse Not mAllowEditCommands
                LayOutTabs()
            End SyncLock
            mGrid.Invalidate()
        End Sub

        ''' <summary>Adds or removes lettered columns and rows.</summary>
        Private Sub SizeGrid(ByVal Rows As Integer, ByVal Columns As Integer)
            While mGrid.Columns.Count > Columns
                mGrid.Columns.RemoveAt(mGrid.Columns.Count - 1)
            End While
            While mGrid.Columns.Count < Columns
                Dim Column As New DataGridViewTextBoxColumn With {
                    .HeaderText = XLHelper.GetColumnLetterFromNumber(mGrid.Columns.Count + 1),
                    .SortMode = DataGridViewColumnSortMode.NotSortable,
                    .FillWeight = 1,
                    .Width = 72}
                mGrid.Columns.Add(Column)
            End While
            If mGrid.RowCount <> Rows Then mGrid.RowCount = Rows
        End Sub

        ''' <summary>One small button per sheet, shown only when there are several.</summary>
        Private Sub LayOutTabs()
            mTabs.SuspendLayout()
            For Each Old As Control In mTabs.Controls.Cast(Of Control)().ToList()
                Old.Dispose()
            Next
            Dim Count As Integer = If(mWorkbook Is Nothing, 0, mWorkbook.Worksheets.Count)
            If Count > 1 Then
                Dim Active As IWorksheet = mWorkbook.ActiveWorksheet
                For Index As Integer = 0 To Count - 1
                    Dim Sheet As IWorksheet = mWorkbook.Worksheets(Index)
                    Dim Tab As New Button With {
                        .Text = Sheet.Name,
                        .Tag = Index,
                        .AutoSize = True,
                        .FlatStyle = FlatStyle.Flat,
                        .Margin = New Padding(0, 0, 2, 0),
                        .BackColor = If(Sheet Is Active, SystemColors.Window, SystemColors.Control)}
                    If Sheet Is Active Then Tab.Font = ActiveTabFont
                    AddHandler Tab.Click, AddressOf Tab_Click
                    mTabs.Controls.Add(Tab)
                Next
            End If
            mTabs.Visible = Count > 1
            mTabs.ResumeLayout()
        End Sub

        Private Sub Tab_Click(ByVal sender As Object, ByVal e As EventArgs)
            SyncLock mLock
                If mWorkbook Is Nothing Then Return
                Dim Index As Integer = CInt(DirectCast(sender, Button).Tag)
                If Index < mWorkbook.Worksheets.Count Then mWorkbook.Worksheets(Index).Select()
            End SyncLock
            RefreshView()
        End Sub

        Private Sub Grid_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            SyncLock mLock
                Dim Sheet As IWorksheet = ShownSheet()
                e.Value = If(Sheet Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0,
                             "", Sheet.Cells(e.RowIndex, e.ColumnIndex).Text)
            End SyncLock
        End Sub

        ''' <summary>Draws the row numbers in the row headers (in place of the current-row mark).</summary>
        Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
            If e.ColumnIndex <> -1 OrElse e.RowIndex < 0 Then Return
            e.PaintBackground(e.ClipBounds, False)
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(CultureInfo.InvariantCulture), e.CellStyle.Font,
                                  e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            e.Handled = True
        End Sub

        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            SyncLock mLock
                Dim Sheet As IWorksheet = ShownSheet()
                If Sheet Is Nothing Then Return
                Dim Cell As IRange = Sheet.Cells(e.RowIndex, e.ColumnIndex)
                Dim Fill As Color = Cell.Interior.Color
                If Not Fill.IsEmpty Then e.CellStyle.BackColor = Fill
                If TypeOf Cell.Value Is Double Then e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End SyncLock
        End Sub

        ''' <summary>Puts what the user typed into the cell: a number, TRUE or FALSE, text, or
        ''' nothing to clear it.</summary>
        Private Sub Grid_CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            If Not mAllowEditCommands Then Return
            SyncLock mLock
                Dim Sheet As IWorksheet = ShownSheet()
                If Sheet Is Nothing Then Return
                Dim Typed As String = If(e.Value Is Nothing, "", e.Value.ToString()).Trim()
                Dim Number As Double
                Dim Entry As Object = Typed
                If Double.TryParse(Typed, NumberStyles.Float Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, Number) Then
                    Entry = Number
                ElseIf String.Equals(Typed, "TRUE", StringComparison.OrdinalIgnoreCase) Then
                    Entry = True
                ElseIf String.Equals(Typed, "FALSE", StringComparison.OrdinalIgnoreCase) Then
                    Entry = False
                End If
                Sheet.Cells(e.RowIndex, e.ColumnIndex).Value = Entry
            End SyncLock
            ' Grows the grid past the used range once the edit is over.
            BeginInvoke(New MethodInvoker(AddressOf RefreshView))
        End Sub
    End Class

End Namespace
