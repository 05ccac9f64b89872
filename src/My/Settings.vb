Namespace My

    ''' <summary>The user's settings, kept between runs.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized returns a wrapper that locks each read and write. So the single shared
        ''' instance can be used from any thread.
        ''' </summary>
        Private Shared ReadOnly defaultInstance As MySettings = CType(Synchronized(New MySettings()), MySettings)
        Private Shared addedHandler As Boolean

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                ' The Shutdown handler is attached only when Default is first read. So settings
                ' are saved on exit only if some code read Default during the run.
                If Not addedHandler Then
                    ' SaveMySettingsOnExit is checked at shutdown, not here. If it is set to False
                    ' later in the run, the save is still skipped.
                    AddHandler My.Application.Shutdown, Sub(sender, e) If My.Application.SaveMySettingsOnExit Then My.Settings.Save()
                    addedHandler = True
                End If
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The culture of the user interface, such as en-GB or ru-RU.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("en-GB")>
        Public Property LangString() As String
            Get
                ' The value is looked up by its property name. The first read loads the user's
                ' stored settings, and "en-GB" is used when none is stored.
                Return CType(Me("LangString"), String)
            End Get
            Set(ByVal value As String)
                Me("LangString") = value
            End Set
        End Property

        ''' <summary>The ribbon's colour scheme.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Blue")>
        Public Property Theme() As Global.DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme
            Get
                ' The stored value is converted back to the colour-scheme enum, and the default
                ' "Blue" is parsed as the name of an enum member.
                Return CType(Me("Theme"), Global.DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme)
            End Get
            Set(ByVal value As Global.DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme)
                Me("Theme") = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Because of HideModuleName, code can write My.Settings without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.SDMS.My.MySettings
            Get
                ' Every My.Settings access goes through Default, so the first use attaches the
                ' save-on-shutdown handler.
                Return Global.SDMS.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
