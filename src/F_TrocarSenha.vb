''' <summary>
''' Lets the signed-in user change their password. Three reveal buttons toggle masking on the
''' current, new and confirmation boxes. The save button checks, in order, the active user, blank
''' fields, the stored current password and the confirmation before writing. The user's name and
''' permission are read from "usuarios" so the save call passes them on unchanged with the new
''' password.
''' </summary>
Public Class F_TrocarSenha

    Private Sub Bt_senha_Click(sender As Object, e As EventArgs) Handles bt_senha.Click
        If tb_senha.PasswordChar = CChar("●") Then
            ' Assigning Nothing sets the mask to the null character, so the text shows plainly;
            ' the next click finds no bullet and masks again.
            tb_senha.PasswordChar = Nothing
        Else
            tb_senha.PasswordChar = CChar("●")
        End If
    End Sub
    Private Sub bt_novaSenha_Click(sender As Object, e As EventArgs) Handles bt_novaSenha.Click
        If tb_novaSenha.PasswordChar = CChar("●") Then
            tb_novaSenha.PasswordChar = Nothing
        Else
            tb_novaSenha.PasswordChar = CChar("●")
        End If
    End Sub
    Private Sub bt_ConfNovaSenha_Click(sender As Object, e As EventArgs) Handles bt_ConfNovaSenha.Click
        If tb_ConfNovaSenha.PasswordChar = CChar("●") Then
            tb_ConfNovaSenha.PasswordChar = Nothing
        Else
            tb_ConfNovaSenha.PasswordChar = CChar("●")
        End If
    End Sub


    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub


    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        ' Id 0 is treated as the support user, who may not change a password here.
        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", vbCritical, My.Settings.NomeSistema_MsgBox)
        Else

            ' Or evaluates all three tests; any empty box stops the save before the database is
            ' read.
            If tb_senha.Text = "" Or tb_novaSenha.Text = "" Or tb_ConfNovaSenha.Text = "" Then
                MsgBox("Para alteração de senha é necessário que todos os campos estejam preenchidos corretamente", vbCritical, My.Settings.NomeSistema_MsgBox)
            Else
                Dim senhaUsuario As String = Localizar_ID_na_tabela(My.Settings.UsuarioAtivo, "senha", "usuarios")
                'Comparando senhas
                If senhaUsuario <> tb_senha.Text Then
                    MsgBox("Não foi encontrada correspondência entre a senha atual e o informado no respectivo campo. Gentileza realizar a correção para continuar", vbInformation, My.Settings.NomeSistema_MsgBox)
                    tb_senha.Focus()
                    tb_senha.SelectAll()
                Else
                    If tb_novaSenha.Text <> tb_ConfNovaSenha.Text Then
                        MsgBox("Não foi encontrada correspondência entre a nova senha e sua respectiva confirmação. Gentileza realizar a correção para continuar", vbInformation, My.Settings.NomeSistema_MsgBox)
                        tb_ConfNovaSenha.Focus()
                        tb_ConfNovaSenha.SelectAll()
                    Else
                        Dim nome As String = Localizar_ID_na_tabela(My.Settings.UsuarioAtivo, "usuario", "usuarios")
                        Dim permissao As String = Localizar_ID_na_tabela(My.Settings.UsuarioAtivo, "permissao", "usuarios")
                        ' Only the result "alterado" shows success and closes the form; any other
                        ' result leaves it open with no message from this method.
                        If GravarUsuario(My.Settings.UsuarioAtivo, nome, tb_novaSenha.Text, permissao, True) = "alterado" Then
                            MsgBox("Senha alterada com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
                            Me.Close()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
End Class
