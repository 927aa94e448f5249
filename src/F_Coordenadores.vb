Imports MySql.Data.MySqlClient

''' <summary>
''' Coordinator screen. Every filter change reruns the full query and rebinds the grid.
''' </summary>
Public Class F_Coordenadores

    ' DEFININDO QUANTOS E QUAIS OBJETOS IRÃO ACESSAR AS TABELAS PRA TRAZER DADOS
    Dim dv As DataView
    Dim cm As CurrencyManager

    Private Sub bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Close()
    End Sub

    Private Sub F_Coordenadores_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ESCONDENDO OS LABELS
        lb_data.Visible = False
        dgv_temporario.Visible = False

        ' DESATIVANDO O BOTÃO DE APROVEITAMENTO
        rb_aproveitamento.Enabled = False

        ' VERIFICANDO SE O ESTÁGIO É 1º SEMESTRE OU 2º
        ' SE ESTIVER ENTRE OS MESES DE JAN. À JUN., O ESTÁGIO SERÁ REALIZADO NO 1º SEMESTRE DO ANO
        ' SE ESTIVER ENTRE OS MESES DE JUL. À DEZ., O ESTÁGIO SERÁ REALIZADO NO 2º SEMESTRE DO ANO

        Dim ano As Integer = Year(Today)
        Dim mes As Integer = Month(Today)

        ' Months 7 to 12 map to the second semester starting in July, the rest to the first
        ' starting in January. Example: ano 2019, mes 12 gives "2019/2" and a cutoff of
        ' "2019-7-01".
        If mes >= 7 Then
            mes = 7
            tb_semestre.Text = ano & "/2"
        Else
            mes = 1
            tb_semestre.Text = ano & "/1"
        End If

        ' This hidden label holds the cutoff date that CalcularDGV puts into the SQL. Changing its
        ' format changes the WHERE clause.
        lb_data.Text = ano & "-" & mes & "-01"

        If My.Settings.Perfil = "admin" Then
            ' O ADMIN PODE TER TODOS PERFIS DE FUNCIONÁRIO, INCLUSIVE DE COORDENADOR
            Carregar_ComboBox("id", "SELECT * FROM cursos WHERE ativo = 1 ORDER BY curso")
        Else
            If Localizar_Generico_na_tabela("todosCursos", "coordenadores", "idUsuario", My.Settings.UsuarioAtivo, "") Then
                ' SE RETORNOU TRUE, SIGNIFICA QUE ELE É DE TODOS OS CURSOS
                Carregar_ComboBox("id", "SELECT * FROM cursos WHERE ativo = 1 ORDER BY curso")
            Else
                ' The ValueMember here is idCurso1, not id, because it must name a column this
                ' query returns. CalcularDGV uses the selected value as alunos.idCurso.
                Carregar_ComboBox("idCurso1", "SELECT coordenadores.idCurso1, cursos.curso FROM coordenadores, cursos where coordenadores.idCurso1 = cursos.id AND cursos.ativo = 1 AND coordenadores.idusuario = " & My.Settings.UsuarioAtivo & " ORDER BY curso")
                ' SE RETORNOU FALSE, ENTÃO SÓ DE UM CURSO ELE SERÁ O COORDENADOR
            End If
        End If

    End Sub

    Sub CarregaDataGrid(scriptSQL As String)

        ' No course is chosen while the combo is reset to -1, and the query needs its value.
        If cb_curso.Text = "" Then Exit Sub

        Dim Tabela As New DataTable
        Using adapter As New MySqlDataAdapter(scriptSQL, conexao)
            adapter.SelectCommand.Parameters.AddWithValue("@hoje", Today)
            ' A failed query is shown, and the grid is then left empty.
            Try
                adapter.Fill(Tabela)
            Catch ex As Exception
                MsgBox(ex.Message)
                DataGridView1.DataSource = Nothing
                Exit Sub
            End Try
            ' dv and cm are shared with CarregaDataGridTemp, so whichever grid loaded last owns
            ' them.
            dv = Tabela.DefaultView
            DataGridView1.DataSource = dv
            cm = DataGridView1.BindingContext(dv)
        End Using

        ' These names must match the AS aliases in CalcularDGV exactly.
        DataGridView1.Columns("SEMESTRE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("Vl BOLSA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("JORNADA SEMANAL").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("HORAS PREVISTAS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("HORAS REALIZADAS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' C2 uses the current culture's currency. N0 rounds hours to whole numbers, so 1234.6
        ' shows as 1,235 in en-US.
        DataGridView1.Columns("Vl BOLSA").DefaultCellStyle.Format = "C2"
        DataGridView1.Columns("HORAS PREVISTAS").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("HORAS REALIZADAS").DefaultCellStyle.Format = "N0"

    End Sub

    Sub CarregaDataGridTemp(scriptSQL As String)

        Dim Tabela As New DataTable
        Using adapter As New MySqlDataAdapter(scriptSQL, conexao)
            Try
                adapter.Fill(Tabela)
            Catch ex As Exception
            End Try
            dv = Tabela.DefaultView
            dgv_temporario.DataSource = dv
            cm = dgv_temporario.BindingContext(dv)
        End Using

    End Sub

    Sub Carregar_ComboBox(ValorCombobox As String, ScriptSQL As String)

        'PREENCHENDO ARRAY DO COMBOBOX
        cb_curso.Items.Clear()

        Try
            abrir()

            Dim executarComando As MySqlCommand
            executarComando = New MySqlCommand(ScriptSQL, conexao)

            Dim adaptador As New MySqlDataAdapter(executarComando)
            Dim ManipulTab As New DataTable

            adaptador.Fill(ManipulTab)

            cb_curso.ValueMember = ValorCombobox
            cb_curso.DisplayMember = "curso"

            cb_curso.DataSource = ManipulTab

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' This runs whether or not the fill failed, because the exception is caught above.
        conexao.Close()

        'ESCONDENDO O COMBOBOX
        cb_curso.SelectedIndex = -1

        'LIMPANDO O DATAGRIDVIEW
        DataGridView1.DataSource = Nothing

    End Sub

    Private Sub cb_curso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_curso.SelectedIndexChanged

        If cb_curso.Text = "" Then Exit Sub

        ' VERIFICANDO QUAIS CURSOS PODEM SER USADOS OS APROVEITAMENTOS
        If cb_curso.SelectedValue = 1 Or cb_curso.SelectedValue = 3 Or cb_curso.SelectedValue = 7 Or cb_curso.SelectedValue = 8 Then
            rb_aproveitamento.Enabled = True
        Else
            rb_aproveitamento.Enabled = False
        End If

        CalcularDGV()

    End Sub

    Public Sub CalcularDGV()

        ' Only internships ending on or after the semester start are listed, and returned ones are
        ' left out. HORAS PREVISTAS is whole weeks times weekly hours. Example: 2019-08-01 to
        ' 2019-12-01 is 17 weeks, and at 20 hours that gives 340. A negative JornSemanal matches
        ' no CASE branch and yields NULL. The alunos.idCurso condition drops TCEs with no matching
        ' student despite the LEFT JOIN.
        Dim filtros As String = "SELECT tces.ra AS 'RA', " & _
            " alunos.Aluno AS 'ALUNO', " & _
            " CONCAT(tces.semestre, '°') AS 'SEMESTRE', " & _
            " empresas.RazaoSocia AS 'EMP. CONCEDENTE', " & _
            "CASE WHEN tces.EstagioObrigatorio = 1 THEN 'obrigatório' WHEN tces.EstagioObrigatorio = 0 THEN  'não obrigatório' END AS 'TIPO DE ESTÁGIO', " & _
            "DATE_FORMAT(tces.DtInicio, '%d/%m/%Y') AS 'Dt INÍCIO', " & _
            "DATE_FORMAT(tces.DtTermino, '%d/%m/%Y') AS 'Dt FIM', " & _
            "tces.ValorBolsa AS 'Vl BOLSA', " & _
            "CASE WHEN tces.JornSemanal > 0 THEN tces.JornSemanal WHEN tces.JornSemanal = 0 THEN TRUNCATE((tces.HrIntervalInicio - tces.HrInicio + tces.HrFim - tces.HrIntervalFim) * 0.0005, 0) END AS 'JORNADA SEMANAL'," & _
            "TIMESTAMPDIFF(WEEK, tces.DtInicio, tces.DtTermino) * CASE WHEN tces.JornSemanal > 0 THEN tces.JornSemanal WHEN tces.JornSemanal = 0 THEN TRUNCATE((tces.HrIntervalInicio - tces.HrInicio + tces.HrFim - tces.HrIntervalFim) * 0.0005, 0) END AS 'HORAS PREVISTAS', " & _
            "tces_finalizacao.totalHoras AS 'HORAS REALIZADAS' " & _
            "FROM " & _
            " tces LEFT JOIN tces_finalizacao ON tces.id = tces_finalizacao.idTce " & _
            "LEFT JOIN empresas ON tces.CNPJconcedente = empresas.CNPJ_CPF " & _
            "LEFT JOIN agentes ON tces.CNPJagenteIntegracao = agentes.CNPJ_AgenteInt " & _
            "LEFT JOIN alunos ON tces.ra = alunos.RA " & _
            "WHERE " & _
            " tces.StatusLocalizacao <> 'devolvido' " & _
            "AND tces.DtTermino >= '" & lb_data.Text & "' " & _
            "AND alunos.idCurso = " & cb_curso.SelectedValue & " "


        ' SE O ALUNO QUISER APENAS O ALUNO QUER ESTÁGIO OBRIGATÓRIOS E NÃO OBRIGATÓRIOS OU APROBEITAMENTOS
        If rb_Obrigatorio.Checked = True Then
            filtros &= "AND tces.EstagioObrigatorio = TRUE "
        ElseIf rb_naoObrigatorio.Checked = True Then
            filtros &= "AND tces.EstagioObrigatorio = FALSE "
        End If

        ' CONCLUÍDOS JÁ TERMINARAM; EM REALIZAÇÃO AINDA NÃO, E AS FICHAS MARCADAS LISTAM QUEM AINDA DEVE ALGUMA DELAS
        ' (O CONTROLE DE FREQUÊNCIA NÃO TEM COLUNA NO BANCO)
        If rb_Concluidos.Checked = True Then
            filtros &= "AND tces.DtTermino < @hoje "
        ElseIf rb_Realizando.Checked = True Then
            filtros &= "AND tces.DtTermino >= @hoje "
            Dim fichas As String = ""
            If cb_realizacao.Checked = True Then fichas &= "OR IFNULL(tces_finalizacao.termoRealizacao, 0) = 0 "
            If cb_supervisor.Checked = True Then fichas &= "OR IFNULL(tces_finalizacao.relatorioSupervisor, 0) = 0 "
            If cb_aluno.Checked = True Then fichas &= "OR IFNULL(tces_finalizacao.relatorioAluno, 0) = 0 "
            If fichas <> "" Then filtros &= "AND (FALSE " & fichas & ") "
        End If

        ' ALTERANDO O TAMANNHO DA FONTE PAR AI DATAGRID CABER TODOS OS DADOS NELE
        DataGridView1.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8)
        ' The fonts are set before loading so AutoResizeColumns and AutoResizeRows measure with
        ' the smaller sizes.
        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 7.5)

        CarregaDataGrid(filtros & "ORDER BY alunos.Aluno ")

        ' ESCREVENDO A QUANTIDADE DE REGISTROS QUE A PESQUISA RETORNOU NO BANCO
        lb_totalRegistros.Text = "Total de registros: " & DataGridView1.Rows.Count()

        DataGridView1.AutoResizeColumns()

        DataGridView1.AutoResizeRows()

    End Sub


    ''' <summary>
    ''' CheckedChanged fires on the button losing the check and on the one gaining it, so one switch
    ''' runs the query twice.
    ''' </summary>
    Private Sub rb_todos_CheckedChanged(sender As Object, e As EventArgs) Handles rb_todos.CheckedChanged
        CalcularDGV()
    End Sub

    Private Sub rb_Obrigatorio_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Obrigatorio.CheckedChanged
        CalcularDGV()
    End Sub

    Private Sub rb_naoObrigatorio_CheckedChanged(sender As Object, e As EventArgs) Handles rb_naoObrigatorio.CheckedChanged
        CalcularDGV()
    End Sub
    Private Sub rb_aproveitamento_CheckedChanged(sender As Object, e As EventArgs) Handles rb_aproveitamento.CheckedChanged
        MsgBox("Tem que implementar")
    End Sub

    Private Sub rb_FinalTodos_CheckedChanged(sender As Object, e As EventArgs) Handles rb_FinalTodos.CheckedChanged
        CalcularDGV()
    End Sub

    Private Sub rb_Concluidos_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Concluidos.CheckedChanged
        CalcularDGV()
    End Sub

    ''' <summary>
    ''' The document checkboxes are only enabled while Em realização is selected.
    ''' </summary>
    Private Sub rb_Realizando_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Realizando.CheckedChanged

        ' HÁ UM AGRUPAMENTO ONDE AMBOS REALIZANDO E CONCLUÍDOS RECEM ALTERADOS FICAM A AMOSTRA

        If rb_Realizando.Checked = True Then
            lb_situacao.Enabled = True
            cb_frequencia.Enabled = True
            cb_realizacao.Enabled = True
            cb_supervisor.Enabled = True
            cb_aluno.Enabled = True
        Else
            lb_situacao.Enabled = False
            cb_frequencia.Enabled = False
            cb_realizacao.Enabled = False
            cb_supervisor.Enabled = False
            cb_aluno.Enabled = False
        End If

        CalcularDGV()

    End Sub

    Private Sub cb_frequencia_CheckedChanged(sender As Object, e As EventArgs) Handles cb_frequencia.CheckedChanged
        CalcularDGV()
    End Sub

    Private Sub cb_realizacao_CheckedChanged(sender As Object, e As EventArgs) Handles cb_realizacao.CheckedChanged
        CalcularDGV()
    End Sub

    Private Sub cb_supervisor_CheckedChanged(sender As Object, e As EventArgs) Handles cb_supervisor.CheckedChanged
        CalcularDGV()
    End Sub

    Private Sub cb_aluno_CheckedChanged(sender As Object, e As EventArgs) Handles cb_aluno.CheckedChanged
        CalcularDGV()
    End Sub
End Class
