''' <summary>Talking to the instrument over its serial port.</summary>
Public Module Comms

    Public Download_ProgressBar As ProgressBar
    Public Quickdownload_Progress As ProgressBar
    Public Transfer_ProgressBar As ProgressBar

    ''' <summary>Sends a command with its data and returns the instrument's reply.</summary>
    Public Function write_com(ByVal Command As String, ByVal Data As String, ByVal Binary As Boolean, ByVal LongWait As Boolean,
                              ByVal Length As Long, ByVal NoReply As Boolean, ByVal Terminator As String) As String
        Return ""
    End Function

    Public Sub Close_Comms(ByVal ShowMessage As Boolean)
    End Sub

    ''' <summary>Downloads alogs First to Last into PCDataFile(0); Current takes the current settings.</summary>
    Public Sub Get_Alog(ByVal First As Integer, ByVal Last As Integer, ByVal Current As Boolean)
    End Sub

    Public Sub Set_ProgressBar(ByVal Value As Integer)
    End Sub

End Module
