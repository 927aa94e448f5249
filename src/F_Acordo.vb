Imports MySql.Data.MySqlClient

Public Class F_Acordo

    ''' <summary>
    ''' Courses are bound first and limpar runs after, so any selection that binding the DataSource
    ''' gives cb_Curso is cleared and the form opens with no course chosen.
    ''' </summary>
    Private Sub F_Acordo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Carregar_ComboBox()
        limpar()
    End Sub

    ''' <summary>
    ''' Fills cb_Curso through the shared conexao that abrir opens, with id as the value and curso
    ''' as the shown text, so SelectedValue later gives the course id passed to GravarAcordo. A
    ''' failing query only shows its message.
    ''' </summary>
    Sub Carregar_ComboBox()
        ' somente os cursos ativos (liberados para lançamentos)
        Try
            abrir()
            Dim da As New MySqlDataAdapter("SELECT id, curso FROM cursos WHERE ativo = 1 ORDER BY curso", conexao)
            Dim dt As New DataTable
            da.Fill(dt)
            cb_Curso.ValueMember = "id"
            cb_Curso.DisplayMember = "curso"
            cb_Curso.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The connection is closed outside the Try, so it is released after a failed query as
        ' well.
        conexao.Close()
    End Sub

    ''' <summary>
    ''' Limpa os dados do acordo; o CNPJ/CPF e a razão social ficam, para um novo acordo com a mesma empresa.
    ''' </summary>
    Sub limpar()
        cb_Curso.SelectedIndex = -1
        ob_Proprio.Checked = False
        ob_Indicacao.Checked = False
        ob_Agente.Checked = False
        ob_outro.Checked = False
        ob_Obrigatorio.Checked = False
        ob_NaoObrigatorio.Checked = False
        ob_modeloAntigo.Checked = False
        tb_dtAssinatura.Clear()
        tb_dtEncerramento.Clear()
    End Sub

    ''' <summary>
    ''' Returns digits only when the text is masked, and the text as typed otherwise.
    ''' "123.456.789-01" has "-" at position 12 of 14, so it goes through RetiraMascaraCNPJ, while
    ''' "12345678901" comes back unchanged. The Len check keeps Mid's start at 1 or more.
    ''' </summary>
    Function CNPJsemMascara() As String
        ' A masked CNPJ/CPF has "-" as its third character from the end.
        If Len(tb_CNPJ.Text) > 2 AndAlso Mid(tb_CNPJ.Text, Len(tb_CNPJ.Text) - 2, 1) = "-" Then
            Return RetiraMascaraCNPJ(tb_CNPJ.Text)
        Else
            Return tb_CNPJ.Text
        End If
    End Function

    ''' <summary>
    ''' Empty text is left alone. An invalid number is rejected and cleared. A valid one is shown
    ''' masked again, and the company name is looked up by the unmasked digits.
    ''' </summary>
    Private Sub tb_CNPJ_Leave(sender As Object, e As EventArgs) Handles tb_CNPJ.Leave
        If tb_CNPJ.Text = "" Then Exit Sub
        Dim strCNPJ As String = CNPJsemMascara()
        If Not ValidaCPF_CNPJ(strCNPJ) Then
            MsgBox("O CNPJ ou CPF informado não pôde ser validado." & vbCrLf &
                   "É necessário informar um CNPJ ou CPF válido para continuar", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            tb_CNPJ.Clear()
            Exit Sub
        End If
        tb_CNPJ.Text = ColocaMascaraCNPJ(strCNPJ)
        ' empresa já cadastrada: traz a razão social
        Dim nome As String = Localizar_Generico_na_tabela("RazaoSocia", "empresas", "CNPJ_CPF", strCNPJ, "")
        ' A company not found in empresas keeps whatever razão social the user typed, so a new
        ' company can be entered by hand.
        If nome <> "" Then tb_razao.Text = nome
    End Sub

    ''' <summary>
    ''' Both date boxes share this handler, and sender tells which one was left. Assigning the text
    ''' to a Date converts it with the current culture, and a failed conversion jumps to erro, which
    ''' clears only that box. Under a day-first culture "5/3/2024" becomes "05/03/2024".
    ''' </summary>
    Private Sub tb_datas_Leave(sender As Object, e As EventArgs) Handles tb_dtAssinatura.Leave, tb_dtEncerramento.Leave
        ' se a data não válida foi informada
        Dim tb As TextBox = sender
        On Error GoTo erro
        If tb.Text <> "" Then
            Dim dAux As Date
            dAux = tb.Text
            tb.Text = Format(dAux, "dd/MM/yyyy")
        End If
        Exit Sub
