Imports MySql.Data
Imports MySql.Data.MySqlClient
Public Class F_Finalizacao

    ''' <summary>
    ''' Holds "temCadastro" when the typed matrícula was found in the alunos table and "novo"
    ''' otherwise. It is set when the matrícula box loses focus and is passed to GravarAluno.
    ''' </summary>
    Dim novoUsuario As String
    ''' <summary>
    ''' Selects which save path bt_Gravar_Click takes: "finalizacao", "aproveitamento" or
    ''' "dispensa". An empty string, as set by limpar, falls through to the error message in that
    ''' method.
    ''' </summary>
    Private comandoGravar As String
    Dim semestre As String


    ''' <summary>
    ''' Id of the TCE row clicked in the grid. It is 0 until a row is clicked and is reset to 0 by
    ''' limpar and at the start of each cell click.
    ''' </summary>
    Dim idTCE As Integer
    ''' <summary>
    ''' Id of the tces_finalizacao row for the selected TCE. It stays 0 when that TCE has no
    ''' finalization row yet, and that 0 is what gets passed to GravarFinalizacao.
    ''' </summary>
    Dim idFinalizacao As Integer
    ''' <summary>
    ''' Id of this student's tces_dispensa row for the current semester. It is loaded only when the
    ''' "outro" option is toggled, and otherwise stays 0.
    ''' </summary>
    Dim idDispensa As Integer

    ''' <summary>
    ''' The grid's data source after each CarregaDataGridView call. cm below is the currency manager
    ''' bound to that same view.
    ''' </summary>
    Dim dv As DataView
    Dim cm As CurrencyManager

    ''' <summary>
    ''' Sets the form size, computes the semester, loads the course list and resets every field, in
    ''' that order. limpar sets cb_Curso.SelectedIndex, so the combo must already be bound when it
    ''' runs.
    ''' </summary>
    Private Sub F_Finalizacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Width = 843
        Me.Height = 555

        ' calcula o semestre vigente
        Dim strAno, strSemestre As String
        Dim intAno, intMes As Integer
        intAno = Year(Today)
        intMes = Month(Today)

        strAno = CStr(intAno)

        ' Months 1 to 6 map to the first semester and months 7 to 12 to the second. For example,
        ' month 6 gives "<year>/1" and month 7 gives "<year>/2".
        If intMes < 7 Then
            strSemestre = strAno & "/1"
        Else
            strSemestre = strAno & "/2"
        End If

        semestre = strSemestre

        ' se MatriculaMaxCaract estiver definido, é setado como limite de caracteres para o número de matrícula
        If My.Settings.MatriculaMaxCaract <> 0 Then
            tb_Matricula.MaxLength = My.Settings.MatriculaMaxCaract
        End If

        carregaComboBox()
        limpar(0)

        dgv_finalizacao.DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 9) ' fonte
        dgv_finalizacao.ColumnHeadersDefaultCellStyle.Font = New Font("Microsoft Sans Serif", 7.5) ' fonte

    End Sub

    ''' <summary>
    ''' Binds the combo to active courses ordered by name. ValueMember is id, so SelectedValue
    ''' elsewhere is the course id used in the cursos lookups.
    ''' </summary>
    Public Sub carregaComboBox()
        cb_Curso.Items.Clear()
        Try
            abrir()
            Dim Sql As String = "SELECT * FROM cursos WHERE ativo = 1 ORDER BY curso"
            Dim cmd As New MySqlCommand(Sql, conexao)
            Dim da As New MySqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            cb_Curso.ValueMember = "id"
            cb_Curso.DisplayMember = "curso"
            cb_Curso.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Closed outside the Try, so the connection is released even when the query fails and only
        ' the message box was shown.
        conexao.Close()

        ' Binding a DataSource selects the first row, so the selection is cleared to leave no
        ' course chosen until a student is loaded.
        cb_Curso.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Resets the form to its start state. Level 0 also clears and focuses the matrícula box. Level
    ''' 1, used when the matrícula box is entered, keeps the typed matrícula so the user can edit
    ''' it.
    ''' </summary>
    Public Sub limpar(nivel As Integer)
        If nivel = 0 Then
            tb_Matricula.Clear()
        End If
        cb_Curso.SelectedIndex = -1
        tb_Nome.Clear()
        tb_Email.Clear()
        tb_Fone1.Clear()
        tb_Fone2.Clear()
        tb_Periodo.Clear()

        cb_Curso.Enabled = True
        tb_Nome.Enabled = True
        tb_Email.Enabled = True
        tb_Fone1.Enabled = True
        tb_Fone2.Enabled = True
        tb_Periodo.Enabled = True


        ' The launch-type group stays disabled until the student data is confirmed in
        ' bt_AlunosProx_Click.
        gb_lancamento.Enabled = False
        rb_aproveitamento.Checked = False
        rb_finalizacao.Checked = False




        gb_aproveitar.Visible = False
        rb_EstagioAnterior.Checked = False
        rb_outro.Checked = False

        idTCE = 0
        idFinalizacao = 0
        lb_idTCE.Text = idTCE
        lb_idfinalizacao.Text = idFinalizacao

        gb_Finalizacao.Visible = False
        ' Panels are hidden by moving them to a far-right position as well as setting Visible to
        ' False. They are shown by moving them to (2, 248). Both the finalization and dispensa
        ' panels use that same spot, so only one is shown at a time.
        gb_Finalizacao.Location = New Point(903, 97)
        gb_Finalizacao.Text = "Termos de Finalização"
        lb_finalizacao.Text = "Selecione o estágio a serem lançados os documentos de finalização"
        dgv_finalizacao.DataSource = Nothing
        tb_horasRealizadas.Clear()
        cb_termoRealizacao.Checked = False
        cb_RelSupervisor.Checked = False
        cb_RelAluno.Checked = False

        idDispensa = 0
        lb_dispensa.Text = idDispensa
        gb_dispensa.Visible = False
        gb_dispensa.Location = New Point(904, 391)

        rb_funcionario.Checked = False
        rb_servidor.Checked = False
        rb_empresario.Checked = False

        dt_aceite.ResetText()
        dt_entrega.ResetText()

        ' Saving and deleting stay disabled until a launch type chosen in CalcTipoLancamento or
        ' CalcAproveitamento sets comandoGravar.
        bt_Gravar.Enabled = False
        bt_Excluir.Enabled = False

        comandoGravar = ""

        If nivel = 0 Then
            tb_Matricula.Focus()
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking. CalcTipoLancamento reads the current
    ''' Checked states, so its outcome depends only on which option ends up checked.
    ''' </summary>
    Private Sub rb_finalizacao_CheckedChanged(sender As Object, e As EventArgs) Handles rb_finalizacao.CheckedChanged
        CalcTipoLancamento()
    End Sub

    Private Sub rb_aproveitamento_CheckedChanged(sender As Object, e As EventArgs) Handles rb_aproveitamento.CheckedChanged
        CalcTipoLancamento()
    End Sub

    ''' <summary>
    ''' Chooses the screen for the selected launch type. For finalização it loads the grid with the
    ''' student's TCEs plus the TCEs marked for aproveitamento this semester. For aproveitamento it
    ''' only reveals the sub-options, leaving the rest to CalcAproveitamento.
    ''' </summary>
    Sub CalcTipoLancamento()

        ' Script para pesquisar os estágios passíveis de aproveitamento, este foi colocado como comentário pois a referência de aproveitamento
        ' não é mais a "obrigatoriedade do estágio"
        Dim sqlComAprov = "-- AND tces.EstagioObrigatorio = 1 */ " & vbCrLf &
                        "UNION ALL " &
                        "SELECT " &
                            "tces.id As 'ID', " &
                            "CONCAT(tces.semestre, '°') AS 'SEMESTRE', " &
                            "empresas.RazaoSocia AS 'EMP. CONCEDENTE', " &
                            "'aproveitamento' AS 'TIPO DE ESTÁGIO', " &
                            "DATE_FORMAT(tces.DtInicio, '%d/%m/%Y') AS 'Dt INÍCIO', " &
                            "DATE_FORMAT(tces.DtTermino, '%d/%m/%Y') AS 'Dt FIM', " &
                            "CASE WHEN tces.JornSemanal > 0 THEN " &
                                "tces.JornSemanal " &
                            "WHEN tces.JornSemanal = 0 THEN " &
                                "TRUNCATE((tces.HrIntervalInicio - tces.HrInicio + tces.HrFim - tces.HrIntervalFim) * 0.0005, 0) " &
                            "END AS 'JORNADA SEM', " &
                            "TIMESTAMPDIFF(WEEK, tces.DtInicio, tces.DtTermino) * " &
                            "CASE WHEN tces.JornSemanal > 0 THEN " &
                                "tces.JornSemanal " &
                            "WHEN tces.JornSemanal = 0 THEN " &
                                "TRUNCATE((tces.HrIntervalInicio - tces.HrInicio + tces.HrFim - tces.HrIntervalFim) * 0.0005, 0) " &
                            "END AS 'HORAS PREVISTAS', " &
                            "tces_finalizacao.totalHoras AS 'HORAS REALIZADAS', " &
                            "CASE WHEN tces.StatusArquivo = 'sala estagio' THEN " &
                                "'Arquivado no Setor de Estágios' " &
                            "WHEN tces.StatusArquivo = 'secretaria' THEN " &
                                "'Arquivado na Secretaria' " &
                            "END AS 'LOCAL DE ARQUIVAMENTO' " &
                        "FROM tces " &
                            "LEFT JOIN tces_finalizacao ON tces.id = tces_finalizacao.idTce " &
                            "LEFT JOIN empresas ON tces.CNPJconcedente = empresas.CNPJ_CPF " &
                            "LEFT JOIN tces_aproveitamento " &
                        "ON tces.id = tces_aproveitamento.idTce " &
                        "WHERE " &
                            "tces.StatusLocalizacao <> 'devolvido' AND " &
                            "tces.ra = @ra AND " &
                            "tces.id = tces_aproveitamento.idTce AND " &
                            "tces_aproveitamento.semestre = @semestre"

        ' Aproveitamento de estágios não fora dos parâmetros
        If rb_aproveitamento.Checked = True Then

            ' In the aproveitamento case comandoGravar is not set here. It is set later by
            ' CalcAproveitamento when a sub-option is picked.
            gb_aproveitar.Visible = True
            gb_Finalizacao.Visible = False
            gb_Finalizacao.Location = New Point(903, 97)

        ElseIf rb_finalizacao.Checked = True Then

            gb_Finalizacao.Location = New Point(2, 248)
            gb_Finalizacao.Text = "Termos de Finalização"
            lb_finalizacao.Text = "Selecione o estágio a serem lançados os documentos de finalização"
            gb_Finalizacao.Visible = True
            ' sqlComAprov is appended after "tces.ra = @ra ". Its first line is a SQL "--" comment
            ' ending at the CRLF, so only the UNION ALL part takes effect. That part adds rows
            ' joined to tces_aproveitamento for @ra and @semestre, with the type column labelled
            ' 'aproveitamento'.
            CarregaDataGridView(sqlComAprov)
            bt_Gravar.Enabled = True
            comandoGravar = "finalizacao"
            bt_Excluir.Enabled = True


            ' The detail fields stay disabled until a grid row is clicked.
            ' dgv_finalizacao_CellClick re-enables them and loads any saved values for that TCE.
            lb_horasRealizadas.Enabled = False
            tb_horasRealizadas.Enabled = False
            cb_termoRealizacao.Enabled = False
            cb_RelSupervisor.Enabled = False
            cb_RelAluno.Enabled = False

            gb_aproveitar.Visible = False

        End If

    End Sub

    Private Sub rb_EstagioAnterior_CheckedChanged(sender As Object, e As EventArgs) Handles rb_EstagioAnterior.CheckedChanged
        CalcAproveitamento()
    End Sub

    ''' <summary>
    ''' After switching panels, this handler pre-fills the dispensa panel with any dispensa already
    ''' saved for this matrícula in the current semester, so saving with that id edits the existing
    ''' record. Because it also runs on unchecking, the lookup happens in both directions.
    ''' </summary>
    Private Sub rb_outro_CheckedChanged(sender As Object, e As EventArgs) Handles rb_outro.CheckedChanged
        CalcAproveitamento()

        ' The code treats a non-empty result as a dispensa row existing for the matrícula and
        ' semester.
        If Localizar_Generico_na_tabela("id", "tces_dispensa", "matricula", tb_Matricula.Text, "AND semestre = '" & semestre & "' ") <> "" Then

            idDispensa = (Localizar_Generico_na_tabela("id", "tces_dispensa", "matricula", tb_Matricula.Text, "AND semestre = '" & semestre & "' "))
            lb_dispensa.Text = idDispensa

            ' The stored motivo text is mapped back to the same three values that bt_Gravar_Click
            ' writes: "empregado", "servidor" and "empresario". Any other value leaves all three
            ' options unchecked.
            If Localizar_Generico_na_tabela("motivo", "tces_dispensa", "id", idDispensa, "") = "empregado" Then
                rb_funcionario.Checked = True
            ElseIf Localizar_Generico_na_tabela("motivo", "tces_dispensa", "id", idDispensa, "") = "servidor" Then
                rb_servidor.Checked = True
            ElseIf Localizar_Generico_na_tabela("motivo", "tces_dispensa", "id", idDispensa, "") = "empresario" Then
                rb_empresario.Checked = True
            End If

            ' Only the first 16 characters of the stored date text are kept before it is assigned
            ' to the picker's Value.
            dt_entrega.Value = Microsoft.VisualBasic.Left(Localizar_Generico_na_tabela("dtEntrega", "tces_dispensa", "id", idDispensa, ""), 16)

            ' An empty stored acceptance date shows the picker unchecked, which in bt_Gravar_Click
            ' means no acceptance date was given.
            If Localizar_Generico_na_tabela("dtAceite", "tces_dispensa", "id", idDispensa, "") = "" Then
                dt_aceite.Checked = False
            Else
                dt_aceite.Checked = True
                dt_aceite.Value = Microsoft.VisualBasic.Left(Localizar_Generico_na_tabela("dtAceite", "tces_dispensa", "id", idDispensa, ""), 16)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Handles the two aproveitamento sub-options. "outro" shows the dispensa panel and sets the
    ''' "dispensa" save path. "Estágio anterior" shows the grid filtered by the course's
    ''' PrmtAproveitamento value and sets the "aproveitamento" save path.
    ''' </summary>
    Sub CalcAproveitamento()

        If rb_outro.Checked = True Then

            gb_dispensa.Location = New Point(2, 248)
            gb_dispensa.Visible = True
            gb_Finalizacao.Visible = False
            gb_Finalizacao.Location = New Point(903, 97)

            comandoGravar = "dispensa"

        ElseIf rb_EstagioAnterior.Checked = True Then

            gb_dispensa.Visible = False
            gb_dispensa.Location = New Point(904, 391)

            gb_Finalizacao.Location = New Point(2, 248)
            gb_Finalizacao.Text = "Aproveitamento de estágio anterior"
            lb_finalizacao.Text = "Selecione o estágio a ser aproveitado"
            ' The filter text is built by concatenation as "AND tces.semestre >= <value> " and
            ' appended after the base WHERE clause. The trailing space keeps the statement well
            ' formed.
            CarregaDataGridView("AND tces.semestre >= " & Localizar_Generico_na_tabela("PrmtAproveitamento", "cursos", "id", cb_Curso.SelectedValue, "") & " ")

            lb_horasRealizadas.Enabled = False
            tb_horasRealizadas.Enabled = False
            cb_termoRealizacao.Enabled = False
            cb_RelSupervisor.Enabled = False
            cb_RelAluno.Enabled = False

            gb_Finalizacao.Visible = True

            comandoGravar = "aproveitamento"

        End If

        ' These buttons are enabled after either branch. They are also enabled when neither option
        ' is checked, in which case comandoGravar keeps its previous value.
        bt_Gravar.Enabled = True
        bt_Excluir.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs the base query for the student's non-returned TCEs plus any extra SQL the caller
    ''' appends. HORAS PREVISTAS is whole weeks between start and end times the weekly hours; for
    ''' example, 20 weeks at 30 hours gives 600. When JornSemanal is 0, the weekly figure is derived
    ''' from the four time columns by the TRUNCATE expression.
    ''' </summary>
    Public Sub CarregaDataGridView(complementoSQL As String)
        Dim SQL = "SELECT " &
                    "tces.id AS 'ID', " &
                    " CONCAT(tces.semestre, '°') AS 'SEMESTRE', " &
                    " empresas.RazaoSocia AS 'EMP. CONCEDENTE', " &
                    "CASE WHEN tces.EstagioObrigatorio = 1 THEN " &
                        "'obrigatório' " &
                    "WHEN tces.EstagioObrigatorio = 0 THEN " &
                         " 'não obrigatório' " &
                    "END AS 'TIPO DE ESTÁGIO', " &
                    "DATE_FORMAT(tces.DtInicio, '%d/%m/%Y') AS 'Dt INÍCIO', " &
                    "DATE_FORMAT(tces.DtTermino, '%d/%m/%Y') AS 'Dt FIM', " &
                    "CASE WHEN tces.JornSemanal > 0 THEN " &
                        "tces.JornSemanal " &
                    "WHEN tces.JornSemanal = 0 THEN " &
                        "TRUNCATE((tces.HrIntervalInicio - tces.HrInicio + tces.HrFim - tces.HrIntervalFim) * 0.0005, 0) " &
                   "END AS 'JORNADA SEM', " &
                   "TIMESTAMPDIFF(WEEK, tces.DtInicio, tces.DtTermino) * " &
                   "CASE WHEN tces.JornSemanal > 0 THEN " &
                        "tces.JornSemanal " &
                   "WHEN tces.JornSemanal = 0 THEN " &
                        "TRUNCATE((tces.HrIntervalInicio - tces.HrInicio + tces.HrFim - tces.HrIntervalFim) * 0.0005, 0) " &
                   "END AS 'HORAS PREVISTAS', " &
                    "tces_finalizacao.totalHoras AS 'HORAS REALIZADAS', " &
                    "CASE WHEN tces.StatusArquivo = 'sala estagio' THEN " &
                         "'Arquivado no Setor de Estágios' " &
                   "WHEN tces.StatusArquivo = 'secretaria' THEN " &
                        "'Arquivado na Secretaria' " &
                   "END AS 'LOCAL DE ARQUIVAMENTO' " &
                    "FROM " &
                        " tces " &
                        "LEFT JOIN tces_finalizacao ON tces.id = tces_finalizacao.idTce " &
                        "LEFT JOIN empresas ON tces.CNPJconcedente = empresas.CNPJ_CPF " &
                    "WHERE " &
                        " tces.StatusLocalizacao <> 'devolvido' AND " &
                        "tces.ra = @ra "

        Dim dt As New DataTable
        Using da As New MySqlDataAdapter(SQL & complementoSQL, conexao)
            da.SelectCommand.Parameters.AddWithValue("@ra", tb_Matricula.Text)
            ' @semestre is always bound even though only the aproveitamento union uses it, so
            ' every caller can share one adapter setup.
            da.SelectCommand.Parameters.AddWithValue("@semestre", semestre)
            Try
                da.Fill(dt)
            Catch myerror As System.Exception
                MsgBox(myerror.Message)
            End Try
            ' The view is bound even after a failed Fill. In that case the grid shows whatever dt
            ' holds, which is no rows if nothing was loaded.
            dv = dt.DefaultView
            dgv_finalizacao.DataSource = dv
            cm = dgv_finalizacao.BindingContext(dv)

        End Using

        dgv_finalizacao.AutoResizeColumns()
        dgv_finalizacao.AutoResizeRows()

    End Sub

    ''' <summary>
    ''' Looks up the matrícula in alunos when the box loses focus. The lookup result must equal the
    ''' typed text for the student to count as registered. If so, the form is filled from that row;
    ''' otherwise the student is marked as new for GravarAluno.
    ''' </summary>
    Private Sub tb_Matricula_LostFocus(sender As Object, e As EventArgs) Handles tb_Matricula.LostFocus

        If tb_Matricula.Text = "" Then
            Exit Sub
        End If

        If Localizar_Generico_na_tabela("ra", "alunos", "ra", tb_Matricula.Text, "") = tb_Matricula.Text Then
            tb_Nome.Text = Localizar_Generico_na_tabela("aluno", "alunos", "ra", tb_Matricula.Text, "")
            ' Setting SelectedValue relies on the combo's ValueMember being the course id, as
            ' bound in carregaComboBox.
            cb_Curso.SelectedValue = CInt(Localizar_Generico_na_tabela("idcurso", "alunos", "ra", tb_Matricula.Text, ""))
            tb_Email.Text = Localizar_Generico_na_tabela("email", "alunos", "ra", tb_Matricula.Text, "")
            tb_Fone1.Text = Localizar_Generico_na_tabela("fone1", "alunos", "ra", tb_Matricula.Text, "")
            tb_Fone2.Text = Localizar_Generico_na_tabela("fone2", "alunos", "ra", tb_Matricula.Text, "")

            novoUsuario = "temCadastro"

        Else     ' novo usuario
            novoUsuario = "novo"
        End If
    End Sub

    Private Sub tb_Matricula_Enter(sender As Object, e As EventArgs) Handles tb_Matricula.Enter
        limpar(1)
    End Sub

    ''' <summary>
    ''' Saves or creates the student, locks the personal fields, and enables the launch-type group.
    ''' It then decides whether aproveitamento is allowed, based on the course rules and the typed
    ''' period.
    ''' </summary>
    Private Sub bt_AlunosProx_Click(sender As Object, e As EventArgs) Handles bt_AlunosProx.Click


        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", vbCritical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        ' Or (not OrElse) evaluates every test, and any one blank field blocks the save.
        If cb_Curso.SelectedIndex = -1 Or tb_Nome.Text = "" Or tb_Periodo.Text = "" Then
            MsgBox("Necessário informar, no mínimo:" & vbCrLf &
                                      "  ● Nome do aluno" & vbNewLine &
                                      "  ● Curso" & vbNewLine &
                                      "  ● Período", vbCritical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        GravarAluno(novoUsuario, tb_Matricula.Text, tb_Nome.Text, cb_Curso.SelectedValue, tb_Email.Text, tb_Fone1.Text, tb_Fone2.Text)

        cb_Curso.Enabled = False
        tb_Nome.Enabled = False
        tb_Email.Enabled = False
        tb_Fone1.Enabled = False
        tb_Fone2.Enabled = False
        tb_Periodo.Enabled = False

        gb_lancamento.Enabled = True

        Dim intPeriodo As Integer

        ' tb_Periodo was checked non-empty above, and its Leave/TextChanged handler clears any
        ' non-numeric text, so CInt here gets digits.
        intPeriodo = CInt(tb_Periodo.Text)

        ' Aproveitamento is offered only from the course's perAutObrigatorio period onward. For
        ' example, with 5 as that value, period 4 disables it, leaving only finalização. Period 5
        ' or more enables it when the course allows either sub-option.
        If intPeriodo >= Localizar_Generico_na_tabela("perAutObrigatorio", "cursos", "id", cb_Curso.SelectedValue, "") Then
            If Localizar_Generico_na_tabela("PrmtAproveitamento", "cursos", "id", cb_Curso.SelectedValue, "") Then
                rb_EstagioAnterior.Enabled = True
            Else
                rb_EstagioAnterior.Enabled = False
            End If

            If Localizar_Generico_na_tabela("PrmtDispensa", "cursos", "id", cb_Curso.SelectedValue, "") Then
                rb_outro.Enabled = True
            Else
                rb_outro.Enabled = False
            End If

            ' The parent option is disabled only when both sub-options are disabled, so picking it
            ' always leads to at least one usable path.
            If rb_EstagioAnterior.Enabled = False And rb_outro.Enabled = False Then
                rb_aproveitamento.Enabled = False
            Else
                rb_aproveitamento.Enabled = True
            End If

        Else
            rb_aproveitamento.Enabled = False
        End If

    End Sub


    Private Sub bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the saved finalization data for the clicked TCE into the detail fields. This sets
    ''' idTCE and idFinalizacao, which bt_Gravar_Click passes on. Clicks on the header row (RowIndex
    ''' -1) are ignored.
    ''' </summary>
    Private Sub dgv_finalizacao_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_finalizacao.CellClick

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        idTCE = 0
        idFinalizacao = 0

        lb_horasRealizadas.Enabled = True
        tb_horasRealizadas.Enabled = True
        cb_termoRealizacao.Enabled = True
        cb_RelSupervisor.Enabled = True
        cb_RelAluno.Enabled = True
        tb_horasRealizadas.Clear()
        cb_termoRealizacao.Checked = False
        cb_RelSupervisor.Checked = False
        cb_RelAluno.Checked = False


        ' Column 0 is the 'ID' column, tces.id, from the grid query. Its text is converted
        ' implicitly to Integer.
        idTCE = dgv_finalizacao.Rows(e.RowIndex).Cells(0).Value.ToString()

        ' A non-empty id means a finalization row already exists for this TCE. Otherwise the
        ' fields stay cleared and idFinalizacao stays 0.
        If Localizar_Generico_na_tabela("id", "tces_finalizacao", "idTCE", idTCE, "") <> "" Then

            tb_horasRealizadas.Text = Localizar_Generico_na_tabela("totalHoras", "tces_finalizacao", "idTCE", idTCE, "")

            If Localizar_Generico_na_tabela("termoRealizacao", "tces_finalizacao", "idTCE", idTCE, "") = False Then
                cb_termoRealizacao.Checked = False
            Else
                cb_termoRealizacao.Checked = True
            End If

            If Localizar_Generico_na_tabela("relatorioSupervisor", "tces_finalizacao", "idTCE", idTCE, "") = False Then
                cb_RelSupervisor.Checked = False
            Else
                cb_RelSupervisor.Checked = True
            End If

            If Localizar_Generico_na_tabela("relatorioAluno", "tces_finalizacao", "idTCE", idTCE, "") = False Then
                cb_RelAluno.Checked = False
            Else
                cb_RelAluno.Checked = True
            End If

            idFinalizacao = (Localizar_Generico_na_tabela("id", "tces_finalizacao", "idTCE", idTCE, ""))

        End If

        lb_idTCE.Text = "id TCE: " & idTCE
        lb_idfinalizacao.Text = "id Final.: " & idFinalizacao

    End Sub

    ''' <summary>
    ''' Saves according to comandoGravar. On any error reply from a save function it exits early,
    ''' leaving the form as it is so the user can retry. On success it clears the grid and detail
    ''' fields, but keeps the launch type and comandoGravar.
    ''' </summary>
    Private Sub bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click

        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", vbCritical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        Dim boolTermoRealizacao, boolRelatorioSupervisor, boolRelatorioAluno As Boolean

        If cb_termoRealizacao.Checked = True Then
            boolTermoRealizacao = True
        Else
            boolTermoRealizacao = False
        End If

        If cb_RelSupervisor.Checked = True Then
            boolRelatorioSupervisor = True
        Else
            boolRelatorioSupervisor = False
        End If

        If cb_RelAluno.Checked = True Then
            boolRelatorioAluno = True
        Else
            boolRelatorioAluno = False
        End If


        Dim intPeriodo, intTotalHoras As Integer

        ' tb_Periodo is locked after bt_AlunosProx_Click succeeds, so it still holds the validated
        ' period here.
        intPeriodo = CInt(tb_Periodo.Text)

        ' An empty hours box is saved as 0 hours rather than failing the conversion.
        If tb_horasRealizadas.Text = "" Then
            intTotalHoras = 0
        Else
            intTotalHoras = CInt(tb_horasRealizadas.Text)
        End If


        If comandoGravar = "finalizacao" Then


            Dim strRetornoGF As String

            strRetornoGF = GravarFinalizacao(idFinalizacao, idTCE, tb_Matricula.Text, intPeriodo, intTotalHoras, boolTermoRealizacao, boolRelatorioSupervisor, boolRelatorioAluno)

            If strRetornoGF = "gravado" Then
                MsgBox("Informação sobre a finalização do estágio cadastrada com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
            ElseIf strRetornoGF = "alterado" Then
                MsgBox("Informação sobre a finalização do estágio alterada com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
            Else
                MsgBox("Erro na função 'GravarFinalizacao', é apresentado o seguinte valor como retorno: " & strRetornoGF & vbCrLf & "Contactar Suporte", vbCritical, My.Settings.NomeSistema_MsgBox)
                Exit Sub
            End If

        ElseIf comandoGravar = "aproveitamento" Then

            Dim strRetornoGA As String

            ' The first argument is always 0 here, and the code shows a success message for either
            ' the "gravado" or "alterado" reply.
            strRetornoGA = GravarAproveitamento(0, semestre, idTCE)

            If strRetornoGA = "gravado" Then
                MsgBox("Aproveitamento cadastrado com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
            ElseIf strRetornoGA = "alterado" Then
                MsgBox("Aproveitamento alterado com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
            Else
                MsgBox("Erro na função 'GravarAproveitamento', é apresentado o seguinte valor como retorno: " & strRetornoGA & vbCrLf & "Contactar Suporte", vbCritical, My.Settings.NomeSistema_MsgBox)
                Exit Sub
            End If

            ' só é feito o registro na tabela de finalização se houver pelo menos uma informação a ser lançada nesta tabela, do contrário ele tenta registrar os termos
            If tb_horasRealizadas.Text = "" And cb_termoRealizacao.Checked = False And cb_RelSupervisor.Checked = False And cb_RelAluno.Checked = False Then

            Else

                Dim strRetornoGF As String

                strRetornoGF = GravarFinalizacao(idFinalizacao, idTCE, tb_Matricula.Text, intPeriodo, intTotalHoras, boolTermoRealizacao, boolRelatorioSupervisor, boolRelatorioAluno)

                If strRetornoGF = "gravado" Then
                    MsgBox("Informação sobre a finalização do estágio cadastrada com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
                ElseIf strRetornoGF = "alterado" Then
                    MsgBox("Informação sobre a finalização do estágio alterada com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
                Else
                    MsgBox("Erro na função 'GravarFinalizacao', é apresentado o seguinte valor como retorno: " & strRetornoGF & vbCrLf & "Contactar Suporte", vbCritical, My.Settings.NomeSistema_MsgBox)
                    Exit Sub
                End If

            End If

        ElseIf comandoGravar = "dispensa" Then

            ' The three motivo options are checked in this order, and the first checked one
            ' decides the stored text.
            If rb_funcionario.Checked = False And rb_servidor.Checked = False And rb_empresario.Checked = False Then
                MsgBox("Necessário informar ao menos um motivo para dispensa", vbCritical, My.Settings.NomeSistema_MsgBox)
                Exit Sub
            End If

            Dim motivo As String

            If rb_funcionario.Checked = True Then
                motivo = "empregado"
            ElseIf rb_servidor.Checked = True Then
                motivo = "servidor"
            ElseIf rb_empresario.Checked = True Then
                motivo = "empresario"
            End If

            Dim dtEntrega, dtAceite As DateTime

            dtEntrega = dt_entrega.Value

            If dt_aceite.Checked = False Then
                ' An unchecked acceptance picker is saved with the fixed value 1900-01-01 instead
                ' of the picker's date.
                dtAceite = "1900-01-01"
            Else
                dtAceite = dt_aceite.Value
            End If


            Dim strRetornoGD As String

            ' idDispensa is non-zero only when rb_outro_CheckedChanged found a dispensa row for
            ' this matrícula and semester.
            strRetornoGD = GravarDispensa(idDispensa, tb_Matricula.Text, motivo, dtEntrega, dtAceite, semestre)

            If strRetornoGD = "gravado" Then
                MsgBox("Dispensa cadastrada com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
            ElseIf strRetornoGD = "alterado" Then
                MsgBox("Dispensa alterada com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
            Else
                MsgBox("Erro na função 'GravarDispensa', é apresentado o seguinte valor como retorno: " & strRetornoGD & vbCrLf & "Contactar Suporte", vbCritical, My.Settings.NomeSistema_MsgBox)
                Exit Sub
            End If

        Else
            MsgBox("Erro no parâmetro 'comandoGravar'" & vbNewLine & "Contactar suporte!", vbCritical, My.Settings.NomeSistema_MsgBox)
        End If

        dgv_finalizacao.DataSource = Nothing
        tb_horasRealizadas.Clear()
        cb_termoRealizacao.Checked = False
        cb_RelSupervisor.Checked = False
        cb_RelAluno.Checked = False

    End Sub

    ''' <summary>
    ''' Sets EstagioObrigatorio to 1 for the TCE in idTCE, so a grid row must have been clicked
    ''' first. The connection is closed after the Try even when the update fails.
    ''' </summary>
    Public Sub atualizarTabelaTCE()

        Try
            abrir()
            Dim Sql As String = "UPDATE tces SET EstagioObrigatorio=1 where id = @id"
            Dim result As MySqlDataReader
            Dim cmd As New MySqlCommand(Sql, conexao)
            cmd.Parameters.AddWithValue("@id", idTCE)
            result = cmd.ExecuteReader
            Call result.Read
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()

    End Sub

    ''' <summary>
    ''' Runs on every keystroke and on leaving the box. A CInt failure, from non-digits or a value
    ''' beyond the Integer range, jumps to ErrTrap. For example, typing "5a" triggers it at the "a".
    ''' Clearing the box fires TextChanged again with empty text, which passes.
    ''' </summary>
    Private Sub tb_Periodo_Leave(sender As Object, e As EventArgs) Handles tb_Periodo.Leave, tb_Periodo.TextChanged
        On Error GoTo ErrTrap

        If tb_Periodo.Text <> "" Then
            Dim intTeste As Integer = CInt(tb_Periodo.Text)
        End If

        ' Exit Sub keeps a valid or empty value from falling into the error handler below.
        Exit Sub
ErrTrap:
        MsgBox("O valor informado não é um número válido." & vbNewLine & "Inserir apenas caracteres numéricos neste campo", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
        tb_Periodo.Clear()
        tb_Periodo.Focus()

    End Sub

    ''' <summary>
    ''' Same check as the period box. It guarantees that bt_Gravar_Click's CInt on the hours text
    ''' receives either empty text or a valid Integer.
    ''' </summary>
    Private Sub tb_horasRealizadas_Leave(sender As Object, e As EventArgs) Handles tb_horasRealizadas.Leave, tb_horasRealizadas.TextChanged
        On Error GoTo ErrTrap

        If tb_horasRealizadas.Text <> "" Then
            Dim intTeste As Integer = CInt(tb_horasRealizadas.Text)
        End If

        Exit Sub
ErrTrap:
        MsgBox("O valor informado não é um número válido." & vbNewLine & "Inserir apenas caracteres numéricos neste campo", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
        tb_horasRealizadas.Clear()
        tb_horasRealizadas.Focus()

    End Sub

End Class
