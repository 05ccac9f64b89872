Namespace My

    ''' <summary>The program starts with Frm_MainContainer and saves My.Settings when it ends.</summary>
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Windows authentication mode fills My.User from the Windows account running the program.
        ''' </summary>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            ' The program ends when Frm_MainContainer closes, even if other forms are still open.
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            ' This is the default instance of Frm_MainContainer, created when it is first used.
            Me.MainForm = Global.SDMS.Frm_MainContainer
        End Sub

    End Class

End Namespace
