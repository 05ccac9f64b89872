' Stand-in for the SpreadsheetGear library (not served by any registry): workbooks, worksheets
' and cell ranges. The workbook work is handed on to ClosedXML. Rows and columns are 0-based
' here, as in SpreadsheetGear; ClosedXML counts from 1.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports ClosedXML.Excel

Namespace SpreadsheetGear

    ''' <summary>Makes and opens workbooks.</summary>
    Public NotInheritable Class Factory

        Private Sub New()
        End Sub

        ''' <summary>A new workbook with one sheet named "Sheet1".</summary>
        Public Shared Function GetWorkbook() As IWorkbook
            Dim Book As New XLWorkbook()
            Book.AddWorksheet("Sheet1")
            Return New Workbook(Book, "")
        End Function

        ''' <summary>Opens an .xlsx file; throws when it can't.</summary>
        Public Shared Function GetWorkbook(ByVal FileName As String) As IWorkbook
            Dim FullName As String = Path.GetFullPath(FileName)
            Return New Workbook(New XLWorkbook(FullName), FullName)
        End Function

    End Class

    ''' <summary>The file formats a workbook can be saved in.</summary>
    Public Enum FileFormat
        ''' <summary>An Excel .xlsx file.</summary>
        OpenXMLWorkbook
    End Enum

    ''' <summary>A workbook: its sheets, its file name, saving and closing.</summary>
    Public Interface IWorkbook
        ReadOnly Property Worksheets As IWorksheets
        ''' <summary>The first sheet until another is selected.</summary>
        ReadOnly Property ActiveWorksheet As IWorksheet
        ''' <summary>The file it was opened from or saved to, else "".</summary>
        ReadOnly Property FullName As String
        Sub SaveAs(ByVal FileName As String, ByVal Format As FileFormat)
        Sub Close()
    End Interface

    ''' <summary>The sheets of a workbook, in tab order.</summary>
    Public Interface IWorksheets
        ReadOnly Property Count As Integer
        ''' <summary>The sheet at a 0-based position.</summary>
        Default ReadOnly Property Item(ByVal Index As Integer) As IWorksheet
        ''' <summary>The sheet with this name (any case), Nothing when absent.</summary>
        Default ReadOnly Property Item(ByVal Name As String) As IWorksheet
        ''' <summary>Appends a sheet named "SheetN".</summary>
        Function Add() As IWorksheet
    End Interface

    ''' <summary>One sheet of a workbook.</summary>
    Public Interface IWorksheet
        Property Name As String
        ''' <summary>The 0-based position of the sheet in its workbook.</summary>
        ReadOnly Property Index As Integer
        ReadOnly Property Workbook As IWorkbook
        ''' <summary>The whole sheet.</summary>
        ReadOnly Property Cells As IRange
        ''' <summary>From A1 to the last used cell (A1 alone on an empty sheet).</summary>
        ReadOnly Property UsedRange As IRange
        ''' <summary>Makes this sheet the workbook's ActiveWorksheet.</summary>
        Sub [Select]()
    End Interface

    ''' <summary>A rectangle of cells on one sheet.</summary>
    Public Interface IRange
        ''' <summary>One cell, relative to this range's top-left cell.</summary>
        Default ReadOnly Property Item(ByVal Row As Integer, ByVal Column As Integer) As IRange
        ''' <summary>"B3" or "A1:C4" on this range's sheet.</summary>
        Default ReadOnly Property Item(ByVal Address As String) As IRange
        ''' <summary>Double for numbers (dates too), String for text, Boolean, Nothing when empty,
        ''' of the top-left cell. Setting sets every cell; Nothing or "" clears them.</summary>
        Property Value As Object
        ''' <summary>The top-left cell's value as shown, "" when empty.</summary>
        ReadOnly Property Text As String
        ReadOnly Property Row As Integer
        ReadOnly Property Column As Integer
        ReadOnly Property RowCount As Integer
        ReadOnly Property ColumnCount As Integer
        ''' <summary>Absolute, e.g. "$A$1:$C$4" ("$B$3" for one cell).</summary>
        ReadOnly Property Address As String
        ReadOnly Property Worksheet As IWorksheet
        ReadOnly Property Interior As IInterior
        ReadOnly Property Font As IFont
    End Interface

    ''' <summary>The fill of a range's cells.</summary>
    Public Interface IInterior
        ''' <summary>Sets the fill of every cell (Color.Empty clears it); gets the top-left cell's
        ''' fill, Color.Empty when it has none.</summary>
        Property Color As System.Drawing.Color
    End Interface

    ''' <summary>The font of a range's cells.</summary>
    Public Interface IFont
        ''' <summary>Sets every cell; gets the top-left cell's.</summary>
        Property Bold As Boolean
    End Interface

    ''' <summary>A ClosedXML workbook behind IWorkbook.</summary>
    Friend NotInheritable Class Workbook
        Implements IWorkbook

        Friend ReadOnly Book As XLWorkbook
        Private ReadOnly mSheets As Worksheets
        Private ReadOnly mWrappers As New Dictionary(Of IXLWorksheet, Worksheet)
        Private mActive As Worksheet
        Private mFullName As String

        Friend Sub New(ByVal Book As XLWorkbook, ByVal FullName As String)
            Me.Book = Book
            mFullName = FullName
            mSheets = New Worksheets(Me)
        End Sub

        ''' <summary>The one wrapper of a ClosedXML sheet of this workbook.</summary>
        Friend Function SheetOf(ByVal Sheet As IXLWorksheet) As Worksheet
            Dim Wrapper As Worksheet = Nothing
            If Not mWrappers.TryGetValue(Sheet, Wrapper) Then
                Wrapper = New Worksheet(Me, Sheet)
                mWrappers.Add(Sheet, Wrapper)
            End If
            Return Wrapper
        End Function

        Friend Sub SetActive(ByVal Sheet As Worksheet)
            mActive = Sheet
        End Sub

        Public ReadOnly Property Worksheets As IWorksheets Implements IWorkbook.Worksheets
            Get
                Return mSheets
            End Get
        End Property

        Public ReadOnly Property ActiveWorksheet As IWorksheet Implements IWorkbook.ActiveWorksheet
            Get
                If mActive Is Nothing OrElse Not Book.Worksheets.Contains(mActive.Xl.Name) Then
                    If Book.Worksheets.Count = 0 Then Return Nothing
                    mActive = SheetOf(Book.Worksheet(1))
                End If
                Return mActive
            End Get
        End Property

        Public ReadOnly Property FullName As String Implements IWorkbook.FullName
            Get
                Return mFullName
            End Get
        End Property

        Public Sub SaveAs(ByVal FileName As String, ByVal Format As FileFormat) Implements IWorkbook.SaveAs
            Dim Target As String = Path.GetFullPath(FileName)
            Book.SaveAs(Target)
            mFullName = Target
        End Sub

        Public Sub Close() Implements IWorkbook.Close
            Book.Dispose()
        End Sub
    End Class

    ''' <summary>The sheets of a Workbook.</summary>
    Friend NotInheritable Class Worksheets
        Implements IWorksheets

        Private ReadOnly mBook As Workbook

        Friend Sub New(ByVal Book As Workbook)
            mBook = Book
        End Sub

        Public ReadOnly Property Count As Integer Implements IWorksheets.Count
            Get
                Return mBook.Book.Worksheets.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As IWorksheet Implements IWorksheets.Item
            Get
                If Index < 0 OrElse Index >= Count Then Throw New ArgumentOutOfRangeException(NameOf(Index))
                Return mBook.SheetOf(mBook.Book.Worksheet(Index + 1))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Name As String) As IWorksheet Implements IWorksheets.Item
            Get
                Dim Sheet As IXLWorksheet = Nothing
                If Name Is Nothing OrElse Not mBook.Book.Worksheets.TryGetWorksheet(Name, Sheet) Then Return Nothing
                Return mBook.SheetOf(Sheet)
            End Get
        End Property

        Public Function Add() As IWorksheet Implements IWorksheets.Add
            Dim Number As Integer = Count + 1
            While mBook.Book.Worksheets.Contains("Sheet" & Number)
                Number += 1
            End While
            Return mBook.SheetOf(mBook.Book.Worksheets.Add("Sheet" & Number))
        End Function
    End Class

    ''' <summary>A ClosedXML sheet behind IWorksheet.</summary>
    Friend NotInheritable Class Worksheet
        Implements IWorksheet

        ''' <summary>The rows and columns of a sheet.</summary>
        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384

        Private ReadOnly mBook As Workbook
        Friend ReadOnly Xl As IXLWorksheet

        Friend Sub New(ByVal Book As Workbook, ByVal Sheet As IXLWorksheet)
            mBook = Book
            Xl = Sheet
        End Sub

        Public Property Name As String Implements IWorksheet.Name
            Get
                Return Xl.Name
            End Get
            Set(ByVal Value As String)
                Xl.Name = Value
            End Set
        End Property

        Public ReadOnly Property Index As Integer Implements IWorksheet.Index
            Get
                Return Xl.Position - 1
            End Get
        End Property

        Public ReadOnly Property Workbook As IWorkbook Implements IWorksheet.Workbook
            Get
                Return mBook
            End Get
        End Property

        Public ReadOnly Property Cells As IRange Implements IWorksheet.Cells
            Get
                Return New Range(Me, 0, 0, MaxRows, MaxColumns)
            End Get
        End Property

        Public ReadOnly Property UsedRange As IRange Implements IWorksheet.UsedRange
            Get
                Dim Used As XLCellsUsedOptions = XLCellsUsedOptions.Contents Or XLCellsUsedOptions.NormalFormats
                Dim LastRow As IXLRow = Xl.LastRowUsed(Used)
                Dim LastColumn As IXLColumn = Xl.LastColumnUsed(Used)
                Dim Rows As Integer = If(LastRow Is Nothing, 1, LastRow.RowNumber())
                Dim Columns As Integer = If(LastColumn Is Nothing, 1, LastColumn.ColumnNumber())
                Return New Range(Me, 0, 0, Rows, Columns)
            End Get
        End Property

        Public Sub [Select]() Implements IWorksheet.Select
            mBook.SetActive(Me)
        End Sub
    End Class

    ''' <summary>A rectangle of cells of a Worksheet: 0-based top-left cell and size.</summary>
    Friend NotInheritable Class Range
        Implements IRange, IInterior, IFont

        Private Shared ReadOnly AddressPattern As New Regex(
            "^\$?([A-Za-z]{1,3})\$?([0-9]{1,7})(?::\$?([A-Za-z]{1,3})\$?([0-9]{1,7}))?$")

        Private ReadOnly mSheet As Worksheet
        Private ReadOnly mRow, mColumn, mRowCount, mColumnCount As Integer

        Friend Sub New(ByVal Sheet As Worksheet, ByVal Row As Integer, ByVal Column As Integer,
                       ByVal RowCount As Integer, ByVal ColumnCount As Integer)
            If Row < 0 OrElse Row + RowCount > Global.SpreadsheetGear.Worksheet.MaxRows OrElse RowCount < 1 Then
                Throw New ArgumentOutOfRangeException(NameOf(Row))
            End If
            If Column < 0 OrElse Column + ColumnCount > Global.SpreadsheetGear.Worksheet.MaxColumns OrElse ColumnCount < 1 Then
                Throw New ArgumentOutOfRangeException(NameOf(Column))
            End If
            mSheet = Sheet
            mRow = Row
            mColumn = Column
            mRowCount = RowCount
            mColumnCount = ColumnCount
        End Sub

        ''' <summary>The ClosedXML cell at the top left.</summary>
        Private ReadOnly Property TopLeft As IXLCell
            Get
                Return mSheet.Xl.Cell(mRow + 1, mColumn + 1)
            End Get
        End Property

        ''' <summary>The ClosedXML range of all the cells.</summary>
        Private ReadOnly Property XlRange As IXLRange
            Get
                Return mSheet.Xl.Range(mRow + 1, mColumn + 1, mRow + mRowCount, mColumn + mColumnCount)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Row As Integer, ByVal Column As Integer) As IRange Implements IRange.Item
            Get
                Return New Range(mSheet, mRow + Row, mColumn + Column, 1, 1)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Address As String) As IRange Implements IRange.Item
            Get
                Dim Found As Match = AddressPattern.Match(If(Address, "").Trim())
                If Not Found.Success Then Throw New ArgumentException("Not a cell or range address: " & Address, NameOf(Address))
                Dim Row1 As Integer = Integer.Parse(Found.Groups(2).Value, CultureInfo.InvariantCulture) - 1
                Dim Column1 As Integer = XLHelper.GetColumnNumberFromLetter(Found.Groups(1).Value.ToUpperInvariant()) - 1
                Dim Row2 As Integer = Row1
                Dim Column2 As Integer = Column1
                If Found.Groups(3).Success Then
                    Row2 = Integer.Parse(Found.Groups(4).Value, CultureInfo.InvariantCulture) - 1
                    Column2 = XLHelper.GetColumnNumberFromLetter(Found.Groups(3).Value.ToUpperInvariant()) - 1
                End If
                Return New Range(mSheet, Math.Min(Row1, Row2), Math.Min(Column1, Column2),
                                 Math.Abs(Row2 - Row1) + 1, Math.Abs(Column2 - Column1) + 1)
            End Get
        End Property

        Public Property Value As Object Implements IRange.Value
            Get
                Dim CellValue As XLCellValue = TopLeft.Value
                If CellValue.IsBlank Then Return Nothing
                If CellValue.IsUnifiedNumber Then Return CellValue.GetUnifiedNumber()
                If CellValue.IsBoolean Then Return CellValue.GetBoolean()
                If CellValue.IsText Then Return CellValue.GetText()
                Return CellValue.ToString(CultureInfo.CurrentCulture)
            End Get
            Set(ByVal NewValue As Object)
                If NewValue Is Nothing OrElse (TypeOf NewValue Is String AndAlso CStr(NewValue).Length = 0) Then
                    XlRange.Clear(XLClearOptions.Contents)
                Else
                    XlRange.Value = ToCellValue(NewValue)
                End If
            End Set
        End Property

        ''' <summary>A .NET value as a ClosedXML cell value: numbers as numbers, anything else
        ''' that is not Boolean or a date as text.</summary>
        Private Shared Function ToCellValue(ByVal NewValue As Object) As XLCellValue
            Select Case Type.GetTypeCode(NewValue.GetType())
                Case TypeCode.Boolean
                    Return CBool(NewValue)
                Case TypeCode.DateTime
                    Return CDate(NewValue)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return Convert.ToDouble(NewValue, CultureInfo.InvariantCulture)
                Case Else
                    Return Convert.ToString(NewValue, CultureInfo.CurrentCulture)
            End Select
        End Function

        Public ReadOnly Property Text As String Implements IRange.Text
            Get
                Return TopLeft.GetFormattedString(CultureInfo.CurrentCulture)
            End Get
        End Property

        Public ReadOnly Property Row As Integer Implements IRange.Row
            Get
                Return mRow
            End Get
        End Property

        Public ReadOnly Property Column As Integer Implements IRange.Column
            Get
                Return mColumn
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer Implements IRange.RowCount
            Get
                Return mRowCount
            End Get
        End Property

        Public ReadOnly Property ColumnCount As Integer Implements IRange.ColumnCount
            Get
                Return mColumnCount
            End Get
        End Property

        Public ReadOnly Property Address As String Implements IRange.Address
            Get
                Dim First As String = CellAddress(mRow, mColumn)
                If mRowCount = 1 AndAlso mColumnCount = 1 Then Return First
                Return First & ":" & CellAddress(mRow + mRowCount - 1, mColumn + mColumnCount - 1)
            End Get
        End Property

        ''' <summary>"$B$3" for the 0-based row 2 and column 1.</summary>
        Private Shared Function CellAddress(ByVal Row As Integer, ByVal Column As Integer) As String
            Return "$" & XLHelper.GetColumnLetterFromNumber(Column + 1) & "$" & (Row + 1).ToString(CultureInfo.InvariantCulture)
        End Function

        Public ReadOnly Property Worksheet As IWorksheet Implements IRange.Worksheet
            Get
                Return mSheet
            End Get
        End Property

        Public ReadOnly Property Interior As IInterior Implements IRange.Interior
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Font As IFont Implements IRange.Font
            Get
                Return Me
            End Get
        End Property

        Private Property Color As System.Drawing.Color Implements IInterior.Color
            Get
                Dim Fill As IXLFill = TopLeft.Style.Fill
                If Fill.PatternType = XLFillPatternValues.None Then Return System.Drawing.Color.Empty
                Return ToColor(Fill.BackgroundColor)
            End Get
            Set(ByVal NewColor As System.Drawing.Color)
                Dim Fill As IXLFill = XlRange.Style.Fill
                If NewColor.IsEmpty OrElse NewColor.A = 0 Then
                    Fill.PatternType = XLFillPatternValues.None
                Else
                    Fill.PatternType = XLFillPatternValues.Solid
                    Fill.BackgroundColor = XLColor.FromArgb(NewColor.ToArgb())
                End If
            End Set
        End Property

        ''' <summary>A ClosedXML colour as an ARGB colour; a theme colour is looked up in the
        ''' workbook's theme (its tint is not applied); Color.Empty when it has no value.</summary>
        Private Function ToColor(ByVal Source As XLColor) As System.Drawing.Color
            If Source Is Nothing OrElse Not Source.HasValue Then Return System.Drawing.Color.Empty
            Try
                If Source.ColorType = XLColorType.Theme Then
                    Source = mSheet.Xl.Workbook.Theme.ResolveThemeColor(Source.ThemeColor)
                End If
                Return System.Drawing.Color.FromArgb(Source.Color.ToArgb())
            Catch Ex As Exception When TypeOf Ex Is InvalidOperationException OrElse TypeOf Ex Is ArgumentException _
                OrElse TypeOf Ex Is KeyNotFoundException
                Return System.Drawing.Color.Empty
            End Try
        End Function

        Private Property Bold As Boolean Implements IFont.Bold
            Get
                Return TopLeft.Style.Font.Bold
            End Get
            Set(ByVal NewBold As Boolean)
                XlRange.Style.Font.Bold = NewBold
            End Set
        End Property
    End Class

End Namespace
