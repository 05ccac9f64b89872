''' <summary>The transfer screen: the instrument's stores beside the PC's.</summary>
Public Class Frm_TransferView
    Inherits System.Windows.Forms.Form

    Private TransferMode As Integer = 1

    Public Sub New()
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_TransferView"
        Me.ShowInTaskbar = False
    End Sub

    ''' <summary>1 shows the waveform stores, 2 the inspection plans.</summary>
    Public Sub SetTransferViewMode(ByVal Mode As Integer)
        TransferMode = Mode
    End Sub

    Public Function Get_Current_TransferMode() As Integer
        Return TransferMode
    End Function

    Public Sub QuickDownload()
    End Sub

    Public Sub ClearAll_DFDPanels()
    End Sub

    Public Sub ClearAll_DFDAlogs()
    End Sub

    Public Sub ClearAll_DFDBScans()
    End Sub

    Public Sub Clear_All_DFDPlans()
    End Sub

    ''' <summary>Clears the PC's panels (1), alogs (2) or B-scans (3).</summary>
    Public Sub Clear_PC_Structure(ByVal What As Integer)
    End Sub

    Public Sub Refresh_PCTreeView()
    End Sub

    Public Sub OpenDataFile()
    End Sub

    Public Sub SaveInspectionPlans()
    End Sub

End Class
