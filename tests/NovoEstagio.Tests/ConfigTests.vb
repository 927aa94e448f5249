''' <summary>
''' These tests exercise password change, the connection settings and the admin and support
''' configuration screens through the main menu, with each step wrapped in Run. Results are checked
''' three ways: through Config after Reload, through the usuarios and licencas tables, and through
''' the messages checked with Disse afterwards. TrocarSenha fills the three password boxes and saves
''' in one Run call. Licenca inserts a licencas row and sets Config.licencaUso to it before the
''' configuration screens are opened, and the closing SQL checks read that row. Several tests log
''' off and back in to show that settings saved in one session hold in the next.
''' </summary>
Public Class ConfigTests
    Inherits TesteDeTela

    ''' <summary>
    ''' Passing different values for nova and confirma exercises the check that they match.
    ''' </summary>
    Private Sub TrocarSenha(atual As String, nova As String, confirma As String)
        Run(Sub()
                Telas.F_Principal.MenuArquivo_TrocarSenha.PerformClick()
                Telas.F_TrocarSenha.tb_senha.Text = atual
                Telas.F_TrocarSenha.tb_novaSenha.Text = nova
                Telas.F_TrocarSenha.tb_ConfNovaSenha.Text = confirma
                Telas.F_TrocarSenha.bt_Gravar.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub TrocarSenha_NovaSenhaEntra()
        ' Bia logs in with the password "velha", which TrocarSenha must then be given as the
        ' current one.
        Entrar("user", "bia", "velha")
        TrocarSenha("velha", "nova1", "nova1")
        Assert.True(Disse("Senha alterada com sucesso!"))
        ' The stored password equals the new one exactly as typed.
        Assert.Equal("nova1", Sql("SELECT senha FROM usuarios WHERE usuario = 'bia'"))
        Run(Sub() Telas.F_Principal.MenuArquivo_Logoff.PerformClick())
        ' Logging in again with the new password shows the change reaches login, not only the
        ' table.
        Login("bia", "nova1")
        Run(Sub()
                Assert.False(Telas.F_Login.Visible)
                ' The footer shows the user name in upper case.
                Assert.Contains("BIA", Telas.F_Principal.Rodape_User.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TrocarSenha_RecusaSenhaErradaConfirmacaoESuporte()
        Entrar("admin", "ana", "s3nha")
        TrocarSenha("errada", "nova1", "nova1")
        ' A wrong current password is refused first; the query below shows the stored password is
        ' unchanged.
        Assert.True(Disse("correspondência entre a senha atual"))
        TrocarSenha("s3nha", "nova1", "nova2")
        Assert.True(Disse("correspondência entre a nova senha"))
        Assert.Equal("s3nha", Sql("SELECT senha FROM usuarios WHERE usuario = 'ana'"))
        Run(Sub() Telas.F_Principal.MenuArquivo_Logoff.PerformClick())
        ' This is the support login; even with ana's correct current password, the change is
        ' refused for it and the table keeps "s3nha".
        Login("Admin", SenhaSuporte())
        TrocarSenha("s3nha", "nova1", "nova1")
        Assert.True(Disse("não permitida para o usuário de Suporte"))
        Assert.Equal("s3nha", Sql("SELECT senha FROM usuarios WHERE usuario = 'ana'"))
    End Sub

    <Fact>
    Public Sub Conexao_GravaServidorELicencaJuntos()
        Entrar("suporte")
        ' The new address differs from Config.conexao2, so the check below can tell whether it was
        ' stored.
        Dim servidor = "server=10.0.0.9;database=x"
        Run(Sub()
                Telas.F_Principal.MenuSuporte_ConfigConexao.PerformClick()
                Dim f = Telas.F_Conexao
                Assert.Equal(Config.conexao2, f.tb_enderecoServidor.Text)
                Evento(f.lb_enderecoServidor, "Click")
                f.tb_enderecoServidor.Text = servidor
                f.bt_Gravar.PerformClick()
                ' The first save, without a licence, shows no message and leaves conexao2 as it
                ' was; the second argument is the text shown if the assertion fails.
                Assert.True(Mensagens.Count = 0 AndAlso Config.conexao2 <> servidor, "gravou sem licença")
                f.tb_licenca.Text = "LIC-9"
                f.bt_Gravar.PerformClick()
                ' The asserts after the reload compare Config with what was stored, so the server
                ' and the licence must have been written together.
                Config.Reload()
                Assert.True(Disse("Endereço do Servidor alterado com sucesso!"))
                Assert.Equal(servidor, Config.conexao2)
                Assert.Equal("LIC-9", Config.licencaUso)
            End Sub)
    End Sub

    ''' <summary>Puts a licence row in use (without the licence check, which runs only at the start).</summary>
    Private Sub Licenca()
        ' This row is the one the closing SQL checks of the configuration tests read.
        Sql("INSERT INTO licencas (empresa) VALUES ('LIC1')")
        Run(Sub() Config.licencaUso = "LIC1")
    End Sub

    <Fact>
    Public Sub Config_OpcoesGravamELiberamPesquisaDeApolices()
        Entrar("admin")
        Licenca()
        Run(Sub()
                Telas.F_Principal.Menu_Configuracoes.PerformClick()
                Dim f = Telas.F_Config
                ' Each Click event flips one option from off to on; the assertion below expects
                ' all four to be on after the reload.
                f.ob_simAlterarApolice.PerformClick()
                Evento(f.cb_agentes, "Click")
                Evento(f.cb_duploTCEAdmin, "Click")
                Evento(f.cb_maisQ2anosUser, "Click")
                Config.Reload()
                Assert.True(Config.alterarApolices And Config.User_CadApoliceAgInt And Config.Admin_DoisEstágios And Config.User_MaisQ2anos)
                Telas.F_Principal.MenuAdmin_ApoliceSeguro.PerformClick()
                ' With policy changes allowed, the policy screen shows its search button.
                Assert.True(Telas.F_Apolices.bt_buscar.Visible)
            End Sub)
        ' The same four flags read as 1 in the licencas row.
        Assert.Equal("1 1 1 1", Sql("SELECT CONCAT_WS(' ', alterarApolices, User_CadApoliceAgInt, Admin_DoisEstagios, User_MaisQ2anos) FROM licencas"))
    End Sub

    <Fact>
    Public Sub Config_AbreComAsOpcoesENaoDesmarcaOsTiposDeApolice()
        Entrar("admin")
        Licenca()
        Run(Sub()
                ' Two options are set in memory before the screen opens, so the form must show
                ' them checked when it loads.
                Config.User_CadApoliceAgInt = True
                Config.User_MaisQ2anos = True
                Telas.F_Principal.Menu_Configuracoes.PerformClick()
                Dim f = Telas.F_Config
                Assert.True(f.ob_sim.Checked And f.cb_agentes.Checked And f.cb_concedente.Checked And f.cb_maisQ2anosUser.Checked)
                ' Choosing "não" disables and clears the policy-type boxes, and the click on
                ' cb_maisQ2anosUser turns that option off; memory, the form and the table are all
                ' checked for this.
                f.ob_nao.PerformClick()
                Evento(f.cb_maisQ2anosUser, "Click")
                Assert.False(f.cb_agentes.Enabled Or f.cb_agentes.Checked Or f.cb_concedente.Checked)
                Assert.False(Config.User_CadApoliceAgInt Or Config.User_CadApoliceConced Or Config.User_MaisQ2anos)
                Telas.F_Principal.MenuAdmin_ApoliceSeguro.PerformClick()
                Assert.False(Telas.F_Apolices.bt_buscar.Visible)
            End Sub)
        Assert.Equal("0 0 0", Sql("SELECT CONCAT_WS(' ', User_CadApoliceAgInt, User_CadApoliceConced, User_MaisQ2anos) FROM licencas"))
    End Sub

    <Fact>
    Public Sub Configs_TelasEMatriculaValemNoProximoLogin()
        Entrar("suporte")
        Licenca()
        Run(Sub()
                Telas.F_Principal.MenuSuporte_ConfigTelas.PerformClick()
                Dim f = Telas.F_Configs
                ' No save button is pressed on this screen; the reload below and the SQL after Run
                ' show the values were stored anyway.
                Evento(f.cb_AC, "Click")
                f.tb_MatricMaxCaract.Text = "8"
                f.tb_MatricInicio.Text = "20"
                Config.Reload()
                Assert.True(Not Config.telaAC And Config.telaTCE And Config.MatriculaMaxCaract = 8 And Config.MatriculaInico = "20")
                Telas.F_Principal.MenuArquivo_Logoff.PerformClick()
                ' Bia is an ordinary user created after logoff, so the next login reads the new
                ' settings.
                GravarUsuario(0, "bia", "x", "user", True)
            End Sub)
        Assert.Equal("0 1 8 20", Sql("SELECT CONCAT_WS(' ', telaAC, telaTCE, MatriculaMaxCaract, MatriculaInico) FROM licencas"))
        Login("bia", "x")
        Run(Sub()
                ' Only AC was switched off, so attendance stays available.
                Assert.False(Telas.F_Principal.MenuSistemas_AC2.Available)
                Assert.True(Telas.F_Principal.MenuSistemas_Atendimento2.Available)
                Telas.F_Principal.MenuSistemas_TCE2.PerformClick()
                Dim t = Telas.F_TCEnovo
                Assert.Equal(8, t.tb_Matricula.MaxLength)
                t.tb_Matricula.Text = "191234"
                Evento(t.tb_Matricula, "LostFocus")
                ' With MatriculaInico "20", typing 191234 and leaving the field gives 201234: the
                ' first two characters are replaced by the configured start and the length stays
                ' 6.
                Assert.Equal("201234", t.tb_Matricula.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Configs_SemTelasEscondeSistemasDoUsuario()
        Entrar("suporte")
        Run(Sub()
                Telas.F_Principal.MenuSuporte_ConfigTelas.PerformClick()
                ' One click on each of the three screen boxes switches all of them off, so a user
                ' login has no system to list and the Sistemas menu is hidden.
                Evento(Telas.F_Configs.cb_AC, "Click")
                Evento(Telas.F_Configs.cb_atdo, "Click")
                Evento(Telas.F_Configs.cb_TCE, "Click")
                Telas.F_Principal.MenuArquivo_Logoff.PerformClick()
                GravarUsuario(0, "bia", "x", "user", True)
            End Sub)
        Login("bia", "x")
        Run(Sub() Assert.False(Telas.F_Principal.Menu_Sistemas2.Visible))
    End Sub

End Class
