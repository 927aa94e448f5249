' Shows a read-only listing in a grid, picking its query from the form's caption, and hands the
' chosen row back to the matching data-entry form. Activated builds every query string and passes
' the one whose caption matches to CarregaDataGrid, which fills DataGridView1 from the shared
' conexao. A single click stores the clicked row's first cell in paraAlterar, and a double-click
' then writes that value, and lookups keyed on it, into the other form's controls before closing.
' In attendance mode, three option buttons rerun the query with a filter on conclusaoAtend.
Imports MySql.Data.MySqlClient
Public Class F_Pesquisar
    ''' <summary>
    ''' First-column value of the last clicked row: an ID, a user name or a CNPJ, depending on the
    ''' query. It stays Nothing until a data row is clicked.
    ''' </summary>
    Dim paraAlterar As String

    Private Sub F_Pesquisar_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires every time the form becomes active again, so the size, button visibility
        ' and the query below are reapplied and the grid is reloaded each time.
        Me.Height = 422
        bt_Gravar.Visible = False
        bt_Sair.Visible = False
        ' The three filter option buttons only apply to the attendance listing, so every other
        ' caption hides them.
        If Me.Text <> "Listar Atendimentos do Setor" Then
            ob_pendentes.Visible = False
            ob_conclusos.Visible = False
            ob_todos.Visible = False
        End If
        Dim apolices As String = "SELECT apolices.id AS 'ID', seguradoras.seguradora AS 'COMPANHIA DE SEGURO', apolices.numApolice AS 'Nº DA APOLICE', apolices.tipoVinculo AS 'VÍNCULO DA APÓLICE', agentes.AgenteInt AS 'VINCULO AGENTE DE INTEGRAÇÃO', apolices.vigenciaDE AS 'INÍCIO DA VIGÊNCIA', apolices.vigenciaATE AS 'TÉRMINO DA VIGÊNCIA' FROM seguradoras, apolices, agentes WHERE apolices.CNPJagenteInt = agentes.CNPJ_AgenteInt AND apolices.idSeguradora = seguradoras.id"
        Dim usuarios As String = "SELECT usuario AS 'USUÁRIO', Case WHEN permissao = 'admin' THEN 'Administrador' WHEN permissao = 'user' THEN 'Usuário' WHEN permissao = 'coord' THEN 'Coordenador' END AS 'PERMISSÃO' FROM usuarios WHERE ativo = 1 ORDER BY usuario ASC"
        Dim agentes As String = "SELECT CNPJ_AgenteInt AS 'CNPJ', AgenteInt AS 'AGENTE DE INTEGRAÇÃO', nomeContato AS 'PESSOA DE CONTATO', Case WHEN atvo = 1 THEN 'SIM' WHEN atvo = 0 THEN 'NÃO' END AS 'ATIVO PARA LANÇAMENTOS' FROM agentes WHERE CNPJ_AgenteInt <> '00000000000000' ORDER BY AgenteInt ASC"
        Dim cursos As String = "SELECT id AS 'ID', curso AS 'CURSO', portariaMEC AS 'Nº PORTARIA MEC', coordenador AS 'COORDENADOR', CASE WHEN ativo = 1 THEN 'SIM' WHEN ativo = 0 THEN 'NÃO' END AS 'LIBERADO P/ LANÇAMENTOS' FROM cursos ORDER BY curso ASC"
        ' The student's RA is read from the TCE form's registration box and escaped before being
        ' spliced between the quotes. For example, a value containing a quote character can no
        ' longer end the literal early.
        Dim TCE As String = "SELECT TCEs.ID AS 'ID', alunos.Aluno AS 'NOME DO ALUNO', cursos.curso AS 'CURSO', empresas.RazaoSocia AS 'CAMPO DE ESTÁGIO', CASE WHEN TCEs.EstagioObrigatorio = 1 THEN 'obrigatório' WHEN TCEs.EstagioObrigatorio = 0 THEN 'não obrigatório' END AS 'TIPO DE ESTÁGIO', TCEs.DtInicio AS 'DATA INICIO', TCEs.DtTermino AS 'DATA TERMINO' FROM TCEs, alunos, cursos, empresas WHERE TCEs.RA = alunos.RA AND alunos.idCurso = cursos.id AND TCEs.CNPJconcedente = empresas.CNPJ_CPF AND TCEs.RA = '" + MySqlHelper.EscapeString(F_TCE.tb_Matricula.Text) + "'"
        Dim TCEnovo_tces As String = "SELECT tces.ID AS 'ID', alunos.Aluno AS 'NOME DO ALUNO', cursos.curso AS 'CURSO', empresas.RazaoSocia AS 'CAMPO DE ESTÁGIO', CASE WHEN tces.EstagioObrigatorio = 1 THEN 'obrigatório' WHEN tces.EstagioObrigatorio = 0 THEN 'não obrigatório' END AS 'TIPO DE ESTÁGIO', tces.DtInicio AS 'DATA INICIO', tces.DtTermino AS 'DATA TERMINO' FROM tces, alunos, cursos, empresas WHERE tces.RA = alunos.RA AND alunos.idCurso = cursos.id AND tces.CNPJconcedente = empresas.CNPJ_CPF AND tces.RA = '" + MySqlHelper.EscapeString(F_TCEnovo.tb_Matricula.Text) + "'"
        ' The query is deliberately left ending in an opening quote. The acordos branch appends
        ' the escaped CNPJ and the closing quote.
        Dim acordos As String = "SELECT acordos.ID AS 'ID', CASE WHEN acordos.formaAssinatura = 'proprio' THEN 'Via IES' WHEN acordos.formaAssinatura = 'indicacao' THEN 'Via Aluno' WHEN acordos.formaAssinatura = 'agenteInt' THEN 'Agente Int.' WHEN acordos.formaAssinatura = 'outro' THEN 'Outro' END AS 'FORMA', CASE WHEN acordos.tipoAssinatura = 'obrigt' THEN 'Para Est. Obrig.' WHEN acordos.tipoAssinatura = 'nobrig' THEN 'Para Est. Não Obrig.' WHEN acordos.tipoAssinatura = 'antigo' THEN 'Modelo Antigo' END AS 'TIPO', cursos.curso AS 'CURSO', acordos.dtAssinatura AS 'ASSINADO EM', acordos.dtEncerramento AS 'ENCERRAMENTO' FROM acordos, cursos WHERE acordos.idCurso = cursos.id AND acordos.CNPJ_CPF = '"
        ' Captions are compared exactly, so the caller must set Me.Text to one of these strings
        ' before showing the form. A caption matching none of them leaves the grid unloaded.
        If Me.Text = "Apólices de Seguro registradas" Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            CarregaDataGrid(apolices)
        ElseIf Me.Text = "Usuários ativos" Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            CarregaDataGrid(usuarios)
        ElseIf Me.Text = "Agentes de Integração registrados" Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            CarregaDataGrid(agentes)
        ElseIf Me.Text = "Cursos registrados" Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            CarregaDataGrid(cursos)
        ElseIf Me.Text = "Listar Atendimentos do Setor" Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            SelectAtendimento()
        ElseIf Me.Text = "Histórico de Estágios" Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            CarregaDataGrid(TCE)
        ElseIf Me.Text = "Histórico de  Estágios" Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            CarregaDataGrid(TCEnovo_tces)
        ElseIf Me.Text = "Histórico de Acordos de Cooperação" Then
            Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            Dim CNPJresumido As String
            ' The character three places from the end is checked for a dash to detect a masked
            ' CNPJ. For "12.345.678/0001-90" (length 18), Mid at position 16 gives "-", so the
            ' mask is removed. For "12345678000190", position 12 gives "0", so the text is used as
            ' is. A box with fewer than three characters gives Mid a start below 1, and Mid raises
            ' an exception.
            If Mid(F_Acordo.tb_CNPJ.Text, Len(F_Acordo.tb_CNPJ.Text) - 2, 1) = "-" Then
                CNPJresumido = CStr(RetiraMascaraCNPJ(F_Acordo.tb_CNPJ.Text))
            Else
                CNPJresumido = F_Acordo.tb_CNPJ.Text
            End If
            CarregaDataGrid(acordos + MySqlHelper.EscapeString(CNPJresumido) + "'")
        End If
        ' The total is taken from the grid's row collection after binding.
        tl_registros.Text = "Total de registros encontrados: " & DataGridView1.Rows.Count
    End Sub

    Sub SelectAtendimento()
        Dim pesquisa As String
        Dim qualPeriodo As String
        ' Single-line If/Else If chain: the first checked button wins. Its text is appended after
        ' the last join condition, hence the leading AND. With pendentes checked, the query ends
        ' in "= atendimentomotivo.ID AND conclusaoAtend = false".
        If ob_pendentes.Checked = True Then qualPeriodo = "AND conclusaoAtend = false" Else If ob_conclusos.Checked = True Then qualPeriodo = "AND conclusaoAtend = true" Else If ob_todos.Checked = True Then qualPeriodo = ""
        pesquisa = "SELECT atendimento.ID AS 'ID', alunos.aluno AS 'ALUNO', cursos.curso AS 'CURSO', atendimento.dtatendimento AS 'DATA', atendimentomotivo.motivo AS 'MOTIVO DO ATENDIMENTO' FROM atendimento, alunos, cursos, atendimentomotivo WHERE atendimento.RA = alunos.RA AND alunos.idCurso = cursos.id AND atendimento.IDmotivo = atendimentomotivo.ID " + qualPeriodo
        CarregaDataGrid(pesquisa)
    End Sub

    Sub CarregaDataGrid(ByVal scriptSQL As String)
        Dim DT As New DataTable
        Using DA As New MySqlDataAdapter(scriptSQL, conexao)
            ' Fill opens conexao if it is closed and returns it to its prior state afterward. Any
            ' failure is shown with the full exception text instead of being rethrown.
            Try : DA.Fill(DT)
            Catch ex As Exception : MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Binding happens even after a caught error, so a failed query leaves the grid showing
            ' whatever DT holds, normally no rows.
            DataGridView1.DataSource = DT.DefaultView
        End Using
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

    Private Sub bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Clicks on the column header arrive with RowIndex -1 and must not overwrite the stored
        ' key.
        If e.RowIndex < 0 Then Exit Sub
        ' Every query puts its key in the first column, so this one line serves all listing modes.
        paraAlterar = DataGridView1.Rows(e.RowIndex).Cells(0).Value.ToString
    End Sub

    ''' <summary>
    ''' Relies on paraAlterar set by CellClick, which a double-click raises first. Each branch fills
    ''' the calling form, then closes this one. Header double-clicks (RowIndex -1) are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        If Me.Text = "Apólices de Seguro registradas" Then
            ' Each property is fetched by its own lookup on the stored ID. The option button
            ' chosen mirrors the stored vínculo text exactly.
            Dim tipoVinculo As String = Localizar_ID_na_tabela(paraAlterar, "tipoVinculo", "apolices")
            If tipoVinculo = "própria" Then
                F_Apolices.ob_apoliceIES.Checked = True
            ElseIf tipoVinculo = "agente int" Then
                F_Apolices.ob_apoliceAgente.Checked = True
                ' The agent combo text is built as "agent name | CNPJ": the CNPJ comes from the
                ' apolice row, and the name is looked up in agentes by that CNPJ.
                F_Apolices.cb_agente.Text = Localizar_Generico_na_tabela("AgenteInt", "agentes", "CNPJ_AgenteInt", Localizar_ID_na_tabela(paraAlterar, "CNPJagenteInt", "apolices"), "") + " | " + Localizar_ID_na_tabela(paraAlterar, "CNPJagenteInt", "apolices")
            ElseIf tipoVinculo = "emp concedente" Then
                F_Apolices.ob_apoliceConcedente.Checked = True
            End If
            ' The insurer combo text is "zero-padded ID | name". For example, idSeguradora 7
            ' becomes "007 | " followed by the seguradoras name for ID 7.
            F_Apolices.cb_razao.Text = Localizar_ID_na_tabela(paraAlterar, "idSeguradora", "apolices").PadLeft(3, "0"c) + " | " + Localizar_ID_na_tabela(Localizar_ID_na_tabela(paraAlterar, "idSeguradora", "apolices"), "seguradora", "seguradoras")
            F_Apolices.tb_numApolice.Text = Localizar_ID_na_tabela(paraAlterar, "numApolice", "apolices")
            F_Apolices.tb_vigenciaDE.Text = Localizar_ID_na_tabela(paraAlterar, "vigenciaDE", "apolices")
            F_Apolices.tb_vigenciaATE.Text = Localizar_ID_na_tabela(paraAlterar, "vigenciaATE", "apolices")

            ' Focus moves through these controls in turn and ends on cb_razao.
            F_Apolices.tb_vigenciaDE.Focus()
            F_Apolices.tb_vigenciaATE.Focus()
            ' The stored apolice ID is copied to F_Apolices along with the changed save-button
            ' image.
            F_Apolices.lb_idAlterar.Text = paraAlterar
            F_Apolices.bt_Gravar.BackgroundImage = My.Resources.botao_alterar
            F_Apolices.cb_razao.Focus()
            Me.Close()

        ElseIf Me.Text = "Usuários ativos" Then
            ' In this mode the first column is the user name, so the key goes straight into the
            ' user box.
            F_Usuarios.tb_Usuario.Text = paraAlterar
            F_Usuarios.tb_Usuario.Focus()
            F_Usuarios.tb_Senha.Focus()
            Me.Close()

        ElseIf Me.Text = "Agentes de Integração registrados" Then
            ' Here the key is the agent's CNPJ.
            F_Agente.tb_CNPJ.Text = paraAlterar
            F_Agente.tb_CNPJ.Focus()
            F_Agente.tb_razao.Focus()
            Me.Close()

        ElseIf Me.Text = "Cursos registrados" Then
            Dim retornoDaBusca As String = Localizar_ID_na_tabela(paraAlterar, "curso", "cursos")
            ' Same "zero-padded ID | name" format as the insurer combo. For example, course 12
            ' becomes "012 | " followed by the course name.
            F_Cursos.cb_Curso.Text = paraAlterar.PadLeft(3, "0"c) + " | " + retornoDaBusca
            F_Cursos.tb_Coordenador.Focus()
            F_Cursos.cb_Curso.Focus()
            Me.Close()

        ElseIf Me.Text = "Listar Atendimentos do Setor" Then
            ' Only the ID is passed back in this mode and the two TCE modes; no further lookups
            ' are made here.
            F_Atendimento.lb_idAtdo.Text = paraAlterar
            Me.Close()

        ElseIf Me.Text = "Histórico de Estágios" Then
            F_TCE.lb_idTCE.Text = paraAlterar
            Me.Close()

        ElseIf Me.Text = "Histórico de  Estágios" Then
            F_TCEnovo.lb_idTCE.Text = paraAlterar
            Me.Close()

        ElseIf Me.Text = "Histórico de Acordos de Cooperação" Then
            ' Each ElseIf runs a fresh lookup of formaAssinatura. A value matching no branch
            ' leaves F_Acordo's option buttons unchanged.
            If Localizar_ID_na_tabela(paraAlterar, "formaAssinatura", "acordos") = "proprio" Then
                F_Acordo.ob_Proprio.Checked = True
            ElseIf Localizar_ID_na_tabela(paraAlterar, "formaAssinatura", "acordos") = "indicacao" Then
                F_Acordo.ob_Indicacao.Checked = True
            ElseIf Localizar_ID_na_tabela(paraAlterar, "formaAssinatura", "acordos") = "agenteInt" Then
                F_Acordo.ob_Agente.Checked = True
            ElseIf Localizar_ID_na_tabela(paraAlterar, "formaAssinatura", "acordos") = "outro" Then
                F_Acordo.ob_outro.Checked = True
            End If
            ' tipoAssinatura is matched the same way, against the codes that the acordos query
            ' translates for display.
            If Localizar_ID_na_tabela(paraAlterar, "tipoAssinatura", "acordos") = "obrigt" Then
                F_Acordo.ob_Obrigatorio.Checked = True
            ElseIf Localizar_ID_na_tabela(paraAlterar, "tipoAssinatura", "acordos") = "nobrig" Then
                F_Acordo.ob_NaoObrigatorio.Checked = True
            ElseIf Localizar_ID_na_tabela(paraAlterar, "tipoAssinatura", "acordos") = "antigo" Then
                F_Acordo.ob_modeloAntigo.Checked = True
            End If
            Me.Close()
        End If
    End Sub

    Private Sub Ob_pendentes_CheckedChanged(sender As Object, e As EventArgs) Handles ob_pendentes.CheckedChanged
        ' CheckedChanged fires for both the button being unchecked and the one being checked.
        ' Testing Checked means each switch runs the query once.
        If ob_pendentes.Checked Then SelectAtendimento()
    End Sub

    Private Sub Ob_conclusos_CheckedChanged(sender As Object, e As EventArgs) Handles ob_conclusos.CheckedChanged
        If ob_conclusos.Checked Then SelectAtendimento()
    End Sub

    Private Sub Ob_todos_CheckedChanged(sender As Object, e As EventArgs) Handles ob_todos.CheckedChanged
        If ob_todos.Checked Then SelectAtendimento()
    End Sub
End Class
