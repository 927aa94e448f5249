Public Class InicioTests
    Implements IDisposable

    Public Sub New()
        Limpar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Limpar()
    End Sub

    <Fact>
    Public Sub Inicio_AbreMaximizadoComLoginERodape()
        AbrirPrograma()
        Run(Sub()
                Assert.True(Telas.F_Login.Visible)
                Assert.Same(Telas.F_Principal, Telas.F_Login.MdiParent)
                Assert.Contains(Format(Now, "dd/MM/yyyy"), Telas.F_Principal.Rodape_Data.Text)
                Assert.Equal("0000", Telas.F_Principal.Rodape_ID_Usuario.Text)
                Dim v = GetType(F_Principal).Assembly.GetName().Version
                Assert.Equal(String.Format("Versão: {0}.{1}.{2}.{3}", v.Major, v.Minor, v.Build, v.Revision), Telas.F_Principal.Rodape_Versao.Text)
                Assert.False(Telas.F_Principal.Menu_Arquivo.Enabled)
            End Sub)
    End Sub

End Class
Public Class LoginTests
    Implements IDisposable

    Public Sub New()
        Limpar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Limpar()
    End Sub

    <Fact>
    Public Sub Login_AdminVeAdministracao()
        Entrar("admin", "ana", "s3nha")
        Run(Sub()
                Assert.True(Mensagens.Count = 0, String.Join("|", Mensagens))
                Assert.False(Telas.F_Login.Visible)
                Assert.True(Telas.F_Principal.Menu_Administracao.Visible)
                Assert.Contains("ANA", Telas.F_Principal.Rodape_User.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Login_SuporteVeSuporte()
        Entrar("suporte")
        Run(Sub() Assert.True(Telas.F_Principal.Menu_Suporte.Visible))
    End Sub
End Class
