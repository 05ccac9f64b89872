' Stand-in for the ultrasonic flaw detector itself, at the other end of the serial cable (there
' is no instrument here). It answers the program's commands from the stores of a data file and
' an optional plan collection file, deletes what it is told to delete and refuses every licence
' key. Start it on one end of two linked ports (see README.md):
'     mono Instrument.exe PORT DATAFILE [PLANFILE] [MODELTYPE]
Imports System.IO.Ports

''' <summary>
''' The instrument's side of the serial protocol. A command is three letters, then its data, then
''' CR; each reply is lines ended by CR and a last line "END". It prints one line for each
''' command it handled, with its store counts after it.
''' </summary>
Module Instrument

    ''' <summary>The stores: each record is its lines from "[Panel]", "[Alog]" or "[BScan]" to "[End]", as in the data file.</summary>
    Private ReadOnly Stores As New Dictionary(Of String, List(Of String())) From {
        {"[Panel]", New List(Of String())}, {"[Alog]", New List(Of String())}, {"[BScan]", New List(Of String())}}

    ''' <summary>The current settings: the data file's first alog.</summary>
    Private CurrentSettings() As String = {}

    ''' <summary>The plan collection (the root element of the plan file), empty without a file.</summary>
    Private Plans As New XElement("ArrayOfT_InspectionPlan")

    Private ModelType As String = "5"

    Function Main(ByVal Args() As String) As Integer
        If Args.Length < 2 Then
            Console.Error.WriteLine("usage: mono Instrument.exe PORT DATAFILE [PLANFILE] [MODELTYPE]")
            Return 2
        End If
        Load_Stores(Args(1))
        ' An argument made of digits is the model type, any other the plan file.
        For Each Arg As String In Args.Skip(2)
            If Arg.All(Function(C) Char.IsDigit(C)) Then
                ModelType = Arg
            Else
                Plans = XElement.Load(Arg)
            End If
        Next

        Using Port As New SerialPort(Args(0), 115200, Parity.None, 8, StopBits.One)
            Port.NewLine = vbCr
            Port.Open()
            Console.WriteLine("Listening on " & Args(0) & ", model type " & ModelType & ": " & Counts())
            Do
                Dim Line As String = Port.ReadLine()
                Dim Reply() As String = Answer(Left(Line, 3), Mid(Line, 4))
                Port.Write(String.Concat(Reply.Select(Function(Text) Text & vbCr)) & "END" & vbCr)
                Console.WriteLine(Line & " -> " & If(Reply.Length = 1, Reply(0), Reply.Length & " lines") & ": " & Counts())
            Loop
        End Using
    End Function

    ''' <summary>Reads the records of a data file into the stores.</summary>
    Private Sub Load_Stores(ByVal FileName As String)
        Dim Record As List(Of String) = Nothing
        For Each Line As String In File.ReadAllLines(FileName)
            If Stores.ContainsKey(Line) Then
                Record = New List(Of String) From {Line}
            ElseIf Record IsNot Nothing Then
                Record.Add(Line)
                If Line = "[End]" Then
                    Stores(Record(0)).Add(Record.ToArray())
                    Record = Nothing
                End If
            End If
        Next
        If Stores("[Alog]").Count > 0 Then CurrentSettings = Stores("[Alog]")(0)
    End Sub

    ''' <summary>The reply to a command, line by line.</summary>
    Private Function Answer(ByVal Command As String, ByVal Data As String) As String()
        Select Case Command
            Case "IDN"
                Return {ModelType}
            Case "CNT"
                Return {Stores("[Panel]").Count & "," & Stores("[Alog]").Count & "," & Stores("[BScan]").Count & "," & Plans.Elements().Count()}
            Case "CUR"
                If CurrentSettings.Length > 0 Then Return CurrentSettings
            Case "GPN"
                Return Store_Record("[Panel]", Data)
            Case "GAL"
                Return Store_Record("[Alog]", Data)
            Case "GBS"
                Return Store_Record("[BScan]", Data)
            Case "GIP"
                Return Plans.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.None)
            Case "DPA"
                Stores("[Panel]").Clear()
                Return {"ACK"}
            Case "DAA"
                Stores("[Alog]").Clear()
                Return {"ACK"}
            Case "DBA"
                Stores("[BScan]").Clear()
                Return {"ACK"}
            Case "DIA"
                Plans.RemoveNodes()
                Return {"ACK"}
            Case "ARM", "ALM"
                Return {"ACK"}
        End Select
        ' WZE (a licence key) and every unknown command are refused.
        Return {"NAK"}
    End Function

    ''' <summary>Record Number (1-based) of a store, or NAK when there is none.</summary>
    Private Function Store_Record(ByVal Kind As String, ByVal Number As String) As String()
        Dim Index As Integer
        If Integer.TryParse(Number, Index) AndAlso Index >= 1 AndAlso Index <= Stores(Kind).Count Then
            Return Stores(Kind)(Index - 1)
        End If
        Return {"NAK"}
    End Function

    Private Function Counts() As String
        Return "panels " & Stores("[Panel]").Count & ", alogs " & Stores("[Alog]").Count & ", bscans " &
            Stores("[BScan]").Count & ", plans " & Plans.Elements().Count()
    End Function

End Module
