''' <summary>
''' Main MDI window that starts each session in a default "user" profile, shows the deployed version
''' in the status bar and, when a licence key is set, checks its expiry and loads licence-driven
''' options from the "licencas" table into user settings before showing the login form inside
''' itself. Menu handlers open other forms as MDI children. Three system screens open only when
''' their licence flag is true. Logoff closes the other open forms, resets the profile and shows
''' login again. The saved settings are the state shared between the load step, the menu checks and
''' F_Login.AbrirPerfil.
''' </summary>
Public Class F_Principal

    Private Sub F_Principal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Active user and profile are reset and saved before AbrirPerfil runs, so the profile
        ' applied at startup is the default one rather than whatever a previous session left
        ' saved.
        My.Settings.UsuarioAtivo = 0
        My.Settings.Perfil = "user"
        My.Settings.Save()
        F_Login.AbrirPerfil()

        Rodape_Data.Width = 170
        Rodape_User.Width = 280
        Rodape_Espaco.Width = 653
        Rodape_Versao.Width = 105
        Rodape_Espaco.Text = ""

        ' CurrentDeployment throws InvalidDeploymentException when the program was not launched as
        ' a ClickOnce deployment, so running it any other way fails here.
        Dim v As System.Version = System.Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion
        Rodape_Versao.Text = String.Format("Versão: {0}.{1}.{2}.{3}", v.Major, v.Minor, v.Build, v.Revision)

        ' With an empty licence key there is no expiry check, and the option settings below keep
        ' their previously saved values.
        If My.Settings.licencaUso <> "" Then

            Dim validade As Date = validadeDoSistema()
            ' DateDiff with DateInterval.Day counts whole days and drops any partial day, so the
            ' +1 keeps the final partial day valid: a result of 0 (less than a day left) becomes 1
            ' and passes, while -1 becomes 0 and counts as expired.
            Dim empresa_validade As Integer = DateDiff(DateInterval.Day, Now, validade) + 1

            If empresa_validade <= 0 Then
                ' After this message, End stops the process at once without running the forms'
                ' closing events.
                MsgBox("A licença de uso desse sistema está expirada." & vbNewLine & "Contactar o suporte!", vbCritical, My.Settings.NomeSistema_MsgBox)
                End

            ElseIf ((empresa_validade) <= 30) Then
                ' Within 30 days the user is only warned, and loading continues.
                MsgBox("A licença de uso desse sistema irá expirar em " & empresa_validade & " dia(s)." & vbNewLine & "Contactar o suporte!", vbInformation, My.Settings.NomeSistema_MsgBox)

            End If

            ' Each setting is overwritten from the column of the licencas row whose empresa
            ' matches the licence key. NomeSistema_MsgBox is refreshed only after the expiry
            ' messages above, so those messages show the title saved from the previous run.
            My.Settings.NomeSistema_MsgBox = Localizar_Generico_na_tabela("nomeSistema", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.telaAtdo = Localizar_Generico_na_tabela("telaAtdo", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.telaAC = Localizar_Generico_na_tabela("telaAC", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.telaTCE = Localizar_Generico_na_tabela("telaTCE", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.User_CadApoliceAgInt = Localizar_Generico_na_tabela("User_CadApoliceAgInt", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.User_CadApoliceConced = Localizar_Generico_na_tabela("User_CadApoliceConced", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.Admin_DoisEstágios = Localizar_Generico_na_tabela("Admin_DoisEstagios", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.User_DoisEstagios = Localizar_Generico_na_tabela("User_DoisEstagios", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.Admin_MaisQ2anos = Localizar_Generico_na_tabela("Admin_MaisQ2anos", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.User_MaisQ2anos = Localizar_Generico_na_tabela("User_MaisQ2anos", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.alterarApolices = Localizar_Generico_na_tabela("alterarApolices", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.User_CadMotivoAtdo = Localizar_Generico_na_tabela("User_CadMotivoAtdo", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.MatriculaMaxCaract = Localizar_Generico_na_tabela("MatriculaMaxCaract", "licencas", "empresa", My.Settings.licencaUso, "")
            My.Settings.MatriculaInico = Localizar_Generico_na_tabela("MatriculaInico", "licencas", "empresa", My.Settings.licencaUso, "")

            ' Saving persists the licence options, so later runs keep them even if the lookup is
            ' skipped.
            My.Settings.Save()

        End If

        ' Login is shown last, after the profile and licence options are in place.
        F_Login.MdiParent = Me
        F_Login.Show()

    End Sub
    Private Sub MenuArquivo_TrocarSenha_Click(sender As Object, e As EventArgs) Handles MenuArquivo_TrocarSenha.Click

        ' This refers to the VB default form instance, so repeated clicks reuse one window. After
        ' that window is closed, the next access creates a fresh instance. The same holds for the
        ' other menu handlers.
        F_TrocarSenha.MdiParent = Me
        F_TrocarSenha.Show()

    End Sub

    Private Sub MenuArquivo_Logoff_Click(sender As Object, e As EventArgs) Handles MenuArquivo_Logoff.Click

        ' The loop runs backwards because each Close removes a form from OpenForms and shifts the
        ' later indexes. Comparing names keeps this main window open.
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            If Application.OpenForms.Item(i).Name <> Me.Name Then
                Application.OpenForms(i).Close()
            End If
        Next

        My.Settings.Perfil = "user"
        My.Settings.Save()
        F_Login.AbrirPerfil()

        F_Login.MdiParent = Me
        F_Login.Show()

    End Sub

    ''' <summary>
    ''' Ends the program the same abrupt way as the expired-licence path.
    ''' </summary>
    Private Sub MenuArquivo_Sair_Click(sender As Object, e As EventArgs) Handles MenuArquivo_Sair.Click

        End

    End Sub

    Private Sub MenuSistemas_Atendimento2_Click(sender As Object, e As EventArgs) Handles MenuSistemas_Atendimento2.Click
        ' When the licence flag is false the click does nothing and shows no message, and the same
        ' applies to the AC and TCE items.
        If My.Settings.telaAtdo = True Then
            F_Atendimento.MdiParent = Me
            F_Atendimento.Show()
        End If
    End Sub

    Private Sub MenuSistemas_AC2_Click(sender As Object, e As EventArgs) Handles MenuSistemas_AC2.Click
        If My.Settings.telaAC = True Then
            F_Acordo.MdiParent = Me
            F_Acordo.Show()
        End If
    End Sub

    Private Sub MenuSistemas_TCE2_Click(sender As Object, e As EventArgs) Handles MenuSistemas_TCE2.Click
        If My.Settings.telaTCE = True Then
            F_TCEnovo.MdiParent = Me
            F_TCEnovo.Show()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the system screens, the administration items check no licence flag here.
    ''' </summary>
    Private Sub MenuAdmin_Usuários_Click(sender As Object, e As EventArgs) Handles MenuAdmin_Usuários.Click

        F_Usuarios.MdiParent = Me
        F_Usuarios.Show()

    End Sub

    Private Sub MenuAdmin_Cursos_Click(sender As Object, e As EventArgs) Handles MenuAdmin_Cursos.Click

        F_Cursos.MdiParent = Me
        F_Cursos.Show()

    End Sub

    Private Sub MenuAdmin_AgentesIntegacao_Click(sender As Object, e As EventArgs) Handles MenuAdmin_AgentesIntegacao.Click

        F_Agente.MdiParent = Me
        F_Agente.Show()

    End Sub

    Private Sub MenuAdmin_ApoliceSeguro_Click(sender As Object, e As EventArgs) Handles MenuAdmin_ApoliceSeguro.Click

        F_Apolices.MdiParent = Me
        F_Apolices.Show()

    End Sub

    Private Sub MenuAdmin_MotivoAtdo_Click(sender As Object, e As EventArgs) Handles MenuAdmin_MotivoAtdo.Click

        F_AtendimentoMotivo.MdiParent = Me
        F_AtendimentoMotivo.Show()

    End Sub
    Private Sub MenuAdmin_ExportarExcel_Click(sender As Object, e As EventArgs) Handles MenuAdmin_ExportarExcel.Click

        F_Exportar.MdiParent = Me
        F_Exportar.Show()

    End Sub
    Private Sub Menu_Configuracoes_Click(sender As Object, e As EventArgs) Handles Menu_Configuracoes.Click

        F_Config.MdiParent = Me
        F_Config.Show()

    End Sub
    Private Sub Menu_Sobre_Click(sender As Object, e As EventArgs) Handles Menu_Sobre.Click

        F_Sobre.MdiParent = Me
        F_Sobre.Show()

    End Sub
    Private Sub MenuSuporte_ConfigTelas_Click(sender As Object, e As EventArgs) Handles MenuSuporte_ConfigTelas.Click
        F_Configs.MdiParent = Me
        F_Configs.Show()
    End Sub

    Private Sub MenuSuporte_ConfigConexao_Click(sender As Object, e As EventArgs) Handles MenuSuporte_ConfigConexao.Click

        F_Conexao.MdiParent = Me
        F_Conexao.Show()

    End Sub
    Private Sub MenuSuporte_ComandoSQL_Click(sender As Object, e As EventArgs) Handles MenuSuporte_ComandoSQL.Click

        F_SQL.MdiParent = Me
        F_SQL.Show()

    End Sub

    Private Sub TesteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TesteToolStripMenuItem.Click
        ' Reports how many F_Login instances are currently open.
        MsgBox(My.Application.OpenForms.OfType(Of F_Login).Count)
    End Sub

    Private Sub MenuCoord_Controle_Click(sender As Object, e As EventArgs) Handles MenuCoord_Controle.Click

        F_Coordenadores.MdiParent = Me
        F_Coordenadores.Show()

    End Sub

    Private Sub MenuSistemas_Finalizacao_Click(sender As Object, e As EventArgs) Handles MenuSistemas_Finalizacao.Click

        F_Finalizacao.MdiParent = Me
        F_Finalizacao.Show()

    End Sub

End Class
