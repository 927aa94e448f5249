' Keeps per-company options in sync between the form's controls, the local user settings and the
' licencas table. On activation the controls are filled from My.Settings. Each change handler then
' writes the new value to My.Settings, pushes it to the database through AtualizarTabela and saves
' the settings.
Imports MySql.Data.MySqlClient

Public Class F_Configs


    ''' <summary>
    ''' Setting Checked or Text here raises the change handlers below only when the value differs,
    ''' and those handlers write it back to the database.
    ''' </summary>
    Private Sub F_Configs_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        If My.Settings.telaAtdo Then cb_atdo.Checked = True Else cb_atdo.Checked = False
        If My.Settings.telaAC Then cb_AC.Checked = True Else cb_AC.Checked = False
        If My.Settings.telaTCE Then cb_TCE.Checked = True Else cb_TCE.Checked = False


        tb_MatricMaxCaract.Text = My.Settings.MatriculaMaxCaract
        tb_MatricInicio.Text = My.Settings.MatriculaInico


    End Sub

    ''' <summary>
    ''' The column name is joined into the SQL text, while the value and the company are bound as
    ''' parameters. Text that parses as "True" or "False" is bound as a Boolean, and anything else
    ''' as a string; AtualizarTabela("telaAC", True) receives "True" and binds True.
    ''' </summary>
    Sub AtualizarTabela(coluna As String, campo As String)
        Try
            abrir()
            Dim sql As String = "UPDATE licencas SET " & coluna & " = @campo WHERE empresa = @empresa"
            Dim comando As New MySqlCommand(sql, conexao)
            Dim valorBooleano As Boolean
            If Boolean.TryParse(campo, valorBooleano) Then
                comando.Parameters.AddWithValue("@campo", valorBooleano)
            Else
                comando.Parameters.AddWithValue("@campo", campo)
            End If
            comando.Parameters.AddWithValue("@empresa", My.Settings.licencaUso)
            Dim adaptador As New MySqlDataAdapter(comando)
            Dim tabela As New DataTable
            ' Fill runs the UPDATE, and the table stays empty.
            adaptador.Fill(tabela)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' This runs after the Try block, so the connection is closed even when the update fails.
        conexao.Close()


    End Sub
    Private Sub Cb_atdo_CheckedChanged(sender As Object, e As EventArgs) Handles cb_atdo.CheckedChanged

        If cb_atdo.Checked Then
            My.Settings.telaAtdo = True
            AtualizarTabela("telaAtdo", True)
        Else
            My.Settings.telaAtdo = False
            AtualizarTabela("telaAtdo", False)
        End If
        My.Settings.Save()
    End Sub

    Private Sub Cb_AC_CheckedChanged(sender As Object, e As EventArgs) Handles cb_AC.CheckedChanged

        If cb_AC.Checked Then
            My.Settings.telaAC = True
            AtualizarTabela("telaAC", True)
        Else
            My.Settings.telaAC = False
            AtualizarTabela("telaAC", False)
        End If
        My.Settings.Save()

    End Sub

    Private Sub Cb_TCE_CheckedChanged(sender As Object, e As EventArgs) Handles cb_TCE.CheckedChanged


        If cb_TCE.Checked Then
            My.Settings.telaTCE = True
            AtualizarTabela("telaTCE", True)
        Else
            My.Settings.telaTCE = False
            AtualizarTabela("telaTCE", False)
        End If
        My.Settings.Save()

    End Sub

    Private Sub Tb_MatricMaxCaract_TextChanged(sender As Object, e As EventArgs) Handles tb_MatricMaxCaract.TextChanged
        Dim maxCaract As Integer
        ' Only whole numbers are stored, so "12a" or empty text changes nothing, while "12" still
        ' reaches the table as text.
        If Integer.TryParse(tb_MatricMaxCaract.Text, maxCaract) Then
            My.Settings.MatriculaMaxCaract = maxCaract
            AtualizarTabela("MatriculaMaxCaract", tb_MatricMaxCaract.Text)
            My.Settings.Save()
        End If
    End Sub

    Private Sub Tb_MatricInicio_TextChanged(sender As Object, e As EventArgs) Handles tb_MatricInicio.TextChanged
        ' This runs on every keystroke, including when the text is empty.
        My.Settings.MatriculaInico = tb_MatricInicio.Text
        AtualizarTabela("MatriculaInico", tb_MatricInicio.Text)
        My.Settings.Save()
    End Sub

End Class
