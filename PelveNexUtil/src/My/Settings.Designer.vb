Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The library declares no settings of its own; WindowSizeUtil reads and writes them by name
    ''' through the indexer.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.PelveNex.Util.My.MySettings
            Get
                Return Global.PelveNex.Util.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
