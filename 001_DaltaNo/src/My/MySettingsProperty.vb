Namespace My

    ''' <summary>My.Settings of the site: the settings kept in DaltaNo.Resources.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DaltaNo.Resources.My.MySettings
            Get
                Return Global.DaltaNo.Resources.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
