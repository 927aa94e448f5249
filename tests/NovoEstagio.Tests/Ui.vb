Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports MySql.Data.MySqlClient

''' <summary>
''' Runs the program's forms for the tests: one UI thread (My.Forms keeps its default instances per
''' thread), the message boxes answered and recorded, and a fresh database and settings per test.
''' </summary>
Friend Module Ui

    ''' <summary>The program's default form instances (My.Forms) of the UI thread.</summary>
    Public ReadOnly Property Telas As Global.NovoEstagio.My.MyProject.MyForms
        Get
            Return Global.NovoEstagio.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The program's settings (My.Settings).</summary>
    Public ReadOnly Property Config As Global.NovoEstagio.My.MySettings
        Get
            Return Global.NovoEstagio.My.MySettings.Default
        End Get
    End Property


    Private uiThread As Thread
    Private bomba As Control
    Private ReadOnly pronto As New ManualResetEventSlim(False)
    Private WithEvents relogio As System.Windows.Forms.Timer

    ''' <summary>The texts of the message boxes answered since the last Limpar.</summary>
    Public ReadOnly Mensagens As New List(Of String)
    ''' <summary>Exceptions that reached the UI thread's message loop (else a modal dialog would wait).</summary>
    Private ReadOnly erros As New List(Of Exception)
    ''' <summary>Answers for the next message boxes; with none queued, Yes or OK.</summary>
    Public ReadOnly Respostas As New Queue(Of DialogResult)

    Public ReadOnly Property Raiz As String
        Get
            Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            While Not File.Exists(Path.Combine(d.FullName, "db", "schema.sql"))
                d = d.Parent
            End While
            Return d.FullName
        End Get
    End Property

    ''' <summary>Runs the action on the UI thread and waits for it; its exception is rethrown.</summary>
    Public Sub Run(acao As Action)
        Iniciar()
        Dim erro As Exception = Nothing
        Dim feito = bomba.BeginInvoke(New Action(Sub()
                                                     Try
                                                         acao()
                                                     Catch ex As Exception
                                                         erro = ex
                                                     End Try
                                                 End Sub))
        If Not feito.AsyncWaitHandle.WaitOne(TimeSpan.FromMinutes(2)) Then
            Throw New TimeoutException("the UI thread is stuck; open: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name & " '" & f.Text & "'")))
        End If
        If erro Is Nothing AndAlso erros.Count > 0 Then erro = erros(0)
        erros.Clear()
        If erro IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erro).Throw()
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Dim r As T
        Run(Sub() r = f())
        Return r
    End Function

    Private Sub Iniciar()
        If uiThread IsNot Nothing Then Return
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        uiThread = New Thread(Sub()
                                  Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
                                  Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("pt-BR")
                                  bomba = New Control()
                                  bomba.CreateControl()
                                  Dim h = bomba.Handle
                                  AddHandler Application.ThreadException, Sub(s, e) erros.Add(e.Exception)
                                  relogio = New System.Windows.Forms.Timer With {.Interval = 50}
                                  relogio.Start()
                                  pronto.Set()
                                  Application.Run()
                              End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        pronto.Wait()
    End Sub

    ''' <summary>Answers each message box the program opens, and records its text.</summary>
    Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles relogio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim texto = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Dim botoes = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                Mensagens.Add(texto)
                Dim resposta As DialogResult
                If Respostas.Count > 0 Then
                    resposta = Respostas.Dequeue()
                ElseIf botoes = MessageBoxButtons.YesNo OrElse botoes = MessageBoxButtons.YesNoCancel Then
                    resposta = DialogResult.Yes
                Else
                    resposta = DialogResult.OK
                End If
                f.DialogResult = resposta
            End If
        Next
    End Sub

    ''' <summary>Moves the program's own connection (conexao2) to NOVOESTAGIO_DB_PORT when it is set.</summary>
    Private Sub Conexao()
        ' Read before any Save: in Mono's test host a string setting unread at a Save comes back empty.
        Dim texto = Config.conexao2
        Dim porta = Environment.GetEnvironmentVariable("NOVOESTAGIO_DB_PORT")
        If porta IsNot Nothing Then Config.conexao2 = texto.Replace("port=3306", "port=" & porta)
    End Sub

    ''' <summary>Closes every form, drops the default instances, resets the settings and the database.</summary>
    Public Sub Limpar()
        Run(Sub()
                For i = Application.OpenForms.Count - 1 To 0 Step -1
                    Application.OpenForms(i).Dispose()
                Next
                Dim forms = Telas
                For Each p In forms.GetType().GetProperties()
                    If GetType(Form).IsAssignableFrom(p.PropertyType) AndAlso p.CanWrite Then p.SetValue(forms, Nothing)
                Next
                ConfigNova()
                Config.Reset()
                Conexao()
                MySqlConnection.ClearAllPools()
                M_Conectar.fechar()
            End Sub)
        BancoNovo()
        Mensagens.Clear()
        Respostas.Clear()
    End Sub

    ''' <summary>Deletes the tests' saved settings (user.config): each test starts in a home that holds none yet.</summary>
    Private Sub ConfigNova()
        Dim dados = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        If Not Directory.Exists(dados) Then Return
        For Each empresa In Directory.GetDirectories(dados)
            For Each d In Directory.GetDirectories(empresa, "NovoEstagio.Tests_*")
                File.Delete(Path.Combine(d, "user.config"))
            Next
        Next
    End Sub

    ''' <summary>Recreates the database from db/schema.sql through the server's socket.</summary>
    Public Sub BancoNovo()
        Dim dados = If(Environment.GetEnvironmentVariable("NOVOESTAGIO_DATA"), Path.Combine(Raiz, ".data"))
        Dim sock = Path.Combine(Path.GetFullPath(dados), "mariadb.sock")
        Dim script = "DROP DATABASE IF EXISTS renvero_SetorEstagioCALRIRIO;" & vbLf & File.ReadAllText(Path.Combine(Raiz, "db", "schema.sql"))
        Dim psi As New ProcessStartInfo("mariadb", "--socket=" & sock & " -uroot") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardError = True}
        Using p = Process.Start(psi)
            p.StandardInput.Write(script)
            p.StandardInput.Close()
            Dim erro = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception("schema.sql: " & erro)
        End Using
    End Sub

    ''' <summary>Runs SQL on the program's database and gives the first column of the first row.</summary>
    Public Function Sql(comando As String) As Object
        Using c As New MySqlConnection(Config.conexao2)
            c.Open()
            Return New MySqlCommand(comando, c).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Starts the program's main form, as My.Application does, with the login inside it.</summary>
    Public Sub AbrirPrograma()
        Run(Sub()
                Telas.F_Principal.Show()
                Application.DoEvents()
            End Sub)
    End Sub

    ''' <summary>Types a user and password into F_Login and presses Enter.</summary>
    Public Sub Login(usuario As String, senha As String)
        Run(Sub()
                Telas.F_Login.tb_user.Text = usuario
                Telas.F_Login.tb_senha.Text = senha
                Tecla(Telas.F_Login, Keys.Enter)
                Application.DoEvents()
            End Sub)
    End Sub

    ''' <summary>Saves a user through the program's GravarUsuario and logs it in.</summary>
    Public Sub Entrar(Optional perfil As String = "admin", Optional usuario As String = "ana", Optional senha As String = "s3nha")
        AbrirPrograma()
        If perfil = "suporte" Then
            Login("Admin", SenhaSuporte())
        Else
            Run(Sub() GravarUsuario(0, usuario, senha, perfil, True))
            Login(usuario, senha)
        End If
    End Sub

    ''' <summary>The support password that ConferirSenha accepts at this hour (digits 3 and 4 chosen as 1 and 2).</summary>
    Public Function SenhaSuporte() As String
        For tentativa = 1 To 3
            Dim agora = Now
            Dim hh = Format(agora, "HH"), dd = Format(agora, "dd")
            Dim s1 = CInt(hh.Substring(0, 1) & dd.Substring(1, 1))
            Dim s2 = CInt(dd.Substring(0, 1) & hh.Substring(1, 1))
            Dim m1 = CInt(Left(CStr((s1 * 10) / 2), 2))
            Dim m2 = CInt(Right(CStr(s2 * 1), 2))
            Dim senha = Format(s1, "00").Substring(1, 1) & Format(s2, "00").Substring(0, 1) & "12" &
                        Format(m1, "00").Substring(0, 1) & Format(m2, "00").Substring(1, 1)
            If ConferirSenha("Admin", senha) = "perfil Suporte" Then Return senha
        Next
        Throw New Exception("no support password")
    End Function

    ''' <summary>Raises a key press on a form or control, as the keyboard would.</summary>
    Public Sub Tecla(alvo As Control, tecla As Keys)
        Dim m = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(alvo, {New KeyEventArgs(tecla)})
    End Sub

    ''' <summary>Presses a shortcut (menu keys) on a form, as the keyboard would.</summary>
    Public Sub Atalho(alvo As Form, teclas As Keys)
        Dim msg = Message.Create(alvo.Handle, &H100, CType(teclas And Keys.KeyCode, IntPtr), IntPtr.Zero)
        Dim m = GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(alvo, New Object() {msg, teclas})
    End Sub

    ''' <summary>Raises a focus event (Enter, Leave, LostFocus, ...) on a control.</summary>
    Public Sub Evento(alvo As Control, nome As String)
        Dim m = GetType(Control).GetMethod("On" & nome, BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(alvo, {EventArgs.Empty})
    End Sub

    ''' <summary>Whether a message box with this text was answered since the last Limpar.</summary>
    Public Function Disse(trecho As String) As Boolean
        Return Mensagens.Any(Function(m) m.Contains(trecho))
    End Function

End Module

''' <summary>A test class of the program's forms: each test starts and ends with Limpar.</summary>
Public MustInherit Class TesteDeTela
    Implements IDisposable

    Protected Sub New()
        Limpar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Limpar()
    End Sub

End Class
