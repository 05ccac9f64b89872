''' <summary>
''' Drawing an A-scan or B-scan record and its calibration on a picture box. Every routine draws
''' with e.Graphics over the box's client area and scales lines and text to the box's size, so the
''' same record fits the full view (602 x 472), the quad view and the thumbnails. Settings are text:
''' numbers are read with Val, and whatever cannot be placed on the screen is left out.
''' </summary>
Public Module GraphicsDisplay

    ''' <summary>The height of the full-size view, which the line widths and text sizes are set for.</summary>
    Private Const FullHeight As Single = 472

    ''' <summary>The screen is divided into this many divisions each way.</summary>
    Private Const Divisions As Integer = 10

    ''' <summary>The A-scan kept by Set_Current_AScanWaveArray, samples 0 to 255 from index 0.</summary>
    Private CurrentAScanWave() As Double

    ''' <summary>The B-scan kept by Set_Current_BScanWaveArray, depths from index 1, and its range.</summary>
    Private CurrentBScanWave() As Double
    Private CurrentBScanRange As Double

    Private ReadOnly GraticuleColour As Color = Color.DimGray
    Private ReadOnly TraceColour As Color = Color.Lime
    Private ReadOnly DACColour As Color = Color.Yellow
    Private ReadOnly AVGColour As Color = Color.Orange
    Private ReadOnly TCGColour As Color = Color.Cyan
    Private ReadOnly BScanColour As Color = Color.SlateGray
    Private ReadOnly TextColour As Color = Color.White

    ''' <summary>Gate 1, gate 2 and the interface gate (IFT): their colours and names, by GATE index.</summary>
    Private ReadOnly GateColours() As Color = {Color.Red, Color.LightBlue, Color.Magenta}
    Private ReadOnly GateNames() As String = {"G1", "G2", "IFT"}

    ''' <summary>The dB below DAC of the extra curves, by DAC.CurveSelect code (see Display_Cal's DAC_Curve).</summary>
    Private ReadOnly DACExtraCurves()() As Double = {
        New Double() {},
        New Double() {-6, -12},
        New Double() {-6, -14},
        New Double() {-2, -6, -10},
        New Double() {-2},
        New Double() {-6},
        New Double() {-10}}

#Region "Drawing routines"

    ''' <summary>
    ''' Draws the graticule that VIDEO.Graticule selects: "0" none, "1" full (dotted lines on every
    ''' division), "2" sparse (small crosses at the intersections), "3" 50 % (a line at half height
    ''' and ticks on the edges), "4" half skip (dotted lines on every other division). A blank or
    ''' unknown code draws the full graticule.
    ''' </summary>
    Public Sub GD_DrawGraticale(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal Pic As Object, ByVal DFD As DFDType)
        Dim Screen As Rectangle = ScreenOf(sender, Pic, e)
        If Screen.Width < 2 Or Screen.Height < 2 Then Exit Sub
        Dim Code As String = Trim(DFD.VIDEO.Graticule.Value)
        Dim Tick As Single = Math.Max(2.0F, 6 * ScaleOf(Screen))

        Using GridPen As New Pen(GraticuleColour)
            Select Case Code
                Case "0"
                    ' Graticule off.
                Case "2"
                    For Column As Integer = 0 To Divisions
                        For Row As Integer = 0 To Divisions
                            Dim Centre As PointF = DivisionPoint(Screen, Column, Row)
                            e.Graphics.DrawLine(GridPen, Centre.X - Tick / 2, Centre.Y, Centre.X + Tick / 2, Centre.Y)
                            e.Graphics.DrawLine(GridPen, Centre.X, Centre.Y - Tick / 2, Centre.X, Centre.Y + Tick / 2)
                        Next
                    Next
                Case "3"
                    Dim Middle As Single = DivisionPoint(Screen, 0, Divisions \ 2).Y
                    e.Graphics.DrawLine(GridPen, Screen.Left, Middle, Screen.Right - 1, Middle)
                    For Division As Integer = 0 To Divisions
                        Dim Mark As PointF = DivisionPoint(Screen, Division, Division)
                        e.Graphics.DrawLine(GridPen, Mark.X, Screen.Top, Mark.X, Screen.Top + Tick)
                        e.Graphics.DrawLine(GridPen, Mark.X, Screen.Bottom - 1, Mark.X, Screen.Bottom - 1 - Tick)
                        e.Graphics.DrawLine(GridPen, Screen.Left, Mark.Y, Screen.Left + Tick, Mark.Y)
                        e.Graphics.DrawLine(GridPen, Screen.Right - 1, Mark.Y, Screen.Right - 1 - Tick, Mark.Y)
                    Next
                Case "4"
                    GridPen.DashStyle = Drawing2D.DashStyle.Dot
                    DrawGridLines(e.Graphics, GridPen, Screen, 2)
                Case Else
                    GridPen.DashStyle = Drawing2D.DashStyle.Dot
                    DrawGridLines(e.Graphics, GridPen, Screen, 1)
            End Select
        End Using
    End Sub

    ''' <summary>
    ''' Draws the record's A-scan (AScanData.WaveData, samples 0 to 255) as one line across the
    ''' screen, 0 at the bottom and 255 at the top. Mode is not used.
    ''' </summary>
    Public Sub GD_DrawWaveforms(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal DFD As DFDType, ByVal Mode As String)
        DrawAScan(e.Graphics, ScreenOf(sender, Nothing, e), ParseSamples(DFD.AScanData.WaveData))
    End Sub

    ''' <summary>
    ''' Draws the DAC curve when DAC.mode is "2" (on), and, for DAC.CurveSelect 1 to 6, its extra
    ''' curves (the DAC lowered by 2 to 14 dB) dashed.
    ''' </summary>
    Public Sub GD_DrawDAC(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal DFD As DFDType)
        If Trim(DFD.DAC.mode.Value) <> "2" Then Exit Sub
        Dim Screen As Rectangle = ScreenOf(sender, Nothing, e)
        Dim Curve As List(Of PointF) = ParseCurve(DFD.DAC.Curve.Value)
        DrawCurve(e.Graphics, Screen, Curve, DACColour, 1, False)

        Dim CurveSelect As String = Trim(DFD.DAC.CurveSelect.Value)
        If DigitQ(CurveSelect) AndAlso Number(CurveSelect) <= DACExtraCurves.GetUpperBound(0) Then
            For Each Decibels As Double In DACExtraCurves(CInt(Number(CurveSelect)))
                DrawCurve(e.Graphics, Screen, Curve, DACColour, Math.Pow(10, Decibels / 20), True)
            Next
        End If
    End Sub

    ''' <summary>Draws the AVG curve when AVG.mode is "5" (on).</summary>
    Public Sub GD_DrawAVG(ByVal DFD As DFDType, ByVal sender As Object, ByVal e As PaintEventArgs)
        If Trim(DFD.AVG.mode.Value) <> "5" Then Exit Sub
        DrawCurve(e.Graphics, ScreenOf(sender, Nothing, e), ParseCurve(DFD.AVG.Curve.Value), AVGColour, 1, False)
    End Sub

    ''' <summary>Draws the TCG curve when TCG.mode is "2" (on).</summary>
    Public Sub GD_DrawTCG(ByVal DFD As DFDType, ByVal sender As Object, ByVal e As PaintEventArgs)
        If Trim(DFD.TCG.mode.Value) <> "2" Then Exit Sub
        DrawCurve(e.Graphics, ScreenOf(sender, Nothing, e), ParseCurve(DFD.TCG.Curve.Value), TCGColour, 1, False)
    End Sub

    ''' <summary>
    ''' Draws each gate that is on as a bar from Start to Start + Width (in the units of CAL.Range,
    ''' the screen showing CAL.Delay to CAL.Delay + CAL.Range) at Level percent of the screen
    ''' height, with its name (G1, G2, IFT) at the bar's start. The part off the screen is left out.
    ''' </summary>
    Public Sub GD_DrawGates(ByVal DFD As DFDType, ByVal sender As Object, ByVal e As PaintEventArgs)
        If DFD.GATE Is Nothing Then Exit Sub
        Dim Screen As Rectangle = ScreenOf(sender, Nothing, e)
        Dim Range As Double = Number(DFD.CAL.Range.Value)
        Dim Delay As Double = Number(DFD.CAL.Delay.Value)
        If Range <= 0 Or Screen.Width < 2 Or Screen.Height < 2 Then Exit Sub

        Using TextFont As Font = ScaledFont(Screen)
            For Gate As Integer = 0 To Math.Min(DFD.GATE.GetUpperBound(0), GateNames.GetUpperBound(0))
                With DFD.GATE(Gate)
                    If Number(.State.Value) <= 0 Then Continue For
                    Dim Start As Double = (Number(.Start.Value) - Delay) / Range
                    Dim Finish As Double = Start + Number(.Width.Value) / Range
                    Start = Math.Max(Start, 0)
                    Finish = Math.Min(Finish, 1)
                    If Not (Finish > Start) Then Continue For
                    Dim BarLeft As Single = ScreenX(Screen, Start)
                    Dim BarRight As Single = ScreenX(Screen, Finish)
                    ' A bar at 0 % or 100 % is moved in by half its width so that all of it shows.
                    Dim Level As Single = ScreenY(Screen, Number(.Level.Value) / 100)
                    Level = Math.Min(Math.Max(Level, Screen.Top + BarWidthOf(Screen) / 2), Screen.Bottom - 1 - BarWidthOf(Screen) / 2)

                    Using BarPen As New Pen(GateColours(Gate), BarWidthOf(Screen))
                        e.Graphics.DrawLine(BarPen, BarLeft, Level, BarRight, Level)
                    End Using
                    ' The name sits above the bar, or below it when the bar is at the top.
                    Dim NameTop As Single = Level - TextFont.Height - BarWidthOf(Screen)
                    If NameTop < Screen.Top Then NameTop = Level + BarWidthOf(Screen)
                    Using NameBrush As New SolidBrush(GateColours(Gate))
                        e.Graphics.DrawString(GateNames(Gate), TextFont, NameBrush, BarLeft, NameTop)
                    End Using
                End With
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Writes the record's label (Notes.Label, when not blank) at the top left, and its range, gain
    ''' and, when MEAS.Thick is not blank, thickness at the bottom left.
    ''' </summary>
    Public Sub GD_DrawLabels(ByVal DFD As DFDType, ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim Screen As Rectangle = ScreenOf(sender, Nothing, e)
        Dim Margin As Single = Math.Max(1.0F, 4 * ScaleOf(Screen))
        Dim Bottom As String = "Range " & Trim(DFD.CAL.Range.Value) & "  Gain " & Trim(DFD.CAL.Gain.Value) & " dB"
        If Trim(DFD.MEAS.Thick.Value) <> "" Then Bottom &= "  Thick " & Trim(DFD.MEAS.Thick.Value)

        Using TextFont As Font = ScaledFont(Screen), TextBrush As New SolidBrush(TextColour)
            If Trim(DFD.Notes.Label.Value) <> "" Then
                e.Graphics.DrawString(Trim(DFD.Notes.Label.Value), TextFont, TextBrush, Screen.Left + Margin, Screen.Top + Margin)
            End If
            e.Graphics.DrawString(Bottom, TextFont, TextBrush, Screen.Left + Margin, Screen.Bottom - Margin - TextFont.Height)
        End Using
    End Sub

    ''' <summary>
    ''' Draws a B-scan profile: the record's depths (BScanData.WaveData, in the units of CAL.Range)
    ''' across the screen as a filled area from the top (depth 0) down to each depth (CAL.Range at
    ''' the bottom), a 10 x 10 grid over it and the depth of each grid line at the left. A record
    ''' without samples shows the scan kept by Set_Current_BScanWaveArray, with its range. Mode is
    ''' not used.
    ''' </summary>
    Public Sub GD_DrawBScanGrid(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal Pic As Object, ByVal BScan As T_BScanStore, ByVal Mode As Integer)
        Dim Screen As Rectangle = ScreenOf(sender, Pic, e)
        If Screen.Width < 2 Or Screen.Height < 2 Then Exit Sub
        Dim Depths As List(Of Double) = ParseSamples(BScan.BScanData.WaveData)
        Dim Range As Double = Number(BScan.CAL.Range.Value)
        If Depths.Count = 0 AndAlso CurrentBScanWave IsNot Nothing Then
            Depths = CurrentBScanWave.Skip(1).ToList()
            Range = CurrentBScanRange
        End If

        If Range > 0 And Depths.Count > 0 Then
            Dim Outline As New List(Of PointF) From {New PointF(Screen.Left, Screen.Top)}
            For Index As Integer = 0 To Depths.Count - 1
                Dim Across As Double = If(Depths.Count > 1, Index / (Depths.Count - 1), 0)
                Outline.Add(New PointF(ScreenX(Screen, Across), ScreenY(Screen, 1 - Clamp(Depths(Index) / Range))))
            Next
            If Depths.Count = 1 Then Outline.Add(New PointF(ScreenX(Screen, 1), Outline(1).Y))
            Outline.Add(New PointF(ScreenX(Screen, 1), Screen.Top))
            Using Fill As New SolidBrush(BScanColour)
                e.Graphics.FillPolygon(Fill, Outline.ToArray())
            End Using
        End If

        Using GridPen As New Pen(GraticuleColour)
            GridPen.DashStyle = Drawing2D.DashStyle.Dot
            DrawGridLines(e.Graphics, GridPen, Screen, 1)
        End Using

        If Range > 0 Then
            Dim Margin As Single = Math.Max(1.0F, 2 * ScaleOf(Screen))
            Using TextFont As Font = ScaledFont(Screen), TextBrush As New SolidBrush(TextColour)
                For Row As Integer = 0 To Divisions
                    Dim Line As Single = DivisionPoint(Screen, 0, Row).Y
                    ' Each depth sits just below its line; the last one just above the bottom edge.
                    Dim Top As Single = If(Row = Divisions, Line - TextFont.Height, Line + Margin)
                    e.Graphics.DrawString(Format(Range * Row / Divisions, "0.##"), TextFont, TextBrush, Screen.Left + Margin, Top)
                Next
            End Using
        End If
    End Sub

    ''' <summary>Draws the A-scan kept by Set_Current_AScanWaveArray (samples 0 to 255 from index 0) as GD_DrawWaveforms does.</summary>
    Public Sub GD_DisplayThicknessAlog(ByVal sender As Object, ByVal e As PaintEventArgs)
        If CurrentAScanWave Is Nothing Then Exit Sub
        DrawAScan(e.Graphics, ScreenOf(sender, Nothing, e), CurrentAScanWave.ToList())
    End Sub

    ''' <summary>Keeps the A-scan that GD_DisplayThicknessAlog draws.</summary>
    Public Sub Set_Current_AScanWaveArray(ByVal Points() As Double)
        CurrentAScanWave = Points
    End Sub

    ''' <summary>Keeps the B-scan (depths from index 1) and its range for GD_DrawBScanGrid.</summary>
    Public Sub Set_Current_BScanWaveArray(ByVal Points() As Double, ByVal Range As Double)
        CurrentBScanWave = Points
        CurrentBScanRange = Range
    End Sub

#End Region

#Region "Helpers"

    ''' <summary>The area to draw on: the client area of sender, or else of Pic, or else the area being painted.</summary>
    Private Function ScreenOf(ByVal sender As Object, ByVal Pic As Object, ByVal e As PaintEventArgs) As Rectangle
        If TypeOf sender Is Control Then Return CType(sender, Control).ClientRectangle
        If TypeOf Pic Is Control Then Return CType(Pic, Control).ClientRectangle
        Return e.ClipRectangle
    End Function

    ''' <summary>The size of Screen against the full-size view, for line widths and text.</summary>
    Private Function ScaleOf(ByVal Screen As Rectangle) As Single
        Return Screen.Height / FullHeight
    End Function

    Private Function BarWidthOf(ByVal Screen As Rectangle) As Single
        Return Math.Max(1.0F, 3 * ScaleOf(Screen))
    End Function

    ''' <summary>The text font for Screen: 12 pixels high on the full-size view, never under 6.</summary>
    Private Function ScaledFont(ByVal Screen As Rectangle) As Font
        Return New Font(FontFamily.GenericSansSerif, Math.Max(6.0F, 12 * ScaleOf(Screen)), GraphicsUnit.Pixel)
    End Function

    ''' <summary>Fraction limited to 0 to 1 (a fraction that is not a number counts as 0).</summary>
    Private Function Clamp(ByVal Fraction As Double) As Double
        If Double.IsNaN(Fraction) Then Return 0
        Return Math.Min(1, Math.Max(0, Fraction))
    End Function

    ''' <summary>The x of a fraction (0 to 1) of the screen width, from the left.</summary>
    Private Function ScreenX(ByVal Screen As Rectangle, ByVal Fraction As Double) As Single
        Return CSng(Screen.Left + Clamp(Fraction) * (Screen.Width - 1))
    End Function

    ''' <summary>The y of a fraction (0 to 1) of the screen height, measured up from the bottom.</summary>
    Private Function ScreenY(ByVal Screen As Rectangle, ByVal Fraction As Double) As Single
        Return CSng(Screen.Bottom - 1 - Clamp(Fraction) * (Screen.Height - 1))
    End Function

    ''' <summary>The point where division line Column (from the left) meets division line Row (from the top).</summary>
    Private Function DivisionPoint(ByVal Screen As Rectangle, ByVal Column As Integer, ByVal Row As Integer) As PointF
        Return New PointF(ScreenX(Screen, Column / Divisions), ScreenY(Screen, 1 - Row / Divisions))
    End Function

    ''' <summary>Draws every Stepth division line across and down the screen, the edges included.</summary>
    Private Sub DrawGridLines(ByVal Canvas As Graphics, ByVal GridPen As Pen, ByVal Screen As Rectangle, ByVal [Step] As Integer)
        For Division As Integer = 0 To Divisions Step [Step]
            Dim Mark As PointF = DivisionPoint(Screen, Division, Division)
            Canvas.DrawLine(GridPen, Mark.X, Screen.Top, Mark.X, Screen.Bottom - 1)
            Canvas.DrawLine(GridPen, Screen.Left, Mark.Y, Screen.Right - 1, Mark.Y)
        Next
    End Sub

    ''' <summary>
    ''' The number that Text starts with, read with Val; 0 when there is none or when Val cannot
    ''' read it (a value too large for a Double).
    ''' </summary>
    Private Function Number(ByVal Text As String) As Double
        Dim Result As Double
        Try
            Result = Val(Trim(Text))
        Catch ex As OverflowException
            Return 0
        End Try
        If Double.IsNaN(Result) Or Double.IsInfinity(Result) Then Return 0
        Return Result
    End Function

    ''' <summary>The numbers of comma-separated text, read with Number; blank text gives none.</summary>
    Private Function ParseSamples(ByVal Text As String) As List(Of Double)
        Dim Samples As New List(Of Double)
        If Trim(Text) = "" Then Return Samples
        For Each Item As String In Split(Text, ",")
            Samples.Add(Number(Item))
        Next
        Return Samples
    End Function

    ''' <summary>The points of a curve "x,y;x,y;..." in screen percent; pairs without both numbers are left out.</summary>
    Private Function ParseCurve(ByVal Text As String) As List(Of PointF)
        Dim Points As New List(Of PointF)
        If Trim(Text) = "" Then Return Points
        For Each Pair As String In Split(Text, ";")
            Dim Parts() As String = Split(Pair, ",")
            If Parts.Length < 2 OrElse Trim(Parts(0)) = "" OrElse Trim(Parts(1)) = "" Then Continue For
            Points.Add(New PointF(CSng(Number(Parts(0))), CSng(Number(Parts(1)))))
        Next
        Return Points
    End Function

    ''' <summary>Draws A-scan samples (0 to 255) evenly across the screen as one line.</summary>
    Private Sub DrawAScan(ByVal Canvas As Graphics, ByVal Screen As Rectangle, ByVal Samples As List(Of Double))
        If Samples.Count < 2 Or Screen.Width < 2 Or Screen.Height < 2 Then Exit Sub
        Dim Trace(Samples.Count - 1) As PointF
        For Index As Integer = 0 To Samples.Count - 1
            Trace(Index) = New PointF(ScreenX(Screen, Index / (Samples.Count - 1)), ScreenY(Screen, Samples(Index) / 255))
        Next
        Using TracePen As New Pen(TraceColour, Math.Max(1.0F, ScaleOf(Screen)))
            Canvas.DrawLines(TracePen, Trace)
        End Using
    End Sub

    ''' <summary>Draws a curve of screen-percent points with each height multiplied by Factor, solid or dashed.</summary>
    Private Sub DrawCurve(ByVal Canvas As Graphics, ByVal Screen As Rectangle, ByVal Curve As List(Of PointF), ByVal Colour As Color, ByVal Factor As Double, ByVal Dashed As Boolean)
        If Curve.Count < 2 Or Screen.Width < 2 Or Screen.Height < 2 Then Exit Sub
        Dim Line(Curve.Count - 1) As PointF
        For Index As Integer = 0 To Curve.Count - 1
            Line(Index) = New PointF(ScreenX(Screen, Curve(Index).X / 100), ScreenY(Screen, Curve(Index).Y * Factor / 100))
        Next
        Using CurvePen As New Pen(Colour, Math.Max(1.0F, ScaleOf(Screen)))
            If Dashed Then CurvePen.DashPattern = New Single() {6, 4}
            Canvas.DrawLines(CurvePen, Line)
        End Using
    End Sub

#End Region

End Module
