Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' My.Settings: the settings that MySettings.Designer.vb holds (the address of the GC.asmx
    ''' web service named by Key_DAL_wssolar_n_GC), read through MySettings.Default.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
