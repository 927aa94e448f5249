Public Class ConfigTests
    Implements IDisposable

    Public Sub New()
        Limpar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Limpar()
    End Sub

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
        Entrar("user", "bia", "velha")
        TrocarSenha("velha", "nova1", "nova1")
        Assert.True(Disse("Senha alterada com sucesso!"))
        Assert.Equal("nova1", Sql("SELECT senha FROM usuarios WHERE usuario = 'bia'"))
        Run(Sub() Telas.F_Principal.MenuArquivo_Logoff.PerformClick())
        Login("bia", "nova1")
        Run(Sub()
                Assert.False(Telas.F_Login.Visible)
                Assert.Contains("BIA", Telas.F_Principal.Rodape_User.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TrocarSenha_RecusaSenhaErradaConfirmacaoESuporte()
        Entrar("admin", "ana", "s3nha")
        TrocarSenha("errada", "nova1", "nova1")
        Assert.True(Disse("correspondência entre a senha atual"))
        TrocarSenha("s3nha", "nova1", "nova2")
        Assert.True(Disse("correspondência entre a nova senha"))
        Assert.Equal("s3nha", Sql("SELECT senha FROM usuarios WHERE usuario = 'ana'"))
        Run(Sub() Telas.F_Principal.MenuArquivo_Logoff.PerformClick())
        Login("Admin", SenhaSuporte())
        TrocarSenha("s3nha", "nova1", "nova1")
        Assert.True(Disse("não permitida para o usuário de Suporte"))
        Assert.Equal("s3nha", Sql("SELECT senha FROM usuarios WHERE usuario = 'ana'"))
    End Sub

    <Fact>
    Public Sub Conexao_GravaServidorELicencaJuntos()
        Entrar("suporte")
        Dim servidor = "server=10.0.0.9;database=x"
        Run(Sub()
                Telas.F_Principal.MenuSuporte_ConfigConexao.PerformClick()
                Dim f = Telas.F_Conexao
                Assert.Equal(Config.conexao2, f.tb_enderecoServidor.Text)
                Evento(f.lb_enderecoServidor, "Click")
                f.tb_enderecoServidor.Text = servidor
                f.bt_Gravar.PerformClick()
                Assert.True(Mensagens.Count = 0 AndAlso Config.conexao2 <> servidor, "gravou sem licença")
                f.tb_licenca.Text = "LIC-9"
                f.bt_Gravar.PerformClick()
                Config.Reload()
                Assert.True(Disse("Endereço do Servidor alterado com sucesso!"))
                Assert.Equal(servidor, Config.conexao2)
                Assert.Equal("LIC-9", Config.licencaUso)
            End Sub)
    End Sub

    <Fact>
    Public Sub Configs_Sonda()
        Entrar("suporte")
        Run(Sub()
                Config.MatriculaMaxCaract = 7
                Telas.F_Principal.MenuSuporte_ConfigTelas.PerformClick()
                Application.DoEvents()
                Assert.Equal("7", Telas.F_Configs.tb_MatricMaxCaract.Text)
                Assert.True(Telas.F_Configs.cb_AC.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub Config_Sonda()
        Entrar("admin")
        Run(Sub()
                Telas.F_Principal.Menu_Configuracoes.PerformClick()
                Assert.True(Telas.F_Config.ob_naoAlterarApolice.Checked)
                Telas.F_Config.ob_simAterarApolice.PerformClick()
                Assert.True(Telas.F_Config.ob_simAterarApolice.Checked)
                Assert.True(Config.alterarApolices)
            End Sub)
    End Sub

End Class
