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

End Class
