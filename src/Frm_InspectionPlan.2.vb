Partial Public Class Frm_InspectionPlan

    ''' <summary>Starts the plan wizard on its settings page.</summary>
    Public Sub Create_New_IP()
    End Sub

    Public Sub Confirm_Inspection_Plan()
    End Sub

    Public Sub ClearSettings()
    End Sub

    Public Sub ClearPlans()
    End Sub

    Public Sub OpenExcelFile()
    End Sub

    Public Sub OpenLansaraFile()
    End Sub

    Public Sub SaveExcelInspectionPlan()
    End Sub

    ''' <summary>Opens a plan collection file; Source 1 is the thickness screen, 2 the inspection view.</summary>
    Public Sub Open_InspectionData(ByVal Source As Integer)
    End Sub

    Public Sub Save_InspectionData(ByVal Source As Integer)
    End Sub

End Class
