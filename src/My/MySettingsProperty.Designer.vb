Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.TX_Text_Control_Words.My.MySettings
            Get
                Return Global.TX_Text_Control_Words.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
