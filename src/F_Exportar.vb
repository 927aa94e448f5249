' Lets the user pick one of three record sets (attendances, cooperation agreements or TCEs),
' narrow it with radio buttons, a course and an agent checkbox, and copy the result into Excel.
' Choosing a main radio button resets the form through Limpar and then relabels and repositions
' the two shared groups gb_01 and gb_02, so the same controls stand for different filters in each
' record set. On export, the click handler builds a MySQL SELECT by appending AND clauses to a
' fixed base query. CarregaDataGrid loads the result into the hidden grid, and the grid is copied
' cell by cell into a new workbook of the form's single Excel instance. The form is reset
' afterwards, and closing it quits Excel only if that instance was never made visible.
Imports Microsoft.Office.Interop ' referentes aos metodos de exportação para Excel
Imports MySql.Data.MySqlClient

Public Class F_Exportar

    ''' <summary>
    ''' One Excel instance is created with the form and reused by every export (a failed export
    ''' replaces it); each export adds its own workbook to it.
    ''' </summary>
    Dim ExcelApp As New Excel.Application

    Private Sub F_Exportar_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Fixed window size for the filter layout; the grid below it is never shown.
        Me.Height = 365
        Me.Width = 981

        ' The grid only holds the query result between CarregaDataGrid and the copy to Excel; the
        ' user never sees it.
        DataGridView1.Visible = False

        ' Passing False leaves the main radio buttons alone; none is checked at load anyway, so
        ' both groups and the course controls start hidden.
        Limpar(False)
        Carregar_ComboBox()
    End Sub

    ''' <summary>
    ''' Called with True, it unchecks the main radio buttons first. Their CheckedChanged handlers
    ''' also run on uncheck and make gb_01 and gb_02 visible again, so the hiding below must come
    ''' after these lines to take effect.
    ''' </summary>
    Sub Limpar(ByVal limparTabela As Boolean)

        If limparTabela = True Then
            rb_Atendimento.Checked = False
            rb_Acordos.Checked = False
            rb_TCE.Checked = False
        End If

        gb_01.Visible = False
        gb_02.Visible = False
        gb_02.Enabled = True
        lb_Curso.Visible = False
        cb_Curso.Visible = False
        cb_agentes.Visible = False

        rb_01_gb01.Checked = False
        rb_02_gb01.Checked = False
        rb_03_gb01.Checked = False
        rb_04_gb01.Checked = False
        rb_05_gb01.Checked = False
        rb_01_gb02.Checked = False
        rb_02_gb02.Checked = False
        rb_03_gb02.Checked = False

        ' Restores the three-row layout, because rb_Atendimento_CheckedChanged moves these buttons
        ' into a five-row column.
        rb_01_gb01.Location = New Point(8, 38)
        rb_02_gb01.Location = New Point(8, 82)
        rb_03_gb01.Location = New Point(8, 126)

        rb_04_gb01.Visible = False
        rb_05_gb01.Visible = False
        rb_04_gb01.Location = New Point(164, 68)
        rb_05_gb01.Location = New Point(164, 107)

        ' Clearing the selection leaves cb_Curso.Text empty, so the next export adds no course
        ' filter.
        cb_Curso.SelectedIndex = -1

        ' Checked is the default for agreements; rb_TCE_CheckedChanged overrides it to unchecked
        ' and replaces the caption.
        cb_agentes.Checked = True
        cb_agentes.Text = "Retirar Acordos de" & vbNewLine & "Cooperação assinados via" & vbNewLine & "Agente de Integração"

        DataGridView1.DataSource = Nothing

    End Sub

    Sub Carregar_ComboBox()
        ' A failing lookup does not stop the loop; execution resumes at the next statement.
        On Error Resume Next
        cb_Curso.Items.Clear()

        Dim primeiroID As Integer = 1

        ' Walks every ID from 1 up to the value ultimoRegistro returns, so gaps in the IDs are
        ' simply looked up like any other ID.
        For x As Integer = primeiroID To ultimoRegistro("cursos", "ID")

            Dim atv = Localizar_ID_na_tabela(x, "ativo", "cursos")

            ' Only courses whose "ativo" value is nonzero are offered. With IDs 1 to 3 and ativo
            ' values 1, 0 and 1, the list gets the names of courses 1 and 3.
            If atv <> 0 Then

                cb_Curso.Items.Add(Localizar_ID_na_tabela(x, "curso", "cursos"))

            End If
        Next

    End Sub

    Private Sub rb_Atendimento_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Atendimento.CheckedChanged

        ' This handler also runs when rb_Atendimento is being unchecked, so it always rebuilds the
        ' layout from a cleared state.
        Limpar(False)

        gb_01.Visible = True
        gb_01.Text = "Meios de Atendimento"
        rb_01_gb01.Text = "Apenas Presencial"
        rb_02_gb01.Text = "Apenas Telefônico"
        rb_03_gb01.Text = "Apenas e-mail"
        rb_04_gb01.Text = "Apenas 'outros'"
        rb_05_gb01.Text = "Todos"


        rb_05_gb01.Checked = True
        rb_04_gb01.Visible = True
        rb_05_gb01.Visible = True

        ' Puts five options in one column at the left, which Limpar later moves back to the
        ' three-row layout.
        rb_01_gb01.Location = New Point(8, 26)
        rb_02_gb01.Location = New Point(8, 55)
        rb_03_gb01.Location = New Point(8, 84)
        rb_04_gb01.Location = New Point(8, 113)
        rb_05_gb01.Location = New Point(8, 142)

        gb_02.Visible = True
        gb_02.Text = "Conclusão dos Atendimentos"
        rb_01_gb02.Text = "Apenas Conclusos"
        rb_02_gb02.Text = "Apenas em Andamento"
        rb_03_gb02.Text = "Todos"
        rb_03_gb02.Visible = True
        rb_03_gb02.Checked = True

    End Sub

    Private Sub rb_Acordos_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Acordos.CheckedChanged
        Limpar(False)

        gb_01.Visible = True
        gb_01.Text = "Situação do Acordo"
        rb_01_gb01.Text = "Apenas Ativos"
        rb_02_gb01.Text = "Apenas Inativos"
        rb_03_gb01.Text = "Todos"
        rb_03_gb01.Checked = True

        gb_02.Visible = True
        ' The six-month expiry option only makes sense for active agreements;
        ' rb_01_gb01_CheckedChanged enables the group when "Apenas Ativos" is checked.
        gb_02.Enabled = False
        gb_02.Text = "Situação dos ativos"
        rb_01_gb02.Text = "Vcto próximo (6 meses)"
        rb_02_gb02.Text = "Todos"
        rb_02_gb02.Checked = True
        rb_03_gb02.Visible = False

        lb_Curso.Visible = True
        cb_Curso.Visible = True
        cb_agentes.Visible = True

    End Sub

    Private Sub rb_01_gb01_CheckedChanged(sender As Object, e As EventArgs) Handles rb_01_gb01.CheckedChanged
        If rb_Atendimento.Checked = True Or rb_TCE.Checked = True Then

            gb_02.Enabled = True

        ElseIf rb_Acordos.Checked = True And rb_01_gb01.Checked = True Then
            gb_02.Enabled = True

        Else
            gb_02.Enabled = False
            rb_02_gb02.Checked = True
        End If
    End Sub

    Private Sub rb_TCE_CheckedChanged(sender As Object, e As EventArgs) Handles rb_TCE.CheckedChanged
        Limpar(False)

        gb_01.Visible = True
        gb_01.Text = "Situação do TCE"
        rb_01_gb01.Text = "Apenas Vigentes"
        rb_02_gb01.Text = "Apenas Encerrados"
        rb_03_gb01.Text = "Todos"
        rb_03_gb01.Checked = True

        ' For TCEs the agent filter is off by default, unlike agreements, where Limpar turns it
        ' on.
        cb_agentes.Checked = False
        cb_agentes.Text = "Retirar TCEs assinados" & vbNewLine & "via Agente de Integração"

        lb_Curso.Visible = True
        cb_Curso.Visible = True
        cb_agentes.Visible = True
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

    ' An instance never shown is quit when the form closes; a shown one stays with the user's
    ' workbooks. The form opened again creates its own.
    Private Sub F_Exportar_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Visible becomes True only after a successful export.
        If ExcelApp.Visible = False Then ExcelApp.Quit()
    End Sub


    Private Sub Bt_Exportar_Click(sender As Object, e As EventArgs) Handles bt_Exportar.Click

        ' Without a main choice scriptSQL would stay empty, so the export is refused before any
        ' query runs.
        If rb_Atendimento.Checked = False And rb_Acordos.Checked = False And rb_TCE.Checked = False Then
            MsgBox("Necessário informar a tabela a ser exportada!", vbExclamation, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        Dim scriptSQL As String = ""

        If rb_Atendimento.Checked = True Then
            ' The comma joins act as inner joins: an attendance without a matching student,
            ' course, reason or user row is left out of the export. Each filter below is appended
            ' as another "AND ..." clause, so each piece ends with a space.
            scriptSQL = "SELECT atendimento.ID AS 'ORD', atendimento.RA AS 'RA', alunos.aluno AS 'ALUNO', cursos.curso AS 'CURSO', " _
                & "atendimento.dtatendimento AS 'DT ATEND', atendimento.horaatendimento AS 'HR ATEND', " _
                & "atendimentomotivo.motivo AS 'MOTIVO DO ATENDIMENTO', atendimento.respimediata AS 'RESPOSTA NO DIA', " _
                & "atendimento.respposterior AS 'RESPOSTA NO PRIM. RETORNO', atendimento.respdemais AS 'RESPOSTA NOS DEMAIS RETORNOS', " _
                & "atendimento.meioAtd AS 'MEIO DE ATENDIMENTO', Case WHEN atendimento.conclusaoAtend = 1 THEN 'SIM' WHEN atendimento.conclusaoAtend = 0 THEN 'NÃO' END AS 'ATEND CONCLUSO', " _
                & "usuarios.usuario AS 'USUARIO RESP' " _
                & "FROM atendimento, alunos, cursos, atendimentomotivo, usuarios " _
                & "WHERE atendimento.RA = alunos.RA AND alunos.idCurso = cursos.id AND atendimento.IDmotivo = atendimentomotivo.ID " _
                & "AND atendimento.logUsuario = usuarios.ID "

            If rb_01_gb01.Checked = True Then
                scriptSQL &= "AND meioAtd = 'presencial' "
            ElseIf rb_02_gb01.Checked = True Then
                scriptSQL &= "AND meioAtd = 'fone' "
            ElseIf rb_03_gb01.Checked = True Then
                scriptSQL &= "AND meioAtd = 'email' "
            ElseIf rb_04_gb01.Checked = True Then
                scriptSQL &= "AND meioAtd <> 'presencial' AND meioAtd <> 'fone' AND meioAtd <> 'email'"
            End If

            If rb_01_gb02.Checked = True Then
                ' MySQL reads TRUE and FALSE as 1 and 0, the same values the CASE in the select
                ' list turns into SIM and NÃO.
                scriptSQL &= "AND conclusaoAtend = True "
            ElseIf rb_02_gb02.Checked = True Then
                scriptSQL &= "AND conclusaoAtend = False "
            End If

        ElseIf rb_Acordos.Checked = True Then

            ' Only agreements with a matching company, user and course row appear, because of the
            ' comma joins.
            scriptSQL = "SELECT acordos.ID AS 'ORD', acordos.CNPJ_CPF AS 'CNPJ', CASE WHEN empresas.PessoaTipo = 'juridica' THEN 'PJ' WHEN empresas.PessoaTipo = 'fisica' THEN 'PF' END AS 'Tipo', " _
                & "empresas.RazaoSocia AS 'RAZÃO SOCIAL', cursos.curso AS 'CURSO', acordos.dtAssinatura AS 'VIGÊNCAI (INÍCIO)', acordos.dtEncerramento AS 'VIGÊNCAI (TÉRMINO)', " _
                & "CASE WHEN acordos.formaAssinatura = 'proprio' THEN 'Assinado via IES' WHEN acordos.formaAssinatura = 'indicacao' THEN 'Indicação de aluno' WHEN acordos.formaAssinatura = 'agenteInt' THEN 'Agente de Integração' WHEN acordos.formaAssinatura = 'outro' THEN 'Outro' END AS 'FORMA DE ASSINATURA', " _
                & "CASE WHEN acordos.tipoAssinatura = 'antigo' THEN 'Modelo Antigo' WHEN acordos.tipoAssinatura = 'obrigt' THEN 'Estágio obrigatório' WHEN acordos.tipoAssinatura = 'nobrig' THEN 'Estágio não obrigatório' END AS 'TIPO DE CONTRATO', " _
                & "usuarios.usuario AS 'USUARIO RESP' " _
                & "FROM acordos, empresas, cursos, usuarios " _
                & "WHERE acordos.CNPJ_CPF = empresas.CNPJ_CPF AND acordos.logUsuario = usuarios.ID  AND acordos.idCurso = cursos.ID "

            ' Converting the formatted parts to Integer drops leading zeros: a month of "03" is
            ' written as 3, so the literal looks like year-3-day.
            Dim dia As Integer = Format(Now, "dd")
            Dim mes As Integer = Format(Now, "MM")
            Dim ano As Integer = Format(Now, "yyyy")


            If rb_01_gb01.Checked = True Then
                scriptSQL &= "AND acordos.dtEncerramento >= " & "'" & ano & "-" & mes & "-" & dia & "' "
            ElseIf rb_02_gb01.Checked = True Then
                scriptSQL &= "AND acordos.dtEncerramento < " & "'" & ano & "-" & mes & "-" & dia & "' "
            End If

            If rb_01_gb02.Checked = True Then
                ' Adds a window from today up to, but not including, the same day six months
                ' ahead. AddMonths clamps to the last valid day, so a 31st maps to the 30th or
                ' earlier in a shorter month.
                Dim vcto As Date = Now.AddMonths(6)
                scriptSQL &= "AND acordos.dtEncerramento >= " & "'" & ano & "-" & mes & "-" & dia & "' " _
                    & "AND acordos.dtEncerramento < " & "'" & vcto.Year & "-" & vcto.Month & "-" & vcto.Day & "' "
            End If

            ' With the default checked state, agreements whose formaAssinatura is 'agenteInt' are
            ' excluded.
            If cb_agentes.Checked = True Then
                scriptSQL &= "AND acordos.formaAssinatura <> 'agenteInt' "
            End If

            If cb_Curso.Text <> "" Then
                ' The chosen course name is turned into an ID, and agreements are filtered on
                ' idCurso; the TCE branch below compares the name itself instead.
                Dim ID As Integer = Localizar_Generico_na_tabela("ID", "cursos", "curso", cb_Curso.Text, "")
                scriptSQL &= "AND acordos.idCurso = " & ID & " "
            End If

        ElseIf rb_TCE.Checked = True Then
            ' A TCE appears only if its agent CNPJ matches a row in agentes and its concedent CNPJ
            ' matches a company, because of the comma joins. An agent row with an empty name is
            ' shown under a fixed name. The insurer and policy columns use subqueries and stay
            ' empty when IDapolice is 0. Dates are sent to the grid as month/day/year text.
            scriptSQL = "SELECT tces.id AS 'ORD', " _
                & " tces.ra AS 'RA', " _
                & " alunos.Aluno AS 'ALUNO', " _
                & " cursos.curso AS 'CURSO', " _
                & " alunos.email AS 'E-MAIL', " _
                & " alunos.fone1 AS 'TELEFONE', " _
                & " tces.semestre AS 'SEMESTRE', " _
                & " CASE WHEN agentes.AgenteInt = '' THEN 'FACULDADE MODELO' WHEN agentes.AgenteInt <> '' THEN  agentes.AgenteInt END  AS 'AGENTE DE INTEGRAÇÃO', " _
                & "empresas.RazaoSocia AS 'EMP. CONCEDENTE', " _
                & "tces.supervisor AS 'SUPERVISOR DE ESTÁGIO', " _
                & "tces.conselhoClasse AS 'CONSELHO DE CLASSE', " _
                & "tces.foneSuper1 AS 'TELEFONE', " _
                & "CASE WHEN tces.EstagioObrigatorio = 1 THEN 'obrigatório' WHEN tces.EstagioObrigatorio = 0 THEN  'não obrigatório' END AS 'TIPO DE ESTÁGIO', " _
                & "DATE_FORMAT(tces.DtInicio, '%m/%d/%Y') AS 'Dt INÍCIO', " _
                & "DATE_FORMAT(tces.DtTermino, '%m/%d/%Y') AS 'Dt FIM', " _
                & "tces.HrInicio AS 'Hr INÍCIO', " _
                & "tces.HrIntervalInicio AS 'Hr INVERVALO INÍCIO', " _
                & "tces.HrIntervalFim AS 'Hr INVERVALO FIM', " _
                & "tces.HrFim AS 'Hr FIM', " _
                & "tces.JornSemanal AS 'JORNADA SEM', " _
                & "tces.ValorBolsa AS 'Vl BOLSA', " _
                & "CASE WHEN tces.IDapolice = 0 THEN '' ELSE (SELECT seguradoras.seguradora FROM seguradoras, apolices WHERE tces.IDapolice = apolices.id and apolices.idSeguradora = seguradoras.id) END AS 'COMPANHIA DE SEGURO', " _
                & "CASE WHEN tces.IDapolice = 0 THEN '' ELSE (SELECT apolices.numApolice FROM apolices WHERE tces.IDapolice = apolices.id) END AS 'Nº APÓLICE', " _
                & "CASE WHEN tces.EntregaTCE = 1 THEN 'SIM' WHEN tces.EntregaTCE = 0 THEN  'NÃO' END AS 'ENTREGA TCE', " _
                & "CASE WHEN tces.EntregaPA = 1 THEN 'SIM' WHEN tces.EntregaPA = 0 THEN  'NÃO' END AS 'ENTREGA Plan Atvd', " _
                & "CASE WHEN tces.EntregaTermAdtvo = 1 THEN 'SIM' WHEN tces.EntregaTermAdtvo = 0 THEN  'NÃO' END AS 'ENTREGA Term. Aditivo', " _
                & "CASE WHEN tces.EntregaRelatorio = 1 THEN 'SIM' WHEN tces.EntregaRelatorio = 0 THEN  'NÃO' END AS 'ENTREGA Relatório', " _
                & "CASE WHEN tces.EntregaAproveitamento = 1 THEN 'SIM' WHEN tces.EntregaAproveitamento = 0 THEN  'NÃO' END AS 'ENTREGA Aproveitamento', " _
                & "CASE WHEN tces.StatusLocalizacao = 'IES' THEN 'Arquivado na IES' " _
                & "WHEN tces.StatusLocalizacao = 'coordenacao' THEN 'Na Coordenação para coleta de Assinatura' " _
                & "WHEN tces.StatusLocalizacao = 'aluno' THEN 'com aluno para coleta de assinaturas' " _
                & "WHEN tces.StatusLocalizacao = 'devolvido' THEN 'Estágio não aceito / Devolvido' " _
                & "END AS 'LOCALIZAÇÃO DO DOCUMENTO', " _
                & "CASE WHEN tces.StatusArquivo = 'sala estagio' THEN 'Arquivado no Setor de Estágios' " _
                & "WHEN tces.StatusArquivo = 'secretaria' THEN 'Arquivado na Secretaria' " _
                & "END AS 'LOCAL DE ARQUIVAMENTO', " _
                & "usuarios.usuario AS 'USUÁRIO RESP' " _
                & "FROM  tces, alunos, cursos, agentes, empresas, usuarios " _
                & "WHERE  tces.ra = alunos.RA " _
                & " AND alunos.idCurso = cursos.id " _
                & " AND tces.CNPJagenteIntegracao = agentes.CNPJ_AgenteInt " _
                & " AND tces.CNPJconcedente = empresas.CNPJ_CPF" _
                & " AND tces.logUsuario = usuarios.id "

            Dim dia As Integer = Format(Now, "dd")
            Dim mes As Integer = Format(Now, "MM")
            Dim ano As Integer = Format(Now, "yyyy")

            ' Vigente means DtTermino is today or later; encerrado means it is before today, built
            ' the same way as the agreement dates above.
            If rb_01_gb01.Checked = True Then
                scriptSQL &= "AND tces.DtTermino >= " & "'" & ano & "-" & mes & "-" & dia & "' "
            ElseIf rb_02_gb01.Checked = True Then
                scriptSQL &= "AND tces.DtTermino < " & "'" & ano & "-" & mes & "-" & dia & "' "
            End If

            ' This clause is added only when the user checks the box, because
            ' rb_TCE_CheckedChanged starts it unchecked.
            If cb_agentes.Checked = True Then
                scriptSQL &= "AND tces.CNPJagenteIntegracao = '00000000000000' "
            End If

            If cb_Curso.Text <> "" Then
                ' The course name is passed through MySqlHelper.EscapeString before being placed
                ' between quotes in the SQL text.
                scriptSQL &= "AND cursos.curso = '" & MySqlHelper.EscapeString(cb_Curso.Text) & "' "
            End If

        End If

        ' On a query error, CarregaDataGrid shows the message and still binds an empty or partial
        ' table, so the row check below decides whether Excel is touched.
        CarregaDataGrid(scriptSQL)

        If DataGridView1.Rows.Count > 0 Then

            Try
                ' Each export adds a new workbook, and the Cells calls below write to its active
                ' sheet.
                ExcelApp.Application.Workbooks.Add(Type.Missing)

                ' adicionando cabeçario

                For _colCount = 1 To DataGridView1.Columns.Count
                    ' Excel is 1-based and the grid 0-based, so grid column 0 becomes Excel column
                    ' 1, and the headers fill row 1.
                    ExcelApp.Cells(1, _colCount) = DataGridView1.Columns(_colCount - 1).HeaderText
                Next

                ' exportando dados para Excel

                For _rowsCount = 0 To DataGridView1.Rows.Count - 2 ' IGNORA A LINHA VICIADA DECORRENTE DA TABELA  COMPLEXA
                    For _colCount = 0 To DataGridView1.Columns.Count - 1
                        ' Grid row r goes to Excel row r + 2, below the header; for example, grid
                        ' cell (0, 0) lands in cell (2, 1). Every value is written as text, and a
                        ' DBNull becomes an empty string.
                        ExcelApp.Cells(_rowsCount + 2, _colCount + 1) = DataGridView1.Rows(_rowsCount).Cells(_colCount).Value.ToString()
                    Next
                Next

                ExcelApp.Columns.AutoFit()
                ' Making the instance visible hands the workbook to the user; from then on,
                ' F_Exportar_FormClosed no longer quits it.
                ExcelApp.Visible = True

            Catch ex As Exception
                MessageBox.Show("Erro : " & ex.Message)
                ' Quit closes the shared instance, so later exports use a new one.
                ExcelApp.Quit()
                ExcelApp = New Excel.Application

            End Try

        End If

        ' Runs after every export attempt, even one that found no rows, so each export starts from
        ' a fresh choice of table.
        Limpar(True)

    End Sub


    ''' <summary>
    ''' Runs ScriptSQL on the shared connection conexao and binds the resulting DataTable to the
    ''' hidden grid.
    ''' </summary>
    Sub CarregaDataGrid(ScriptSQL As String)

        Dim dt As New DataTable

        Using adapterMysql As New MySqlDataAdapter(ScriptSQL, conexao)
            Try
                ' Errors are only reported, not rethrown, so the caller continues with whatever
                ' rows were filled.
                adapterMysql.Fill(dt)
            Catch ex As Exception
                MessageBox.Show(ex.ToString(), "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The grid is bound to the table's DefaultView, and the DataTable stays with the grid
            ' after the Using block disposes the adapter.
            DataGridView1.DataSource = dt.DefaultView
        End Using

    End Sub

End Class
