Option Strict On
Option Explicit On

Namespace My
    ''' <summary>
    ''' The part's settings class, which My.Settings (MySettingsProperty) returns; the part keeps no
    ''' settings of its own.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default]() As MySettings = CType(Synchronized(New MySettings()), MySettings)
    End Class
End Namespace
