Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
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
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property TabControl1() As Global.System.Drawing.Color
            Get
                Return CType(Me("TabControl1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TabControl1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property treenetwork() As Global.System.Drawing.Color
            Get
                Return CType(Me("treenetwork"),Global.System.Drawing.Color)
            End Get
            Set
                Me("treenetwork") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mnuaudiovideoopts() As Global.System.Drawing.Color
            Get
                Return CType(Me("mnuaudiovideoopts"),Global.System.Drawing.Color)
            End Get
            Set
                Me("mnuaudiovideoopts") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lstmusicplay() As Global.System.Drawing.Color
            Get
                Return CType(Me("lstmusicplay"),Global.System.Drawing.Color)
            End Get
            Set
                Me("lstmusicplay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property lbrip011() As Global.System.Drawing.Font
            Get
                Return CType(Me("lbrip011"),Global.System.Drawing.Font)
            End Get
            Set
                Me("lbrip011") = value
            End Set
        End Property
    End Class
End Namespace
