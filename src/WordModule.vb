''' <summary>Word reports of a record: its A-scan picture, settings and notes.</summary>
Public Module WordModule

    Public Sub Export_Alog(ByVal Report As DFDType, ByVal Quiet As Boolean)
    End Sub

    Public Sub Create_WordDocument(ByVal Quiet As Boolean)
    End Sub

    Public Sub ShowDocument()
    End Sub

    Public Sub SaveDocument()
    End Sub

    Public Sub QuickPrintDocument(ByVal Report As DFDType, ByVal PrintType As Integer)
    End Sub

End Module
