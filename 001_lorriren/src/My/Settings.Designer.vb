Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The user settings of the program; MDIParent adds the properties it keeps at run time.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.lorriren.My.MySettings
            Get
                Return Global.lorriren.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
