Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("655")> _
        Public Property App_Width() As Integer
            Get
                Return CType(Me("App_Width"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("App_Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("465")> _
        Public Property App_Height() As Integer
            Get
                Return CType(Me("App_Height"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("App_Height") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("810")> _
        Public Property WB_Width() As UInteger
            Get
                Return CType(Me("WB_Width"), UInteger)
            End Get
            Set(ByVal value As UInteger)
                Me("WB_Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("630")> _
        Public Property WB_Height() As UInteger
            Get
                Return CType(Me("WB_Height"), UInteger)
            End Get
            Set(ByVal value As UInteger)
                Me("WB_Height") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.HpcMakerEx.My.MySettings
            Get
                Return Global.HpcMakerEx.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
