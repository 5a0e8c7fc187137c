'------------------------------------------------------------------------------
' User settings of the program (see Settings.settings).
'------------------------------------------------------------------------------

Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property user_id() As String
            Get
                Return CType(Me("user_id"), String)
            End Get
            Set(ByVal value As String)
                Me("user_id") = value
            End Set
        End Property

        ' Kept and saved protected for the current user (ProtectedData), never as plain text; a
        ' value that does not unprotect (none saved yet) reads as empty.
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property password() As String
            Get
                Try
                    Return Global.System.Text.Encoding.UTF8.GetString(Global.System.Security.Cryptography.ProtectedData.Unprotect(Global.System.Convert.FromBase64String(CType(Me("password"), String)), Nothing, Global.System.Security.Cryptography.DataProtectionScope.CurrentUser))
                Catch
                    Return ""
                End Try
            End Get
            Set(ByVal value As String)
                Me("password") = Global.System.Convert.ToBase64String(Global.System.Security.Cryptography.ProtectedData.Protect(Global.System.Text.Encoding.UTF8.GetBytes(value), Nothing, Global.System.Security.Cryptography.DataProtectionScope.CurrentUser))
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property autenticato() As Boolean
            Get
                Return CType(Me("autenticato"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("autenticato") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property nome_cliente() As String
            Get
                Return CType(Me("nome_cliente"), String)
            End Get
            Set(ByVal value As String)
                Me("nome_cliente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property id_utente() As String
            Get
                Return CType(Me("id_utente"), String)
            End Get
            Set(ByVal value As String)
                Me("id_utente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property forza_porta() As Boolean
            Get
                Return CType(Me("forza_porta"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("forza_porta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("COM1")> _
        Public Property seriale_porta() As String
            Get
                Return CType(Me("seriale_porta"), String)
            End Get
            Set(ByVal value As String)
                Me("seriale_porta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("38400")> _
        Public Property seriale_velocita() As Integer
            Get
                Return CType(Me("seriale_velocita"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("seriale_velocita") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property attiva_debug() As Boolean
            Get
                Return CType(Me("attiva_debug"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("attiva_debug") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.zenrovex.My.MySettings
            Get
                Return Global.zenrovex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
