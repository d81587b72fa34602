Namespace My

    Partial Friend NotInheritable Class MySettings
    End Class

    ''' <summary>
    ''' The attribute lets callers reach this property as My.Settings without naming the module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.CheckUpdate.My.MySettings
            Get
                ' Reads go through MySettings.Default rather than creating a new settings object.
                Return Global.CheckUpdate.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
