Namespace My

    ''' <summary>
    ''' The program's settings: user settings saved by frmSettings and the main window, and the
    ''' addresses of the web services.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono writes a user setting that is still at its default as an empty value, which reads
        ''' back as "" (RegInfo) or nothing at all; each one is set to its own value before saving,
        ''' so that it is written as it is.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each setting As Global.System.Configuration.SettingsProperty In Me.Properties
                If setting.Attributes.Contains(GetType(Global.System.Configuration.UserScopedSettingAttribute)) Then Me(setting.Name) = Me(setting.Name)
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("00000000-00000000-00000000")> _
        Public Property RegInfo() As String
            Get
                Return CType(Me("RegInfo"), String)
            End Get
            Set(ByVal value As String)
                Me("RegInfo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property Opacity() As Integer
            Get
                Return CType(Me("Opacity"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Opacity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("None")> _
        Public Property ShowTimeInList() As String
            Get
                Return CType(Me("ShowTimeInList"), String)
            End Get
            Set(ByVal value As String)
                Me("ShowTimeInList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Window")> _
        Public Property ListBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ListBackColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("ListBackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("WindowText")> _
        Public Property ListForeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ListForeColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("ListForeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("240, 480")> _
        Public Property MainFormSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("MainFormSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("MainFormSize") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://ws.lormelio.com/checkRegInfo.asmx")> _
        Public ReadOnly Property LormeLio_com_lormelio_ws1_checkRegInfo() As String
            Get
                Return CType(Me("LormeLio_com_lormelio_ws1_checkRegInfo"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://ws.lormelio.com/UpdateItemsService.asmx")> _
        Public ReadOnly Property LormeLio_com_lormelio_ws_UpdateItemsService() As String
            Get
                Return CType(Me("LormeLio_com_lormelio_ws_UpdateItemsService"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.LormeLio.My.MySettings
            Get
                Return Global.LormeLio.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
