Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The program's application settings; their values can be changed in thekey.exe.config.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Address of the MI (logging and mail) service; by default a service on this machine.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/Central/Mi.asmx")>  _
        Public ReadOnly Property crmCommon_sollaVik_MI() As String
            Get
                Return CType(Me("crmCommon_sollaVik_MI"), String)
            End Get
        End Property

        ''' <summary>
        ''' The update site, holding version&lt;n&gt;.xml (the same site as AutoUpdate.exe's
        ''' setting of this name); by default on this machine.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/updates/")>  _
        Public ReadOnly Property UpdateURL1() As String
            Get
                Return CType(Me("UpdateURL1"), String)
            End Get
        End Property

        ''' <summary>
        ''' The update site tried when the first can't be reached.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/Default/Updates/")>  _
        Public ReadOnly Property UpdateURL2() As String
            Get
                Return CType(Me("UpdateURL2"), String)
            End Get
        End Property

        ''' <summary>
        ''' The advert site, holding the advert file &lt;CD version&gt;.xml that FrmAdvert fetches;
        ''' by default on this machine.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/adverts/")>  _
        Public ReadOnly Property AdvertsURL() As String
            Get
                Return CType(Me("AdvertsURL"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.crm.My.MySettings
            Get
                Return Global.crm.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
