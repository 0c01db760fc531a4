Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings instead of going through the module name.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Cell_Phone_Image_Converter.My.MySettings
            Get
                ' Every caller gets the same shared Default settings instance.
                Return Global.Cell_Phone_Image_Converter.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
