''' <summary>
''' Shows the product name from assembly info and copies the version from F_Principal's footer
''' label.
''' </summary>
Public Class F_Sobre

    Private Sub F_Sobre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lb_Nome.Text = My.Application.Info.ProductName
        lb_Versao.Text = F_Principal.Rodape_Versao.Text
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

End Class
