Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SDMS.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _002_text_document() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("002_text_document", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property About_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("About_16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AboutmeBox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AboutmeBox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Active_View24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Active_View24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ALOG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ALOG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ALOG_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ALOG_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Alog_View24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Alog_View24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BSCAN_Empty_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSCAN_Empty_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BSCAN_FULL_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSCAN_FULL_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BSCAN_FULL_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BSCAN_FULL_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Cal_View24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cal_View24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property column() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("column", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property column_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("column_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Confirm_Inspection_Plan_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Confirm_Inspection_Plan_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Control_Panel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Control_Panel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Control_Panel_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Control_Panel_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CopySingle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CopySingle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CopySingle_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CopySingle_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CreateInspectionPlan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CreateInspectionPlan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CreateInspectionPlan_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CreateInspectionPlan_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property de() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("de", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete_Alogs_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete Alogs 24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete_Panels_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete Panels 24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DeleteInspectionPLan_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DeleteInspectionPLan_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DFD_Connect32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DFD_Connect32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DFD_Connect48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DFD_Connect48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DFD_Connect64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DFD_Connect64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DFD_DisConnect32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DFD_DisConnect32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DFD_DisConnect64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DFD_DisConnect64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property door_open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("door_open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property door_open48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("door_open48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DownloadKeycode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DownloadKeycode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Erase_Plan_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Erase_Plan_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property es() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("es", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Excel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Excel1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Excel24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Excel48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Exit_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Exit_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Falcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Falcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Falcon_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Falcon 16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Falcon64x64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Falcon64x64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FalconDFD64x64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FalconDFD64x64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FalconToolbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FalconToolbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FalconToolbar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FalconToolbar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help_16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property home() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("home", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property home1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("home1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property InspectionPlan_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InspectionPlan_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Internet_Connection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Internet_Connection", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Internet_Connection_Coll() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Internet_Connection_Coll", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kestrel_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kestrel_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MS_Word_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MS Word 2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Open_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Open_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Open_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Open_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Open_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Open_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Open_Test_plan_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Open_Test_plan_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PC_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PC 16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plan_to_Excel_map() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Plan_to_Excel_map", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plan_to_Excel_map_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Plan_to_Excel_map_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Printer_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Printer_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Printer_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Printer_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printer3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Range() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Range", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RS_Alarms_Label() As String
            Get
                Return ResourceManager.GetString("RS_Alarms_Label", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Alarms_Max() As String
            Get
                Return ResourceManager.GetString("RS_Alarms_Max", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Alarms_Min() As String
            Get
                Return ResourceManager.GetString("RS_Alarms_Min", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_ALOG_Plan() As String
            Get
                Return ResourceManager.GetString("RS_ALOG_Plan", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_AlwaysAsk() As String
            Get
                Return ResourceManager.GetString("RS_AlwaysAsk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Bscan_Alog_Plan_View() As String
            Get
                Return ResourceManager.GetString("RS_Bscan_Alog_Plan_View", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Columns() As String
            Get
                Return ResourceManager.GetString("RS_Columns", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_CommError() As String
            Get
                Return ResourceManager.GetString("RS_CommError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Confirm_Alog_Delete_DFD() As String
            Get
                Return ResourceManager.GetString("RS_Confirm_Alog_Delete_DFD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Confirm_Alog_Delete_PC() As String
            Get
                Return ResourceManager.GetString("RS_Confirm_Alog_Delete_PC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Confirm_BScan_Delete_DFD() As String
            Get
                Return ResourceManager.GetString("RS_Confirm_BScan_Delete_DFD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Confirm_BScan_Delete_PC() As String
            Get
                Return ResourceManager.GetString("RS_Confirm_BScan_Delete_PC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Confirm_NoSelection() As String
            Get
                Return ResourceManager.GetString("RS_Confirm_NoSelection", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Confirm_Panel_Delete_DFD() As String
            Get
                Return ResourceManager.GetString("RS_Confirm_Panel_Delete_DFD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Confirm_Panel_Delete_PC() As String
            Get
                Return ResourceManager.GetString("RS_Confirm_Panel_Delete_PC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_ConfirmDelete() As String
            Get
                Return ResourceManager.GetString("RS_ConfirmDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_ConfirmGrab() As String
            Get
                Return ResourceManager.GetString("RS_ConfirmGrab", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Current_Settings() As String
            Get
                Return ResourceManager.GetString("RS_Current_Settings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Delete_IP_Confirm() As String
            Get
                Return ResourceManager.GetString("RS_Delete_IP_Confirm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_DevceNoSupported() As String
            Get
                Return ResourceManager.GetString("RS_DevceNoSupported", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_DFDEmpty() As String
            Get
                Return ResourceManager.GetString("RS_DFDEmpty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Disconnect() As String
            Get
                Return ResourceManager.GetString("RS_Disconnect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Download_CancelMessage() As String
            Get
                Return ResourceManager.GetString("RS_Download_CancelMessage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Empty() As String
            Get
                Return ResourceManager.GetString("RS_Empty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Empty_GridError() As String
            Get
                Return ResourceManager.GetString("RS_Empty_GridError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_ErrorCode() As String
            Get
                Return ResourceManager.GetString("RS_ErrorCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Expanded() As String
            Get
                Return ResourceManager.GetString("RS_Expanded", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_FALSE() As String
            Get
                Return ResourceManager.GetString("RS_FALSE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_FileFormateWarning() As String
            Get
                Return ResourceManager.GetString("RS_FileFormateWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_FileID_Error() As String
            Get
                Return ResourceManager.GetString("RS_FileID_Error", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_FileOpenError() As String
            Get
                Return ResourceManager.GetString("RS_FileOpenError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_FileSaveError() As String
            Get
                Return ResourceManager.GetString("RS_FileSaveError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_FilesFullMessage() As String
            Get
                Return ResourceManager.GetString("RS_FilesFullMessage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Grab() As String
            Get
                Return ResourceManager.GetString("RS_Grab", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Grid_Mode() As String
            Get
                Return ResourceManager.GetString("RS_Grid_Mode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_GrideMode2() As String
            Get
                Return ResourceManager.GetString("RS_GrideMode2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_GridMode1() As String
            Get
                Return ResourceManager.GetString("RS_GridMode1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_IncMode1() As String
            Get
                Return ResourceManager.GetString("RS_IncMode1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_IncMode2() As String
            Get
                Return ResourceManager.GetString("RS_IncMode2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Increment_Mode() As String
            Get
                Return ResourceManager.GetString("RS_Increment_Mode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Inspection_Plan_Title() As String
            Get
                Return ResourceManager.GetString("RS_Inspection_Plan_Title", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_InspectionPlanHeaderString() As String
            Get
                Return ResourceManager.GetString("RS_InspectionPlanHeaderString", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Label() As String
            Get
                Return ResourceManager.GetString("RS_Label", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Lang_ChangeMessage() As String
            Get
                Return ResourceManager.GetString("RS_Lang_ChangeMessage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Location() As String
            Get
                Return ResourceManager.GetString("RS_Location", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Location_Description() As String
            Get
                Return ResourceManager.GetString("RS_Location_Description", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Location_Heading() As String
            Get
                Return ResourceManager.GetString("RS_Location_Heading", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_LongPress() As String
            Get
                Return ResourceManager.GetString("RS_LongPress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Negative() As String
            Get
                Return ResourceManager.GetString("RS_Negative", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_NewUnitConnect() As String
            Get
                Return ResourceManager.GetString("RS_NewUnitConnect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_No_Plan() As String
            Get
                Return ResourceManager.GetString("RS_No_Plan", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_NoAlarmsEnabled() As String
            Get
                Return ResourceManager.GetString("RS_NoAlarmsEnabled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Notes() As String
            Get
                Return ResourceManager.GetString("RS_Notes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Notes_Label() As String
            Get
                Return ResourceManager.GetString("RS_Notes_Label", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Notes_Mode() As String
            Get
                Return ResourceManager.GetString("RS_Notes_Mode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_OFF() As String
            Get
                Return ResourceManager.GetString("RS_OFF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_on() As String
            Get
                Return ResourceManager.GetString("RS_on", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Opertors_Name() As String
            Get
                Return ResourceManager.GetString("RS_Opertors_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Panel_Confirmation() As String
            Get
                Return ResourceManager.GetString("RS_Panel_Confirmation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Plan() As String
            Get
                Return ResourceManager.GetString("RS_Plan", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_PlanNotLoaded() As String
            Get
                Return ResourceManager.GetString("RS_PlanNotLoaded", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Plan_Name() As String
            Get
                Return ResourceManager.GetString("RS_Plan_Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_PortOpenError() As String
            Get
                Return ResourceManager.GetString("RS_PortOpenError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Positive() As String
            Get
                Return ResourceManager.GetString("RS_Positive", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Previous_Readings() As String
            Get
                Return ResourceManager.GetString("RS_Previous_Readings", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Probe() As String
            Get
                Return ResourceManager.GetString("RS_Probe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_RowCol_Error_Message() As String
            Get
                Return ResourceManager.GetString("RS_RowCol_Error_Message", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_ROWS() As String
            Get
                Return ResourceManager.GetString("RS_ROWS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_SavePlanWarning() As String
            Get
                Return ResourceManager.GetString("RS_SavePlanWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_ScreenDelayMessage() As String
            Get
                Return ResourceManager.GetString("RS_ScreenDelayMessage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Sequence_Text() As String
            Get
                Return ResourceManager.GetString("RS_Sequence_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Sequence_Text_Heading() As String
            Get
                Return ResourceManager.GetString("RS_Sequence_Text_Heading", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_SequenceOverFlowText() As String
            Get
                Return ResourceManager.GetString("RS_SequenceOverFlowText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Settings_Title() As String
            Get
                Return ResourceManager.GetString("RS_Settings_Title", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Sheets() As String
            Get
                Return ResourceManager.GetString("RS_Sheets", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Store_Mode() As String
            Get
                Return ResourceManager.GetString("RS_Store_Mode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_StoreMode1() As String
            Get
                Return ResourceManager.GetString("RS_StoreMode1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_StoreMode2() As String
            Get
                Return ResourceManager.GetString("RS_StoreMode2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_StoreMode3() As String
            Get
                Return ResourceManager.GetString("RS_StoreMode3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_StoreMode4() As String
            Get
                Return ResourceManager.GetString("RS_StoreMode4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_TRUE() As String
            Get
                Return ResourceManager.GetString("RS_TRUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_TX() As String
            Get
                Return ResourceManager.GetString("RS_TX", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Unknown_File_Format() As String
            Get
                Return ResourceManager.GetString("RS_Unknown_File_Format", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Utils_Video() As String
            Get
                Return ResourceManager.GetString("RS_Utils_Video", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_WorksheetRegenMessage() As String
            Get
                Return ResourceManager.GetString("RS_WorksheetRegenMessage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_WorksheetVersion() As String
            Get
                Return ResourceManager.GetString("RS_WorksheetVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_WorkSheetVersionHeading() As String
            Get
                Return ResourceManager.GetString("RS_WorkSheetVersionHeading", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_WorkSheetWarning() As String
            Get
                Return ResourceManager.GetString("RS_WorkSheetWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RS_Ворота() As String
            Get
                Return ResourceManager.GetString("RS_Ворота", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ru() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ru", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save 48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save_Write_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save_Write_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property savebackup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("savebackup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property savebackup48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("savebackup48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Scan_View_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Scan_View_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SDMS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SDMS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SDMS_Button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SDMS_Button", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SDMS_Button64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SDMS_Button64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SDMS_VB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SDMS_VB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SDMS1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SDMS1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SDMSKey128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SDMSKey128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SoftwareUpdate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SoftwareUpdate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lansara() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lansara", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Excel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Excel_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Excel_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Excel_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Excel_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Excel_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Excel_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Excel_Save_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Excel_Save_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Excel1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Excel1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Logo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Logo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lansara_Logo2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lansara Logo2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LansaraLogo_128() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LansaraLogo_128", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LansaraLogo_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LansaraLogo_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LansaraLogo_241() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LansaraLogo_241", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LansaraLogo_48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LansaraLogo_48", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Split_View24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Split_View24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StoreView_Icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StoreView_Icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property synchronize() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("synchronize", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Thickness() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Thickness", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tips() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tips", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tips32x32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tips32x32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tips64x64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tips64x64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransferView_APB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransferView_APB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransferView_Icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransferView_Icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransferView_Inspection_Plan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransferView_Inspection_Plan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransferView_Thickness() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransferView_Thickness", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TransferView_Thickness1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TransferView_Thickness1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property View_Word() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("View Word", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property View_Word_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("View Word_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property View_Write_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("View_Write_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ViewAlogPanels() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewAlogPanels", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ViewInspectionData() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ViewInspectionData", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waveform() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waveform", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property waveform_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waveform_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Webpage_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Webpage_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property window_information() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_information", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Picture() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Windows_Picture", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Table() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Windows_Table", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Table1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Windows_Table1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Tools() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Windows_Tools", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Word_Open24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Word_Open24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WordSave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WordSave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WordSave_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WordSave_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Write_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Write_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
