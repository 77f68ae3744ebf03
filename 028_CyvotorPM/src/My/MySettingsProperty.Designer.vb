Option Strict On
Option Explicit On


Namespace My

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.Cyvotor.PM.My.MySettings
            Get
                Return Global.Cyvotor.PM.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
