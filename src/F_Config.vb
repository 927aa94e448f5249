' Keeps a set of on/off options in both My.Settings and the licencas table row whose empresa
' equals My.Settings.licencaUso. Load copies the stored settings into the radio buttons and
' checkboxes. Each control's CheckedChanged handler then sets the matching setting, saves it, and
' sends the value to the table through AtualizarTabela. Because Load assigns Checked values, those
' handlers also run while the form opens, so opening it can write to the table.
Imports MySql.Data.MySqlClient

Public Class F_Config
    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

    Private Sub F_Config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The ob_sim/ob_nao pair is on when either User_CadApoliceAgInt or User_CadApoliceConced
        ' is stored as True.
        If My.Settings.User_CadApoliceAgInt = True Or My.Settings.User_CadApoliceConced = True Then
            ob_sim.Checked = True
        Else
            ' Selecting ob_nao here runs Ob_nao_CheckedChanged, which writes False to both columns
            ' as the form opens.
            ob_nao.Checked = True
        End If

        ' Assigning a value that differs from a box's current state raises its handler, which
        ' saves the setting again and rewrites its column.
        cb_agentes.Checked = My.Settings.User_CadApoliceAgInt
        cb_concedente.Checked = My.Settings.User_CadApoliceConced
        cb_duploTCEAdmin.Checked = My.Settings.Admin_DoisEstágios
        cb_duploTCEUser.Checked = My.Settings.User_DoisEstagios
        cb_maisQ2anosAdmin.Checked = My.Settings.Admin_MaisQ2anos
        cb_maisQ2anosUser.Checked = My.Settings.User_MaisQ2anos

        If My.Settings.alterarApolices = True Then
            ob_simAlterarApolice.Checked = True
        Else
            ob_naoAlterarApolice.Checked = True
        End If
    End Sub

    Public Sub AtualizarTabela(coluna As String, campo As String)
        Try
            abrir()
            Dim sql As String
            ' campo arrives as the Boolean's text. A call with True builds UPDATE licencas SET
            ' User_MaisQ2anos = True WHERE empresa = @empresa, which MySQL reads as 1. Only the
            ' company key is a parameter.
            sql = "UPDATE licencas SET " & coluna & " = " & campo & " WHERE empresa = @empresa"
            Dim comando1 As New MySqlCommand(sql, conexao)
            comando1.Parameters.AddWithValue("@empresa", My.Settings.licencaUso)
            Dim adaptador As New MySqlDataAdapter(comando1)
            Dim tabela As New DataTable()
            ' Fill runs the UPDATE and returns no rows. An error is shown, but the local setting
            ' still changes when the table write fails.
            adaptador.Fill(tabela)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after the Try block, so the connection is closed whether the update succeeded or
        ' failed.
        conexao.Close()
    End Sub

    Private Sub Ob_sim_CheckedChanged(sender As Object, e As EventArgs) Handles ob_sim.CheckedChanged
        ' Only re-enables the two boxes and leaves them unchecked, so nothing is written until one
        ' is ticked.
        If ob_sim.Checked = True Then
            cb_agentes.Enabled = True
            cb_concedente.Enabled = True
        End If
    End Sub

    Private Sub Ob_nao_CheckedChanged(sender As Object, e As EventArgs) Handles ob_nao.CheckedChanged
        If ob_nao.Checked = True Then
            cb_agentes.Enabled = False
            cb_concedente.Enabled = False
            ' Clearing a box that was ticked raises its own handler, which saves its setting as
            ' False. The two calls below write the table even when the boxes were already clear.
            cb_agentes.Checked = False
            cb_concedente.Checked = False
            AtualizarTabela("User_CadApoliceAgInt", False)
            AtualizarTabela("User_CadApoliceConced", False)
        End If
    End Sub

    Private Sub Cb_agentes_CheckedChanged(sender As Object, e As EventArgs) Handles cb_agentes.CheckedChanged
        If cb_agentes.Checked = True Then
            My.Settings.User_CadApoliceAgInt = True
            AtualizarTabela("User_CadApoliceAgInt", True)
        Else
            My.Settings.User_CadApoliceAgInt = False
            AtualizarTabela("User_CadApoliceAgInt", False)
        End If
        ' Persists the changed setting so the next Load reads it back.
        My.Settings.Save()
    End Sub

    Private Sub Cb_concedente_CheckedChanged(sender As Object, e As EventArgs) Handles cb_concedente.CheckedChanged
        If cb_concedente.Checked = True Then
            My.Settings.User_CadApoliceConced = True
            AtualizarTabela("User_CadApoliceConced", True)
        Else
            My.Settings.User_CadApoliceConced = False
            AtualizarTabela("User_CadApoliceConced", False)
        End If
        My.Settings.Save()
    End Sub

    Private Sub Cb_duploTCEAdmin_CheckedChanged(sender As Object, e As EventArgs) Handles cb_duploTCEAdmin.CheckedChanged
        If cb_duploTCEAdmin.Checked = True Then
            My.Settings.Admin_DoisEstágios = True
            ' The licencas column is Admin_DoisEstagios (as F_Principal reads it), without the accent.
            AtualizarTabela("Admin_DoisEstagios", True)
        Else
            My.Settings.Admin_DoisEstágios = False
            AtualizarTabela("Admin_DoisEstagios", False)
        End If
        My.Settings.Save()
    End Sub

    Private Sub Cb_duploTCEUser_CheckedChanged(sender As Object, e As EventArgs) Handles cb_duploTCEUser.CheckedChanged
        If cb_duploTCEUser.Checked = True Then
            My.Settings.User_DoisEstagios = True
            AtualizarTabela("User_DoisEstagios", True)
        Else
            My.Settings.User_DoisEstagios = False
            AtualizarTabela("User_DoisEstagios", False)
        End If
        My.Settings.Save()
    End Sub

    Private Sub Cb_maisQ2anosAdmin_CheckedChanged(sender As Object, e As EventArgs) Handles cb_maisQ2anosAdmin.CheckedChanged
        If cb_maisQ2anosAdmin.Checked = True Then
            My.Settings.Admin_MaisQ2anos = True
            AtualizarTabela("Admin_MaisQ2anos", True)
        Else
            My.Settings.Admin_MaisQ2anos = False
            AtualizarTabela("Admin_MaisQ2anos", False)
        End If
        My.Settings.Save()
    End Sub

    Private Sub Cb_maisQ2anosUser_CheckedChanged(sender As Object, e As EventArgs) Handles cb_maisQ2anosUser.CheckedChanged
        If cb_maisQ2anosUser.Checked = True Then
            My.Settings.User_MaisQ2anos = True
            AtualizarTabela("User_MaisQ2anos", True)
        Else
            My.Settings.User_MaisQ2anos = False
            AtualizarTabela("User_MaisQ2anos", False)
        End If
        My.Settings.Save()
    End Sub

    Private Sub ob_simAlterarApolice_CheckedChanged(sender As Object, e As EventArgs) Handles ob_simAlterarApolice.CheckedChanged
        ' Runs on every change of this button, including when it is cleared by selecting
        ' ob_naoAlterarApolice, and writes True each time.
        My.Settings.alterarApolices = True
        AtualizarTabela("alterarApolices", True)
        My.Settings.Save()
    End Sub

    Private Sub ob_naoAlterarApolice_CheckedChanged(sender As Object, e As EventArgs) Handles ob_naoAlterarApolice.CheckedChanged
        ' Like its twin, runs whether the button is selected or cleared, and writes False each
        ' time.
        My.Settings.alterarApolices = False
        AtualizarTabela("alterarApolices", False)
        My.Settings.Save()
    End Sub
End Class
