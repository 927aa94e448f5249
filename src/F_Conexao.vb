''' <summary>
''' Shows the saved server address and usage licence for editing, loading both from My.Settings on
''' open and writing both back on save; the address box is enabled only after its label is clicked.
''' </summary>
Public Class F_Conexao
    Private Sub Lb_enderecoServidor_Click(sender As Object, e As EventArgs) Handles lb_enderecoServidor.Click
        tb_enderecoServidor.Enabled = True
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

    Private Sub F_Conexao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tb_enderecoServidor.Text = My.Settings.conexao2
        tb_licenca.Text = My.Settings.licencaUso
    End Sub

    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        ' Saves only when both boxes hold text; otherwise nothing is written and no message
        ' appears.
        If tb_enderecoServidor.Text <> "" And tb_licenca.Text <> "" Then
            My.Settings.conexao2 = tb_enderecoServidor.Text
            My.Settings.licencaUso = tb_licenca.Text
            My.Settings.Save()
            MsgBox("Endereço do Servidor alterado com sucesso!", MsgBoxStyle.Exclamation, My.Settings.NomeSistema_MsgBox)
        End If
    End Sub
End Class
