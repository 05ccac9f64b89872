' Stand-in for the SpreadsheetGear library (not served by any registry). The workbook work is
' handed on to ClosedXML.
Namespace SpreadsheetGear

    Public Interface IWorkbook
    End Interface

End Namespace

Namespace SpreadsheetGear.Windows.Forms

    ''' <summary>Shows a workbook's active sheet as a grid.</summary>
    Public Class WorkbookView
        Inherits DataGridView

        Public Property WorkbookSetState As String
        Public Property AllowEditCommands As Boolean = True
        Public Property AllowRangeExplorer As Boolean = True
        Public Property AllowShapeExplorer As Boolean = True
        Public Property AllowWorkbookDesigner As Boolean = True
        Public Property AllowWorkbookExplorer As Boolean = True
    End Class

End Namespace
