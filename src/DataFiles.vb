''' <summary>Reading and writing the instrument's data files (.dfd and .dfl).</summary>
Public Module DataFiles

    ''' <summary>Loads a data file into PCDataFile(Slot); a Slot of -2 takes the next free slot.</summary>
    Public Sub ReadDatafromFile(ByVal FileName As String, ByVal Slot As Integer)
    End Sub

    ''' <summary>Appends one panel or alog record to FileName.</summary>
    Public Sub SaveToTextFile(ByVal Record As DFDType, ByVal Kind As SNames, ByVal FileName As String)
    End Sub

    ''' <summary>Appends one B-scan record to FileName.</summary>
    Public Sub SaveBScanToTextFile(ByVal Record As T_BScanStore, ByVal FileName As String)
    End Sub

End Module

Public Module Utils

    ''' <summary>Deletes FileName if it exists, so that records appended after start a new file.</summary>
    Public Sub RemoveOldFile(ByVal FileName As String)
        If System.IO.File.Exists(FileName) Then System.IO.File.Delete(FileName)
    End Sub

End Module
