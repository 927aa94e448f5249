' Lets an administrator switch whether users may register new service reasons, and edit an
' existing reason's text and active status. On load the stored setting is mirrored into two option
' buttons, the combo box is filled with reasons read by ID, and the edit fields are cleared. Each
' option change writes the new value to the licence's row in licencas and saves the settings only
' if that update succeeded; otherwise both the setting and the buttons are put back. Saving a
' reason passes the hidden ID label, the chosen text and the status to GravarMotivoAtdo, then
' clears the form and reloads the list.
Imports MySql.Data.MySqlClient

Public Class F_AtendimentoMotivo

    Private Sub F_AtendimentoMotivo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.User_CadMotivoAtdo = True Then ob_novoMotivoSim.Checked = True Else ob_novoMotivoNao.Checked = True
        Carregar_ComboBox()
        lb_idMotivo.Visible = False
        limpar()
    End Sub

    ''' <summary>
    ''' Both coluna and campo are joined into the SQL text, so they must form a valid column name
    ''' and value; only the empresa value is a parameter. A Boolean campo becomes the text "True" or
    ''' "False". The result is True only if the command runs. On an exception the message is shown
    ''' and the default False is returned. The connection is closed on both paths.
    ''' </summary>
    Function AtualizarTabela(ByVal coluna As String, ByVal campo As String) As Boolean
        Try
            abrir()
            Dim sql As String
            sql = "UPDATE licencas" & " SET" & " " & coluna & " = " & campo & " WHERE empresa = @empresa"
            Dim cmd As New MySqlCommand(sql, conexao)
            cmd.Parameters.AddWithValue("@empresa", My.Settings.licencaUso)
            Dim da As New MySqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            AtualizarTabela = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    Sub limpar()
        cb_motivoOriginal.SelectedIndex = -1
        tb_motivoNovo.Clear()
        ob_statusAtivo.Checked = False
        ob_statusInativo.Checked = False
        ' An ID of 0 is what Bt_Gravar_Click reads as no reason selected.
        lb_idMotivo.Text = 0
    End Sub

    Private Sub Ob_novoMotivoSim_CheckedChanged(sender As Object, e As EventArgs) Handles ob_novoMotivoSim.CheckedChanged
        ' Comparing with the stored setting stops a write when Load checks the button to match it.
        ' It also stops a loop when the other handler reverts this button. The setting is flipped
        ' before the update and restored if the update fails.
        If ob_novoMotivoSim.Checked And My.Settings.User_CadMotivoAtdo = False Then
            My.Settings.User_CadMotivoAtdo = True
            If Not AtualizarTabela("User_CadMotivoAtdo", True) Then
                My.Settings.User_CadMotivoAtdo = False
                ob_novoMotivoNao.Checked = True
                Exit Sub
            End If
            My.Settings.Save()
            MsgBox("Parâmetro alterado com sucesso!" & vbNewLine & "A partir desse momento o usuário poderá cadastrar novos motivos de atendimento", MsgBoxStyle.Exclamation, My.Settings.NomeSistema_MsgBox)
        End If
    End Sub

    Private Sub Ob_novoMotivoNao_CheckedChanged(sender As Object, e As EventArgs) Handles ob_novoMotivoNao.CheckedChanged
        If ob_novoMotivoNao.Checked And My.Settings.User_CadMotivoAtdo = True Then
            My.Settings.User_CadMotivoAtdo = False
            If Not AtualizarTabela("User_CadMotivoAtdo", False) Then
                My.Settings.User_CadMotivoAtdo = True
                ob_novoMotivoSim.Checked = True
                Exit Sub
            End If
            My.Settings.Save()
            MsgBox("Parâmetro alterado com sucesso!" & vbNewLine & "A partir desse momento o usuário não mais poderá cadastrar novos motivos de atendimento", MsgBoxStyle.Exclamation, My.Settings.NomeSistema_MsgBox)
        End If
    End Sub

    Sub Carregar_ComboBox()
        ' A failed lookup is skipped, so the remaining IDs are still added.
        On Error Resume Next
        cb_motivoOriginal.Items.Clear()
        Dim ult_reg As Integer
        Dim contador As Integer = 1
        ult_reg = ultimoRegistro("atendimentomotivo", "ID")
        ' Every ID from 1 to the last one is looked up in turn; a last ID of 5 gives five lookups.
        Do Until contador > ult_reg
            cb_motivoOriginal.Items.Add(Localizar_ID_na_tabela(contador, "motivo", "atendimentomotivo"))
            contador += 1
        Loop
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

    Private Sub Cb_motivoOriginal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_motivoOriginal.SelectedIndexChanged
        If cb_motivoOriginal.Text <> "" Then
            lb_idMotivo.Text = Localizar_Generico_na_tabela("ID", "atendimentomotivo", "motivo", cb_motivoOriginal.Text, "")
            ' The ativo value is used as the truth test for which status option is checked.
            If Localizar_Generico_na_tabela("ativo", "atendimentomotivo", "motivo", cb_motivoOriginal.Text, "") Then
                ob_statusAtivo.Checked = True
            Else
                ob_statusInativo.Checked = True
            End If
        End If
    End Sub

    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        Dim motivoUsado As String
        Dim statusMotivo As Boolean
        ' A UsuarioAtivo of 0 cannot save changes.
        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        Else
            ' A reason must be selected, giving a non-zero ID, and one status option must be
            ' checked.
            If lb_idMotivo.Text = 0 Or cb_motivoOriginal.Text = "" Or (Not ob_statusAtivo.Checked And Not ob_statusInativo.Checked) Then
                MsgBox("Para a alteração de um Motivo de Atendimento é necessário informar, no mínimo:" & vbNewLine & "   - O motivo que está sendo atualizado" & vbNewLine & "   - O status do motivo", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Else
                If ob_statusAtivo.Checked = True Then statusMotivo = True Else If ob_statusInativo.Checked = True Then statusMotivo = False
                ' Text typed in the box becomes the reason's new name; if the box is left blank,
                ' the original is kept. Either way the name is stored in upper case.
                If tb_motivoNovo.Text <> "" Then motivoUsado = UCase(tb_motivoNovo.Text) Else motivoUsado = UCase(cb_motivoOriginal.Text)

                Dim result As String
                result = GravarMotivoAtdo(lb_idMotivo.Text, motivoUsado, statusMotivo)
                ' Any result other than "gravado" or "alterado" leaves the form as it is, without
                ' clearing or reloading.
                If result = "gravado" Then
                    MsgBox("Motivo de atendimento cadastrado com sucesso!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Settings.NomeSistema_MsgBox)
                ElseIf result = "alterado" Then
                    MsgBox("Motivo de atendimento alterado com sucesso!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Settings.NomeSistema_MsgBox)
                Else
                    Exit Sub
                End If
                Me.limpar()
                Me.Carregar_ComboBox()
                Me.tb_motivoNovo.Focus()
            End If
        End If
    End Sub

End Class
