Option Strict On
Option Explicit On


Namespace My

    ''' <summary>
    ''' Application settings of this plug-in. A program can override them in its .config file,
    ''' section applicationSettings / My.MySettings.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' The MI logging service (errorws.MI); by default on this machine.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/Central/Mi.asmx")> _
        Public ReadOnly Property errorws_MI() As String
            Get
                Return CType(Me("errorws_MI"), String)
            End Get
        End Property

        ''' <summary>
        ''' The quote-persist service (thekeywebService.QuotePersist); by default on this machine.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/QuotePersist/test/quotepersist.asmx")> _
        Public ReadOnly Property thekeywebService_QuotePersist() As String
            Get
                Return CType(Me("thekeywebService_QuotePersist"), String)
            End Get
        End Property

        ''' <summary>
        ''' The portal page the linking message is posted to in test mode; by default on this machine.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/ifapreview/Portal/ClientDataSystems/launchquote.asp")> _
        Public ReadOnly Property ExchangePreviewUrl() As String
            Get
                Return CType(Me("ExchangePreviewUrl"), String)
            End Get
        End Property

        ''' <summary>
        ''' The portal page the linking message is posted to otherwise; by default on this machine.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/exweb/Portal/ClientDataSystems/launchquote.asp")> _
        Public ReadOnly Property ExchangeUrl() As String
            Get
                Return CType(Me("ExchangeUrl"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
