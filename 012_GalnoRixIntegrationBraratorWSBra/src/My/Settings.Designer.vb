Option Strict On
Option Explicit On


Namespace My

    ''' <summary>
    ''' Application settings of this library. A program can override them in its .config file,
    ''' section applicationSettings / GalnoRix.Integration.Brarator.WSBrarator.My.MySettings.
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
        ''' The Brarator web service (Service1); by default on this machine.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8091/webservices/Service1.asmx")> _
        Public ReadOnly Property GalnoRix_Integration_Brarator_uk_co_brarator_www_Service1() As String
            Get
                Return CType(Me("GalnoRix_Integration_Brarator_uk_co_brarator_www_Service1"), String)
            End Get
        End Property
    End Class
End Namespace
