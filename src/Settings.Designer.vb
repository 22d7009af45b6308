Option Strict On
Option Explicit On

Namespace My

<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
    
    Public Shared ReadOnly Property [Default]() As MySettings
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Beltavo Outlook Plug-In")>  _
    Public Property strProjectTitle() As String
        Get
            Return CType(Me("strProjectTitle"),String)
        End Get
        Set
            Me("strProjectTitle") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Beltavo Info")>  _
    Public Property strMessageCaption() As String
        Get
            Return CType(Me("strMessageCaption"),String)
        End Get
        Set
            Me("strMessageCaption") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Error")>  _
    Public Property strErrorMessageCaption() As String
        Get
            Return CType(Me("strErrorMessageCaption"),String)
        End Get
        Set
            Me("strErrorMessageCaption") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://api.salesportal.example/Service.asmx")>  _
    Public ReadOnly Property MineBex_com_beltavo_apisoap_Service() As String
        Get
            Return CType(Me("MineBex_com_beltavo_apisoap_Service"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://api.salesportal.example/SalesEnablement.asmx")>  _
    Public ReadOnly Property MineBex_com_beltavo_SalesEnablement_SalesEnablement() As String
        Get
            Return CType(Me("MineBex_com_beltavo_SalesEnablement_SalesEnablement"),String)
        End Get
    End Property
End Class
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.OutlookAddIn1.My.MySettings
            Get
                Return Global.OutlookAddIn1.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