erro:
        MsgBox("A data informada não é uma data válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb.Clear()
    End Sub

    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        ' A UsuarioAtivo of 0 is the support login, which may not save.
        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If
        ' Every field is required, and each of the two radio groups needs one choice.
        If tb_CNPJ.Text = "" Or tb_razao.Text = "" Or cb_Curso.SelectedIndex = -1 Or
            tb_dtAssinatura.Text = "" Or tb_dtEncerramento.Text = "" Or
            (Not ob_Proprio.Checked And Not ob_Indicacao.Checked And Not ob_Agente.Checked And Not ob_outro.Checked) Or
            (Not ob_Obrigatorio.Checked And Not ob_NaoObrigatorio.Checked And Not ob_modeloAntigo.Checked) Then
            MsgBox("Para cadastro de um Acordo de Cooperação é necessário informar, no mínimo:" & vbCrLf &
                   "   - CNPJ ou CPF e Razão Social (ou nome) da concedente" & vbCrLf &
                   "   - O curso" & vbCrLf &
                   "   - A forma de assinatura e o tipo de contrato" & vbCrLf &
                   "   - As datas de assinatura e de encerramento",
                   MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        Dim cnpj As String = CNPJsemMascara()
        Dim tipoPessoa As String
        ' Eleven digits are taken as a CPF (person); any other length, such as the 14 of a CNPJ,
        ' is taken as a company.
        If Len(cnpj) = 11 Then tipoPessoa = "fisica" Else tipoPessoa = "juridica"
        Dim dtAssinatura As Date = tb_dtAssinatura.Text
        Dim dtEncerramento As Date = tb_dtEncerramento.Text
        Dim forma As String
        If ob_Proprio.Checked Then
            forma = "proprio"
        ElseIf ob_Indicacao.Checked Then
            forma = "indicacao"
        ElseIf ob_Agente.Checked Then
            forma = "agenteInt"
        Else
            ' The check above guarantees that one forma option is checked, so reaching Else means
            ' ob_outro; the same holds for tipo below.
            forma = "outro"
        End If
        Dim tipo As String
        If ob_Obrigatorio.Checked Then
            tipo = "obrigt"
        ElseIf ob_NaoObrigatorio.Checked Then
            tipo = "nobrig"
        Else
            tipo = "antigo"
        End If

        ' The company is written before the agreement that refers to it. The agreement id passed
        ' is 0, the same value F_Atendimento passes for a new record.
        GravarEmpresa(cnpj, tb_razao.Text, tipoPessoa)
        Dim gravado As String = GravarAcordo(0, cnpj, cb_Curso.SelectedValue, dtAssinatura, dtEncerramento, forma, tipo, My.Settings.UsuarioAtivo)
        ' Any result other than "gravado" leaves the form filled so the entry can be corrected.
        If gravado = "gravado" Then
            MsgBox("Acordo de Cooperação cadastrado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)
        Else
            Exit Sub
        End If
        ' Only a successful save reaches this point; CNPJ and razão are kept for another agreement
        ' with the same company.
        limpar()
        cb_Curso.Focus()
    End Sub

    ''' <summary>
    ''' Does nothing while tb_CNPJ is empty. The title is set before Show on the default F_Pesquisar
    ''' instance, with F_Principal as its MDI parent.
    ''' </summary>
    Private Sub Bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        ' o histórico lista os acordos do CNPJ/CPF informado
        If tb_CNPJ.Text <> "" Then
            F_Pesquisar.MdiParent = F_Principal
            F_Pesquisar.Text = "Histórico de Acordos de Cooperação"
            F_Pesquisar.Show()
        End If
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Close()
    End Sub
End Class
