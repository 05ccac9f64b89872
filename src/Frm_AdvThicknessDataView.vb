''' <summary>The inspection data view: a plan's readings laid out in its rows and columns.</summary>
Public Class Frm_AdvThicknessDataView
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_AdvThicknessDataView"
        Me.ShowInTaskbar = False
    End Sub

    Public Sub Switch_to_Inspection_Plan(ByVal PlanIndex As Integer)
    End Sub

    Public Sub Display_DataView()
    End Sub

    ''' <summary>0 scan, 1 min/max against the plan's alarms, 2 range.</summary>
    Public Sub ChangeViewType(ByVal ViewType As Integer)
    End Sub

    Public Sub MapFBLType()
    End Sub

    Public Sub ToggleExcelView()
    End Sub

    Public Sub Open_InspectionData()
    End Sub

    Public Sub Save_InspectionData()
    End Sub

    Public Sub Export_to_InspectionPlan()
    End Sub

    Public Sub Export_To_Fresh_Excel()
    End Sub

    Public Sub Save_Merge_ExcelFile()
    End Sub

End Class
