''' <summary>
''' Windows form for entering insurance policies (apólices): the user picks a policy type by radio
''' button, an insurer from a combo loaded from the seguradoras table, a policy number and optional
''' validity dates, and Bt_Gravar_Click validates these and hands them to GravarApolice. Combo items
''' are built as "code | text" strings in Carregar_ComboBox and cut apart again by position in
''' Bt_Gravar_Click, so both must keep the same format. limpar resets the fields and disables the
''' number and date boxes; the radio handlers and the number box's TextChanged enable them again
''' step by step. lb_idAlterar carries the id passed as the first argument to GravarApolice, and
''' limpar resets it to "0".
''' </summary>
Public Class F_Apolices
    Dim funcaobotao As String = "Gravar"
    Private Sub Bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        ' Opens the search form as an MDI child of F_Principal, using the default form instances.
        F_Pesquisar.MdiParent = F_Principal
        F_Pesquisar.Text = "Apólices de Seguro registradas"
        F_Pesquisar.Show()
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

    Private Sub F_Apolices_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' limpar(True) runs first so every input starts empty and the number and date boxes start
        ' disabled.
        limpar(True)
        Carregar_ComboBox()

        ' Conforme permissão de usuário, exibe ou oculta o botão pesquisar
        If Not My.Settings.alterarApolices Then
            bt_buscar.Visible = False
        Else
            bt_buscar.Visible = True
        End If

        ' The id label stays hidden; it only carries the value later passed to GravarApolice.
        lb_idAlterar.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the form. With clearOpcaoApolice False the radio buttons keep their state, which lets
    ''' each radio handler clear the fields without undoing the choice just made.
    ''' </summary>
    Sub limpar(clearOpcaoApolice As Boolean)
        cb_razao.Focus()
        If clearOpcaoApolice Then
            ' Unchecking a radio here raises its CheckedChanged handler, which runs limpar(False),
            ' enables tb_numApolice and may show the agent combo; the lines after this block then
            ' disable or hide them again, so this block must stay before them.
            ob_apoliceIES.Checked = False
            ob_apoliceAgente.Checked = False
            ob_apoliceConcedente.Checked = False
        End If
        cb_razao.SelectedIndex = -1
        cb_razao.Text = ""
        tb_numApolice.Clear()
        tb_vigenciaDE.Clear()
        tb_vigenciaATE.Clear()
        tb_numApolice.Enabled = False
        tb_vigenciaDE.Enabled = False
        tb_vigenciaATE.Enabled = False
        lb_agente.Visible = False
        cb_agente.Visible = False
        ' "0" is what GravarApolice receives as its first argument unless another value has been
        ' put in this label.
        lb_idAlterar.Text = "0"
        funcaobotao = "Gravar"
        bt_Gravar.BackgroundImage = My.Resources.botao_gravar
    End Sub

    Sub Carregar_ComboBox()
        Dim cod As String

        ' Both combos are emptied first, so reloading the form does not duplicate items.
        cb_agente.Items.Clear()
        cb_razao.Items.Clear()
        cb_razao.Text = ""

        ' Popula o CB do agente de integração
        Try
            ' Each query opens the connection with abrir and closes it itself; on a MySqlException
            ' a message is shown and the connection disposed, and the second block still runs.
            abrir()
            Dim consulta As String
            consulta = "SELECT AgenteInt, CNPJ_AgenteInt FROM agentes"
            Dim l As MySql.Data.MySqlClient.MySqlDataReader
            Dim comando As New MySql.Data.MySqlClient.MySqlCommand(consulta, conexao)

            l = comando.ExecuteReader
            While l.Read
                ' Items take the form "name | CNPJ"; Bt_Gravar_Click cuts the CNPJ out by position
                ' after the "|", so this separator must stay " | ".
                cb_agente.Items.Add(l.Item("AgenteInt") & " | " & l.Item("CNPJ_AgenteInt"))
            End While
            conexao.Close()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MessageBox.Show("Erro ao efetuar a conexão com a base de dados : " & ex.Message)
            conexao.Dispose()
        End Try

        ' Popula o CB da familia de Seguradoras
        Try
            abrir()
            Dim consulta As String
            consulta = "SELECT * FROM seguradoras"
            Dim l As MySql.Data.MySqlClient.MySqlDataReader
            Dim comando As New MySql.Data.MySqlClient.MySqlCommand(consulta, conexao)

            l = comando.ExecuteReader
            While l.Read
                cod = l.Item("id")
                ' The id is left-padded to three digits, e.g. 7 becomes "007", giving "007 |
                ' name", the prefix Bt_Gravar_Click parses back into idSeguradora.
                cod = cod.PadLeft(3, "0")
                cb_razao.Items.Add(cod & " | " & l.Item("seguradora"))
            End While
            conexao.Close()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            MessageBox.Show("Erro ao efetuar a conexão com a base de dados : " & ex.Message)
            conexao.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the fields but keeps the radio choice, then enables the number box; the date boxes
    ''' follow through Tb_numApolice_TextChanged.
    ''' </summary>
    Private Sub Ob_apoliceIES_CheckedChanged(sender As Object, e As EventArgs) Handles ob_apoliceIES.CheckedChanged
        limpar(False)
        tb_numApolice.Enabled = True
    End Sub

    Private Sub Ob_apoliceAgente_CheckedChanged(sender As Object, e As EventArgs) Handles ob_apoliceAgente.CheckedChanged
        ' Only the agent option shows the agent combo, which Bt_Gravar_Click requires to be filled
        ' when this option is checked.
        limpar(False)
        lb_agente.Visible = True
        cb_agente.Visible = True
        tb_numApolice.Enabled = True
    End Sub

    Private Sub Ob_apoliceConcedente_CheckedChanged(sender As Object, e As EventArgs) Handles ob_apoliceConcedente.CheckedChanged
        limpar(False)
        tb_numApolice.Enabled = True
    End Sub

    Private Sub Tb_numApolice_TextChanged(sender As Object, e As EventArgs) Handles tb_numApolice.TextChanged
        ' The date boxes are enabled only while a policy number is present; emptying it disables
        ' them again but keeps their text.
        If Not tb_numApolice.Text = "" Then
            tb_vigenciaDE.Enabled = True
            tb_vigenciaATE.Enabled = True
            Exit Sub
        End If
        tb_vigenciaDE.Enabled = False
        tb_vigenciaATE.Enabled = False
    End Sub

    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        Dim VigenciaDeTemp As Date
        Dim VigenciaAteTemp As Date
        Dim agente As String

        ' A UsuarioAtivo of 0 blocks saving, as the message for the support user states.
        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If
        ' Verifica se os campos estão preenchidos conforme requisitos mínimos
        If cb_razao.Text = "" Or tb_numApolice.Text = "" Or (Not ob_apoliceIES.Checked And Not ob_apoliceAgente.Checked And Not ob_apoliceConcedente.Checked) Then
            Dim operacao As String
            ' The message mentions alteração only when the search button is visible, that is when
            ' alterarApolices was set at load.
            If bt_buscar.Visible Then
                operacao = "cadastro ou alteração"
            Else
                operacao = "cadastro"
            End If

            MsgBox("Para " & operacao & " de uma Apólice de Seguros é necessário informar, no mínimo:" & vbCrLf & "   - Para que tipo de situação a apólice está sendo cadastrada" & vbCrLf & "   - Razão Social da empresa seguradora" & vbCrLf & "   - Número da apólice de seguros", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        ' Agente, data =====================================================================================
        If ob_apoliceAgente.Checked And cb_agente.Text = "" Then
            MsgBox("Para cadastro de apólice de seguros para um agente de integração é necessário informar o nome do agente de integração a que se refere o vínculo", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        ' Empty date fields are saved as 1900-01-01; filled ones are converted from text the Leave
        ' handlers have already rewritten as dd/MM/yyyy.
        If tb_vigenciaDE.Text <> "" Then
            VigenciaDeTemp = tb_vigenciaDE.Text
        Else
            VigenciaDeTemp = "1900-01-01"
        End If

        If tb_vigenciaATE.Text <> "" Then
            VigenciaAteTemp = tb_vigenciaATE.Text
        Else
            VigenciaAteTemp = "1900-01-01"
        End If

        If cb_agente.Text <> "" And ob_apoliceAgente.Checked Then
            ' IndexOf is zero-based and Mid one-based, so +3 skips "| ": for "ABC |
            ' 12345678000190" the "|" is at index 4, Mid starts at 7 and takes the 14 CNPJ
            ' characters.
            agente = Mid(cb_agente.Text, cb_agente.Text.IndexOf("|") + 3, 14)
        Else
            ' Policies not tied to an agent get fourteen zeros in place of a CNPJ.
            agente = "00000000000000"
        End If

        ' The type text comes from the first checked radio; the validation above ensures one is
        ' checked.
        Dim opcao As String = Nothing
        If ob_apoliceIES.Checked Then
            opcao = "própria"
        ElseIf ob_apoliceAgente.Checked Then
            opcao = "agente int"
        ElseIf ob_apoliceConcedente.Checked Then
            opcao = "emp concedente"
        End If

        'Verifica se a razão social prevê a chave estrangeira (id seguradora) por três dígitos numéricos
        ' Caso nao, a seguradora é gravada e é retornado o ID do último registro
        Dim idSeguradora As Integer
        ' For "007 | Name" the first three characters are digits, so the id is 7 and the name is
        ' taken from position 7 with length Len - 6, the part after "007 | ".
        If IsNumeric(Mid(cb_razao.Text, 1, 1)) And IsNumeric(Mid(cb_razao.Text, 2, 1)) And IsNumeric(Mid(cb_razao.Text, 3, 1)) Then
            idSeguradora = CInt(Mid(cb_razao.Text, 1, 3))
            GravarSeguradora(idSeguradora, Mid(cb_razao.Text, 7, Len(cb_razao.Text) - 6))
        Else
            ' Typed text without a three-digit prefix goes to GravarSeguradora with id 0, and the
            ' id is then read through ultimoRegistro on seguradoras.
            idSeguradora = 0
            GravarSeguradora(idSeguradora, cb_razao.Text)
            idSeguradora = CInt(ultimoRegistro("seguradoras", "ID"))
        End If

        Dim retorno As String

        ' The result is converted to a string and compared against "gravado" and "alterado" below.
        retorno = CStr(GravarApolice(CInt(lb_idAlterar.Text), idSeguradora, tb_numApolice.Text, opcao, agente, VigenciaDeTemp, VigenciaAteTemp, My.Settings.UsuarioAtivo))

        If retorno = "gravado" Then
            MsgBox("Apólice de Seguro cadastrado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)

        ElseIf retorno = "alterado" Then
            MsgBox("Apólice de Seguro alterado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)

        Else
            ' Any other result leaves the form as it is, without clearing.
            Exit Sub
        End If
        ' After a save or change the form is fully reset, radios included.
        limpar(True)
        cb_razao.Focus()
    End Sub

    Private Sub tb_vigenciaDE_Leave(sender As Object, e As EventArgs) Handles tb_vigenciaDE.Leave
        Dim dataTemp As Date
        ' Any error in the conversion jumps to msgErro, so invalid text is reported and cleared
        ' instead of raising; valid text is rewritten as dd/MM/yyyy.
        On Error GoTo msgErro
        If tb_vigenciaDE.Text <> "" Then
            dataTemp = tb_vigenciaDE.Text
            tb_vigenciaDE.Text = Format(dataTemp, "dd/MM/yyyy")
        End If
        Exit Sub
msgErro:
        MsgBox("A data informada não é uma data válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_vigenciaDE.Clear()
    End Sub

    Private Sub tb_vigenciaATE_Leave(sender As Object, e As EventArgs) Handles tb_vigenciaATE.Leave
        Dim dataTemp As Date
        ' Same check and reformatting as tb_vigenciaDE_Leave, applied to the end date.
        On Error GoTo msgErro
        If tb_vigenciaATE.Text <> "" Then
            dataTemp = tb_vigenciaATE.Text
            tb_vigenciaATE.Text = Format(dataTemp, "dd/MM/yyyy")
        End If
        Exit Sub
msgErro:
        MsgBox("A data informada não é uma data válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_vigenciaATE.Clear()
    End Sub
End Class
