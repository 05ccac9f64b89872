''' <summary>
''' Pop-up thumbnail that draws the graticule of PCDataFile(0)'s first Alog and a thickness trace.
''' ShowScreen places it at a point and loads the wave. A click or the mouse leaving hides it.
''' </summary>
Public Class WaveThumb
    Private Sub Pic_WaveThumb_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pic_WaveThumb.Paint
        Call GD_DrawGraticale(sender, e, Pic_WaveThumb, PCDataFile(0).Alogs(0))
        Call GD_DisplayThicknessAlog(sender, e)
    End Sub

    Public Sub ShowScreen(ByVal PointArrayIn() As Double, ByVal Mouse As Point)
        'set up to show on Alog.AScan
        Me.Show()
        Me.Location = Mouse
        ' The wave is loaded after showing and before Refresh so the paint handler draws the new
        ' samples.
        Call Set_Current_AScanWaveArray(PointArrayIn)
        Pic_WaveThumb.Refresh()
    End Sub

    Public Sub CloseScreen()
        Me.Hide()
    End Sub

    Private Sub Pic_WaveThumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_WaveThumb.Click
        Me.Hide()
    End Sub

    Private Sub WaveThumb_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DragLeave


    End Sub

    Private Sub WaveThumb_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        Me.Hide()
    End Sub
End Class
