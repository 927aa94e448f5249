Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.9.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("""user""")>  _
        Public Property Perfil() As String
            Get
                Return CType(Me("Perfil"),String)
            End Get
            Set
                Me("Perfil") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("""server=localhost;user id=root;password=YOUR_PASSWORD;database=estagioiueso_local""")>  _
        Public ReadOnly Property conexao() As String
            Get
                Return CType(Me("conexao"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Setor de Estágio - CALRIRIO")>  _
        Public Property NomeSistema_MsgBox() As String
            Get
                Return CType(Me("NomeSistema_MsgBox"),String)
            End Get
            Set
                Me("NomeSistema_MsgBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property UsuarioAtivo() As Integer
            Get
                Return CType(Me("UsuarioAtivo"),Integer)
            End Get
            Set
                Me("UsuarioAtivo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property telaAtdo() As Boolean
            Get
                Return CType(Me("telaAtdo"),Boolean)
            End Get
            Set
                Me("telaAtdo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property telaAC() As Boolean
            Get
                Return CType(Me("telaAC"),Boolean)
            End Get
            Set
                Me("telaAC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property telaTCE() As Boolean
            Get
                Return CType(Me("telaTCE"),Boolean)
            End Get
            Set
                Me("telaTCE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property User_CadApoliceAgInt() As Boolean
            Get
                Return CType(Me("User_CadApoliceAgInt"),Boolean)
            End Get
            Set
                Me("User_CadApoliceAgInt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property User_CadApoliceConced() As Boolean
            Get
                Return CType(Me("User_CadApoliceConced"),Boolean)
            End Get
            Set
                Me("User_CadApoliceConced") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Admin_DoisEstágios() As Boolean
            Get
                Return CType(Me("Admin_DoisEstágios"),Boolean)
            End Get
            Set
                Me("Admin_DoisEstágios") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property User_DoisEstagios() As Boolean
            Get
                Return CType(Me("User_DoisEstagios"),Boolean)
            End Get
            Set
                Me("User_DoisEstagios") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Admin_MaisQ2anos() As Boolean
            Get
                Return CType(Me("Admin_MaisQ2anos"),Boolean)
            End Get
            Set
                Me("Admin_MaisQ2anos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property User_MaisQ2anos() As Boolean
            Get
                Return CType(Me("User_MaisQ2anos"),Boolean)
            End Get
            Set
                Me("User_MaisQ2anos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property alterarApolices() As Boolean
            Get
                Return CType(Me("alterarApolices"),Boolean)
            End Get
            Set
                Me("alterarApolices") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("server=127.0.0.1;port=3306;user id=novoestagio;password=novoestagio;database=renvero_SetorEstagioCALRIRIO;CheckParameters=false;SslMode=None;Allow User Variables=true")>  _
        Public Property conexao2() As String
            Get
                Return CType(Me("conexao2"),String)
            End Get
            Set
                Me("conexao2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property User_CadMotivoAtdo() As Boolean
            Get
                Return CType(Me("User_CadMotivoAtdo"),Boolean)
            End Get
            Set
                Me("User_CadMotivoAtdo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MatriculaMaxCaract() As Integer
            Get
                Return CType(Me("MatriculaMaxCaract"),Integer)
            End Get
            Set
                Me("MatriculaMaxCaract") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MatriculaInico() As String
            Get
                Return CType(Me("MatriculaInico"),String)
            End Get
            Set
                Me("MatriculaInico") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property licencaUso() As String
            Get
                Return CType(Me("licencaUso"),String)
            End Get
            Set
                Me("licencaUso") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.NovoEstagio.My.MySettings
            Get
                Return Global.NovoEstagio.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
