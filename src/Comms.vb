''' <summary>
''' Talking to the instrument over its serial port (115200 baud, 8 data bits, no parity, one stop
''' bit, ASCII). A command is its three letters, then its data, then CR. The instrument answers
''' with lines, each ended by CR, and a last line "END": "ACK" or "NAK" for a plain command, or
''' what was asked for, such as a store as one record in the data-file format of DataFiles.
''' </summary>
Public Module Comms

    ''' <summary>The bar that downloads move on: Transfer_ProgressBar, or Quickdownload_Progress for the current settings.</summary>
    Public Download_ProgressBar As ProgressBar
    ''' <summary>The bar of the status window, Frm_Communications.</summary>
    Public Quickdownload_Progress As ProgressBar
    ''' <summary>The bar of the transfer screen, Frm_TransferView.</summary>
    Public Transfer_ProgressBar As ProgressBar

    ''' <summary>How long a reply may stay silent, in milliseconds, before write_com gives up.</summary>
    Private Const ReplyTimeout As Integer = 3000
    Private Const LongReplyTimeout As Integer = 10000

    Private Port As System.IO.Ports.SerialPort
    Private ProgressCount As Integer

    ''' <summary>Opens the instrument's port, closing any port open before; False when it cannot be opened.</summary>
    Public Function Open_Comms(ByVal PortName As String) As Boolean
        Close_Comms(False)
        Try
            Port = New System.IO.Ports.SerialPort(PortName, 115200, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One)
            Port.Open()
            Return True
        Catch
            Port = Nothing
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends Command, then Data, then Terminator, and returns the reply: its lines before the END
    ''' line, joined with vbCrLf. Returns "" when no port is open, when NoReply is set (nothing is
    ''' read) and when the reply stays silent for 3 seconds (10 with LongWait, for long replies).
    ''' Binary and Length are not used: every reply is text that ends with its END line.
    ''' </summary>
    Public Function write_com(ByVal Command As String, ByVal Data As String, ByVal Binary As Boolean, ByVal LongWait As Boolean,
                              ByVal Length As Long, ByVal NoReply As Boolean, ByVal Terminator As String) As String
        Dim Reply As New System.Text.StringBuilder
        Dim Buffer(4095) As Byte
        Dim Count As Integer

        If Port Is Nothing OrElse Not Port.IsOpen Then Return ""
        Try
            ' What is left of an earlier reply that timed out is not taken for this one.
            Port.DiscardInBuffer()
            Port.Write(Command & Data & Terminator)
            If NoReply Then Return ""
            Port.ReadTimeout = If(LongWait, LongReplyTimeout, ReplyTimeout)
            Do
                Count = Port.Read(Buffer, 0, Buffer.Length)
                Reply.Append(System.Text.Encoding.ASCII.GetString(Buffer, 0, Count))
            Loop Until Reply.ToString() = "END" & vbCr OrElse Reply.ToString().EndsWith(vbCr & "END" & vbCr)
        Catch
            Return ""
        End Try
        Return Reply.ToString().Substring(0, Reply.Length - 4).TrimEnd(ControlChars.Cr).Replace(vbCr, vbCrLf)
    End Function

    ''' <summary>Closes the instrument's port and marks the instrument not connected; ShowMessage says so to the user.</summary>
    Public Sub Close_Comms(ByVal ShowMessage As Boolean)
        If Port IsNot Nothing Then
            Try
                Port.Close()
            Catch
                ' The port may already be gone with the instrument.
            End Try
            Port = Nothing
        End If
        Frm_MainContainer.Set_DFDConnected_State(False)
        If ShowMessage Then MsgBox(My.Resources.RS_Disconnect, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Downloads alogs First to Last into Alogs and PCDataFile(0); Current takes the instrument's
    ''' current settings into PCDataFile(0).Alogs(1) instead. Throws when a record does not come.
    ''' </summary>
    Public Sub Get_Alog(ByVal First As Integer, ByVal Last As Integer, ByVal Current As Boolean)
        If Current Then
            PCDataFile(0).Alogs(1) = RecordFromText(Download_Store("CUR", 0))
        Else
            For Index As Integer = First To Last
                Alogs(Index) = RecordFromText(Download_Store("GAL", Index))
                PCDataFile(0).Alogs(Index) = Copy_DFDType_Structure(Alogs(Index))
            Next
        End If
    End Sub

    ''' <summary>
    ''' The record the instrument sends for Command ("CUR", or "GPN", "GAL" or "GBS" with the
    ''' 1-based Index of a panel, alog or B-scan), as text; each moves the progress bar on by one.
    ''' Throws when no record comes.
    ''' </summary>
    Public Function Download_Store(ByVal Command As String, ByVal Index As Integer) As String
        Dim Reply As String = write_com(Command, If(Index > 0, CStr(Index), ""), False, False, 0, False, vbCr)
        If Not Reply.StartsWith("[") Then Throw New System.IO.IOException(My.Resources.RS_CommError)
        Set_ProgressBar(ProgressCount + 1)
        Return Reply
    End Function

    ''' <summary>
    ''' Shows Value records done on Download_ProgressBar, whose Maximum is set by the screen that
    ''' starts the transfer; each record downloaded after moves it on by one.
    ''' </summary>
    Public Sub Set_ProgressBar(ByVal Value As Integer)
        ProgressCount = Value
        If Download_ProgressBar IsNot Nothing Then
            Download_ProgressBar.Value = Math.Max(0, Math.Min(Value, Download_ProgressBar.Maximum))
            Download_ProgressBar.Refresh()
        End If
    End Sub

End Module
