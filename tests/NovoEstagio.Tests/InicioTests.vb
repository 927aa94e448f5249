Imports System.IO
Imports System.Threading
Imports System.Xml.Linq

Public Class InicioTests
    Inherits TesteDeTela

    <Fact>
    Public Sub Inicio_AbreComLoginERodape()
        ' Started twice in a new home, the second start reads what the first saved: a wrong password
        ' is looked up in the database and refused in a box titled with NomeSistema_MsgBox (without
        ' the connection, an untitled "Ops!" box comes first).
        Dim casa = CasaNova()
        ' Both starts use the same home folder: the first only creates the saved settings and the
        ' second reuses them. Each process is killed in Finally, so a failed assertion does not
        ' leave a window open for the next start.
        For inicio = 1 To 2
            Using p = Programa(casa)
                Try
                    ' Janela blocks until a window whose title contains "Setor de Est" exists,
                    ' then waits 1.5 s so the keystrokes below reach a form that is ready.
                    Dim id = Janela()
                    If inicio = 2 Then
                        ' windowfocus --sync waits until the window really has focus; without it
                        ' the typed text could go to whatever window is active.
                        Xdotool("windowfocus --sync " & id)
                        Xdotool("type --delay 30 fulano")
                        ' Tab moves from the typed login to the next field, and Return submits the
                        ' wrong password.
                        Xdotool("key Tab")
                        Xdotool("type --delay 30 errada")
                        Xdotool("key Return")
                        Dim caixa = ""
                        ' Polls up to 20 times at 500 ms, about 10 s, for the refusal box. The
                        ' pattern is anchored at both ends so only that exact title matches, and
                        ' ".*" spares matching the accented letter literally.
                        For tentativa = 1 To 20
                            caixa = Xdotool("search --name ""^Setor de Est.*gio - CALRIRIO$""")
                            If caixa <> "" Then Exit For
                            Thread.Sleep(500)
                        Next
                        Assert.True(caixa <> "", "the second start shows no box titled 'Setor de Estágio - CALRIRIO'")
                    End If
                Finally
                    p.Kill()
                    p.WaitForExit()
                End Try
            End Using
        Next
        ' After the separate processes, the program is opened in-process on the tests' UI thread
        ' to check its state before any login.
        AbrirPrograma()
        Run(Sub()
                Assert.True(Telas.F_Login.Visible)
                Assert.Same(Telas.F_Principal, Telas.F_Login.MdiParent)
                ' The footer holds today's date as dd/MM/yyyy, and the user id reads "0000" while
                ' nobody is logged in.
                Assert.Contains(Format(Now, "dd/MM/yyyy"), Telas.F_Principal.Rodape_Data.Text)
                Assert.Equal("0000", Telas.F_Principal.Rodape_ID_Usuario.Text)
                Dim v = GetType(F_Principal).Assembly.GetName().Version
                Assert.Equal(String.Format("Versão: {0}.{1}.{2}.{3}", v.Major, v.Minor, v.Build, v.Revision), Telas.F_Principal.Rodape_Versao.Text)
                Assert.False(Telas.F_Principal.Menu_Arquivo.Enabled)
            End Sub)
    End Sub

    ''' <summary>With a licence key in My.Settings, the check can't reach its server and the start fails.</summary>
    <Fact>
    Public Sub Inicio_ComChaveDeLicencaERecusado()
        ' The first start only has to create user.config under HOME/.local/share/NovoEstagio, so
        ' the process is killed once its window is up.
        Dim casa = CasaNova()
        Using p = Programa(casa)
            Janela()
            p.Kill()
            p.WaitForExit()
        End Using
        ' The search is recursive because the folder level below NovoEstagio is not fixed by this
        ' code; the first user.config found is used.
        Dim cfg = Directory.GetFiles(Path.Combine(casa, ".local", "share", "NovoEstagio"), "user.config", SearchOption.AllDirectories)(0)
        Dim doc = XDocument.Load(cfg)
        ' First throws if no setting named licencaUso was saved, which makes the test fail before
        ' the second start.
        doc.Descendants("setting").First(Function(s) s.Attribute("name").Value = "licencaUso").Element("value").Value = "CHAVE"
        doc.Save(cfg)
        Using p = Programa(casa)
            Try
                ' Allows up to 60 s for the process to end by itself; a nonzero exit code counts
                ' as the refused start.
                Assert.True(p.WaitForExit(60000), "the start goes on with a licence key")
                Assert.NotEqual(0, p.ExitCode)
            Finally
                ' Kills the process only when the wait timed out, so a hung start does not outlive
                ' the test.
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Login_CadaPerfilGanhaSeusMenus()
        Entrar("user", "bia", "1")
        Run(Sub()
                ' No message box may appear during a successful login.
                Assert.Empty(Mensagens)
                Assert.False(Telas.F_Login.Visible)
                Assert.True(Telas.F_Principal.Menu_Arquivo.Enabled)
                Assert.True(Telas.F_Principal.Menu_Sistemas2.Visible)
                Assert.False(Telas.F_Principal.Menu_Administracao.Visible)
                ' The footer shows the login in upper case ("bia" becomes "BIA") and the user id
                ' padded to four digits.
                Assert.Equal("Sistema em uso por: BIA", Telas.F_Principal.Rodape_User.Text)
                Assert.Equal("0001", Telas.F_Principal.Rodape_ID_Usuario.Text)
                ' Logging off inside the same Run brings F_Login back, so the next Login can type
                ' into it.
                Telas.F_Principal.MenuArquivo_Logoff.PerformClick()
            End Sub)
        Run(Sub() GravarUsuario(0, "caio", "2", "coord", True))
        Login("caio", "2")
        Run(Sub()
                ' A coord profile sees neither Sistemas2 nor Administração.
                Assert.False(Telas.F_Principal.Menu_Sistemas2.Visible)
                Assert.False(Telas.F_Principal.Menu_Administracao.Visible)
                Telas.F_Principal.MenuArquivo_Logoff.PerformClick()
            End Sub)
        Run(Sub() GravarUsuario(0, "ana", "3", "admin", True))
        Login("ana", "3")
        Run(Sub()
                ' The admin profile gets Administração and Configurações, but Suporte stays
                ' hidden.
                Assert.True(Telas.F_Principal.Menu_Administracao.Visible)
                Assert.True(Telas.F_Principal.Menu_Configuracoes.Visible)
                Assert.False(Telas.F_Principal.Menu_Suporte.Visible)
                Telas.F_Principal.MenuArquivo_Logoff.PerformClick()
            End Sub)
        ' The support login is "Admin" with the password SenhaSuporte computes for the current
        ' hour; no user row is saved for it here, and the footer names it SUPORTE TÉCNICO.
        Login("Admin", SenhaSuporte())
        Run(Sub()
                Assert.True(Telas.F_Principal.Menu_Suporte.Visible)
                Assert.Equal("Sistema em uso por: SUPORTE TÉCNICO", Telas.F_Principal.Rodape_User.Text)
            End Sub)
        Assert.Empty(Mensagens)
    End Sub

    <Fact>
    Public Sub Login_RecusaSenhaErradaECampoVazio()
        ' Only AbrirPrograma runs here, because the test saves its own user before trying the
        ' logins.
        AbrirPrograma()
        Run(Sub() GravarUsuario(0, "bia", "certa", "user", True))
        Login("bia", "errada")
        Assert.True(Disse("Não foi encontrada correspondência entre o login e senha informada"), String.Join("|", Mensagens))
        ' An empty password gets its own message, different from a wrong one.
        Login("bia", "")
        Assert.True(Disse("usuário e senha estejam preenchidos"), String.Join("|", Mensagens))
        ' Cleared so the next Disse can match only a box raised by the Admin attempt.
        Mensagens.Clear()
        Login("Admin", "12")
        Assert.True(Disse("Não foi encontrada correspondência entre o login e senha informada"), String.Join("|", Mensagens))
        Run(Sub()
                Assert.True(Telas.F_Login.Visible)
                ' After the refusals the login form stays visible and its password field is
                ' emptied.
                Assert.Equal("", Telas.F_Login.tb_senha.Text)
                ' Ctrl+Alt+Shift+C on the login form shows a box with the connection text. The
                ' assertions want the database name in it, but not the password part of the
                ' connection string.
                Atalho(Telas.F_Login, Keys.Control Or Keys.Alt Or Keys.Shift Or Keys.C)
            End Sub)
        Assert.True(Disse("database=renvero_SetorEstagioCALRIRIO"), String.Join("|", Mensagens))
        Assert.False(Disse("password=novoestagio"), String.Join("|", Mensagens))
    End Sub

    <Fact>
    Public Sub Logoff_FechaAsTelasEVoltaAoLogin()
        Entrar("admin")
        Run(Sub()
                Telas.F_Principal.MenuAdmin_Cursos.PerformClick()
                Telas.F_Principal.Menu_Sobre.PerformClick()
                Telas.F_Principal.MenuArquivo_Logoff.PerformClick()
                ' Logoff disposes the child forms: afterwards OpenForms holds no instance of
                ' either type, and Arquivo is disabled again.
                Assert.False(Application.OpenForms.OfType(Of F_Cursos).Any())
                Assert.False(Application.OpenForms.OfType(Of F_Sobre).Any())
                Assert.True(Telas.F_Login.Visible)
                Assert.False(Telas.F_Principal.Menu_Arquivo.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Sobre_MostraNomeVersaoEFigura()
        Entrar("user")
        Run(Sub()
                Telas.F_Principal.Menu_Sobre.PerformClick()
                Dim sobre = Telas.F_Sobre
                Assert.True(sobre.Visible)
                Assert.Equal("NovoEstagio", sobre.lb_Nome.Text)
                ' The about box shows the same version text as the main form's footer.
                Assert.Equal(Telas.F_Principal.Rodape_Versao.Text, sobre.lb_Versao.Text)
                Assert.NotNull(sobre.pb_Sobre.Image)
                sobre.bt_Sair.PerformClick()
                Assert.False(Application.OpenForms.OfType(Of F_Sobre).Any())
            End Sub)
    End Sub

    <Fact>
    Public Sub ComandoSql_MostraLinhasOuErro()
        Entrar("suporte")
        Run(Sub()
                ' Saved directly on the UI thread within the same Run, so the query below sees the
                ' row.
                GravarUsuario(0, "bia", "1", "user", True)
                Telas.F_Principal.MenuSuporte_ComandoSQL.PerformClick()
                Dim f = Telas.F_SQL
                f.tb_Comando.Text = "SELECT usuario, permissao FROM usuarios"
                f.bt_Executar.PerformClick()
                Assert.Equal(1, f.DataGridView1.Rows.Count)
                Assert.Equal("bia", f.DataGridView1.Rows(0).Cells(0).Value)
                ' A query on a missing table does not throw here; the server's error text ends up
                ' in a message box that names the table.
                f.tb_Comando.Text = "SELECT nada FROM tabela_que_nao_existe"
                f.bt_Executar.PerformClick()
                Assert.True(Disse("tabela_que_nao_existe"))
                f.bt_Sair.PerformClick()
                Assert.False(Application.OpenForms.OfType(Of F_SQL).Any())
            End Sub)
    End Sub

    ''' <summary>Arquivo → Sair ends the program: run as its users run it, in its own process.</summary>
    <Fact>
    Public Sub Sair_EncerraOPrograma()
        ' Runs as a separate process driven by xdotool, because Sair ends the process that hosts
        ' it.
        Using p = Programa(CasaNova())
            Try
                Dim id = Janela()
                Xdotool("windowfocus --sync " & id)
                ' Clicks at fixed window coordinates, (40,15) for the Arquivo menu and (60,90) for
                ' its item; moving the menu layout breaks these.
                Xdotool("mousemove --window " & id & " 40 15 click 1")
                Xdotool("mousemove --window " & id & " 60 90 click 1")
                ' Before login the clicks must do nothing, so the process is still running 1.5 s
                ' later.
                Assert.False(p.WaitForExit(1500), "Arquivo is off before login")
                Xdotool("windowfocus --sync " & id)
                Xdotool("type --delay 30 Admin")
                Xdotool("key Tab")
                Xdotool("type --delay 30 " & SenhaSuporte())
                Xdotool("key Return")
                Thread.Sleep(1500)
                ' Up to 5 rounds of menu then item, each waiting 3 s for the exit, because a click
                ' can arrive before the menu has opened.
                For tentativa = 1 To 5
                    Xdotool("mousemove --window " & id & " 40 15 click 1")
                    Thread.Sleep(700)
                    Xdotool("mousemove --window " & id & " 60 90 click 1")
                    If p.WaitForExit(3000) Then Exit For
                Next
                Assert.True(p.HasExited)
                ' Exit code 0 tells a normal Sair apart from a killed or refused start.
                Assert.Equal(0, p.ExitCode)
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

    ''' <summary>Starts NovoEstagio.exe under Mono, as ./start does, with its settings in HOME=casa.</summary>
    Private Function Programa(casa As String) As Process
        ' The exe must already be built in the Debug net48 folder under Raiz.
        Dim exe = Path.Combine(Raiz, "src", "bin", "Debug", "net48", "NovoEstagio.exe")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """") With {
            .UseShellExecute = False, .WorkingDirectory = Path.GetDirectoryName(exe)}
        ' HOME decides where the program keeps its settings, so a fresh folder starts with none;
        ' LANG gives it the Brazilian Portuguese locale.
        psi.EnvironmentVariables("HOME") = casa
        psi.EnvironmentVariables("LANG") = "pt_BR.UTF-8"
        Return Process.Start(psi)
    End Function

    Private Function CasaNova() As String
        ' The "N" format of the Guid is 32 hex digits without dashes, which makes a unique folder
        ' for each call; nothing here deletes it.
        Dim casa = Path.Combine(Path.GetTempPath(), "novoestagio-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(casa)
        Return casa
    End Function

    ''' <summary>Waits for the program's main window and gives its id.</summary>
    Private Function Janela() As String
        ' search --sync blocks until some window matches and prints one id per line; the first id
        ' is used.
        Dim id = Xdotool("search --sync --name ""Setor de Est""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)(0)
        Thread.Sleep(1500)
        Return id
    End Function

    Private Function Xdotool(argumentos As String) As String
        Dim psi As New ProcessStartInfo("xdotool", argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(psi)
            ' Output is read asynchronously before the wait, so a full pipe cannot stall xdotool.
            ' After 30 s it is killed, and the output read so far is returned.
            Dim saida = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(30000) Then p.Kill()
            Return saida.Result
        End Using
    End Function

End Class
