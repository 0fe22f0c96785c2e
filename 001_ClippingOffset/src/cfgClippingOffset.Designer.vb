Option Strict On
Option Explicit On



<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class cfgClippingOffset
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As cfgClippingOffset = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New cfgClippingOffset()),cfgClippingOffset)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As cfgClippingOffset
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property InputTani() As Boolean
        Get
            Return CType(Me("InputTani"),Boolean)
        End Get
        Set
            Me("InputTani") = value
        End Set
    End Property
End Class
