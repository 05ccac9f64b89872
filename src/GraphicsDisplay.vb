''' <summary>Drawing an A-scan or B-scan record and its calibration on a picture box.</summary>
Public Module GraphicsDisplay

    Public Sub GD_DrawGraticale(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal Pic As Object, ByVal DFD As DFDType)
    End Sub

    Public Sub GD_DrawWaveforms(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal DFD As DFDType, ByVal Mode As String)
    End Sub

    Public Sub GD_DrawDAC(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal DFD As DFDType)
    End Sub

    Public Sub GD_DrawAVG(ByVal DFD As DFDType, ByVal sender As Object, ByVal e As PaintEventArgs)
    End Sub

    Public Sub GD_DrawTCG(ByVal DFD As DFDType, ByVal sender As Object, ByVal e As PaintEventArgs)
    End Sub

    Public Sub GD_DrawGates(ByVal DFD As DFDType, ByVal sender As Object, ByVal e As PaintEventArgs)
    End Sub

    Public Sub GD_DrawLabels(ByVal DFD As DFDType, ByVal sender As Object, ByVal e As PaintEventArgs)
    End Sub

    Public Sub GD_DrawBScanGrid(ByVal sender As Object, ByVal e As PaintEventArgs, ByVal Pic As Object, ByVal BScan As T_BScanStore, ByVal Mode As Integer)
    End Sub

    Public Sub GD_DisplayThicknessAlog(ByVal sender As Object, ByVal e As PaintEventArgs)
    End Sub

    Public Sub Set_Current_AScanWaveArray(ByVal Points() As Double)
    End Sub

    Public Sub Set_Current_BScanWaveArray(ByVal Points() As Double, ByVal Range As Double)
    End Sub

End Module
