' Handles the student part of the form for a new internship agreement: choosing the internship
' type, identifying the student and checking whether the student may take another internship. On
' load the form hides its id labels and grid, lays out the checkboxes, fills the course and agent
' lists and then calls limpar. Picking a type enables the student and agent groups. Leaving the
' registration box fixes its prefix, loads that student's other agreements into the hidden grid
' and fills the student fields; for a known student it then sums the weekly hours of current
' agreements against the course limit. Form-level state links these steps: idCurso, set when a
' course is chosen, selects the hour limit, and dv, cm, novoUsuario and conexao are shared with
' the rest of the class.
Imports MySql.Data.MySqlClient

Partial Public Class F_TCEnovo
    Inherits System.Windows.Forms.Form

    Private Sub F_TCE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lb_idTCE.Visible = False
        lb_idSeguradora.Visible = False
        lb_idApolice.Visible = False
        lb_idCurso.Visible = False
        lb_totalRegistros.Visible = False

        'ids que serão implantados após migração para o banco de Software de Estágio
        cb_Aproveitamento.Visible = False
        cb_Relatorio.Visible = False
        ' The three visible checkboxes are moved onto one row so they fill the space left by the
        ' two hidden ones.
        cb_TCE.Location = New Point(7, 30)
        cb_PlanAtividades.Location = New Point(246, 30)
        cb_Aditivo.Location = New Point(463, 30)

        Me.Width = 1266
        Me.Height = 570
        DataGridView1.Visible = False
        If My.Settings.Perfil = "suporte" Then gb_TipoEstagio.Enabled = False

        ' MaxLength is only changed when the setting is not Nothing; otherwise the textbox keeps
        ' its designer limit.
        If My.Settings.MatriculaMaxCaract <> Nothing Then tb_Matricula.MaxLength = My.Settings.MatriculaMaxCaract

        Carregar_ComboBox()
        Carregar_cbAgentes()

        limpar(True)
    End Sub

    Sub Carregar_ComboBox()
        ' Any failing lookup is skipped, so that course is left out and the loop goes on with the
        ' next ID.
        On Error Resume Next

        cb_Curso.Items.Clear()

        ' Walks every ID from 1 up to the last one. A course is listed when its "ativo" value is
        ' not Nothing, or always when the table's last ID is 1. With last ID 3 and only IDs 1 and
        ' 3 active, two names are added.
        For i As Integer = 1 To ultimoRegistro("cursos", "ID")
            If Localizar_ID_na_tabela(i, "ativo", "cursos") <> Nothing Or ultimoRegistro("cursos", "ID") = 1 Then
                cb_Curso.Items.Add(Localizar_ID_na_tabela(i, "curso", "cursos"))
            End If
        Next
    End Sub

    Sub Carregar_cbAgentes()
        ' Only agents with atvo=1 are listed; each item shows AgenteInt and carries CNPJ_AgenteInt
        ' as its value.
        Try

            abrir()

            Dim Sql As String = "SELECT * FROM agentes WHERE atvo=1"
            Dim cmd As New MySqlCommand(Sql, conexao)
            Dim da As New MySqlDataAdapter(cmd)
            Dim dt As New DataTable

            da.Fill(dt)

            cb_AgenteInt.ValueMember = "CNPJ_AgenteInt"
            cb_AgenteInt.DisplayMember = "AgenteInt"
            cb_AgenteInt.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The connection is closed after the Try whether or not the query failed.
        conexao.Close()

        ' Binding a DataSource selects the first row, so the selection is cleared to leave no
        ' agent chosen.
        cb_AgenteInt.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Switching type raises CheckedChanged on both radio buttons, and only the one now checked
    ''' acts, so the period check runs once.
    ''' </summary>
    Private Sub Rb_Obrigatorio_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Obrigatorio.CheckedChanged
        If rb_Obrigatorio.Checked = True Then
            gb_Aluno.Enabled = True
            gb_Agente.Enabled = True
            verificarEstagioObrigatorio()
            tb_Matricula.Focus()
        End If
    End Sub

    Private Sub Rb_NaoObrigatorio_CheckedChanged(sender As Object, e As EventArgs) Handles rb_NaoObrigatorio.CheckedChanged
        If rb_NaoObrigatorio.Checked = True Then
            gb_Aluno.Enabled = True
            gb_Agente.Enabled = True
            verificarEstagioObrigatorio()
            tb_Matricula.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Checks the entered period against the course's minimum for the chosen type
    ''' ("perAutObrigatorio" or "perAutNaoObrigatorio"). If no type is chosen, or the course or
    ''' period is empty, neither branch runs and the result is False by default. Example: minimum 5
    ''' and period "3": the message shows, the period is cleared and False is returned.
    ''' </summary>
    Private Function verificarEstagioObrigatorio() As Boolean

        If rb_Obrigatorio.Checked = True And cb_Curso.Text <> "" And tb_Periodo.Text <> "" Then
            Dim colunaPeriodoMinimo As String = "perAutObrigatorio"
            Dim tipoDeEstagio As String = "obrigatório"

            Dim periodoMinimo As Integer

            periodoMinimo = Localizar_Generico_na_tabela(colunaPeriodoMinimo, "cursos", "curso", cb_Curso.Text, "")

            ' The text is converted to a number for the comparison; text that is not a number
            ' raises an error here.
            If tb_Periodo.Text < periodoMinimo Then
                MsgBox("Os alunos do curso de " & cb_Curso.Text & " somente são autorizados a realizar estágio " & tipoDeEstagio & " a partir do " & periodoMinimo & "º período.", vbCritical, My.Settings.NomeSistema_MsgBox)
                tb_Periodo.Clear()
                tb_Periodo.Focus()
                verificarEstagioObrigatorio = False
            Else
                verificarEstagioObrigatorio = True
            End If

        ElseIf rb_NaoObrigatorio.Checked = True And cb_Curso.Text <> "" And tb_Periodo.Text <> "" Then
            Dim colunaPeriodoMinimo As String = "perAutNaoObrigatorio"
            Dim tipoDeEstagio As String = "não obrigatório"

            Dim periodoMinimo As Integer

            periodoMinimo = Localizar_Generico_na_tabela(colunaPeriodoMinimo, "cursos", "curso", cb_Curso.Text, "")


            If tb_Periodo.Text < periodoMinimo Then
                MsgBox("Os alunos do curso de " & cb_Curso.Text & " somente são autorizados a realizar estágio " & tipoDeEstagio & " a partir do " & periodoMinimo & "º período.", vbCritical, My.Settings.NomeSistema_MsgBox)
                tb_Periodo.Clear()
                tb_Periodo.Focus()
                verificarEstagioObrigatorio = False
            Else
                verificarEstagioObrigatorio = True
            End If

        End If
    End Function

    Private Sub tb_Matricula_LostFocus(sender As Object, e As EventArgs) Handles tb_Matricula.LostFocus
        If tb_Matricula.Text = "" Then Exit Sub

        If My.Settings.MatriculaInico <> "" Then
            ' Compares the first Len(prefix) characters of the entered number with the configured
            ' prefix.
            If My.Settings.MatriculaInico <> Mid(tb_Matricula.Text, 1, (Len(My.Settings.MatriculaInico))) Then
                ' The suggestion replaces that many leading characters with the prefix. With
                ' prefix "20" and text "191234", Mid from position 3 gives "1234", so "201234" is
                ' offered.
                Dim auxmatricula As String = My.Settings.MatriculaInico & Mid(tb_Matricula.Text, (Len(My.Settings.MatriculaInico) + 1))
                Dim auxMensage As String = "O número de matrícula informado não corresponde com o padrão da Instituição (definido como: '" & My.Settings.MatriculaInico & "'), deseja reconfigurar a matrícula digitada?" & vbNewLine & vbNewLine & "    valor atual:         " & tb_Matricula.Text & vbNewLine & "    valor sugerido:   " & auxmatricula

                Dim Resposta = MsgBox(auxMensage, vbYesNo, My.Settings.NomeSistema_MsgBox)
                If Resposta = vbYes Then
                    tb_Matricula.Text = auxmatricula
                End If
            End If
        End If


        ' The number is escaped before being put into the SQL text of the agreements query.
        CarregaDataGrid("SELECT * FROM tces WHERE RA = '" & MySqlHelper.EscapeString(tb_Matricula.Text) & "'")

        ' If any lookup throws, the fields filled so far stay as they are and the button for
        ' previous agreements is disabled.
        Try
            tb_Nome.Text = Localizar_Generico_na_tabela("Aluno", "alunos", "RA", tb_Matricula.Text, "")
            cb_Curso.Text = Localizar_ID_na_tabela(Localizar_Generico_na_tabela("idCurso", "alunos", "RA", tb_Matricula.Text, ""), "curso", "cursos")
            tb_Email.Text = Localizar_Generico_na_tabela("email", "alunos", "RA", tb_Matricula.Text, "")
            tb_Fone1.Text = Localizar_Generico_na_tabela("fone1", "alunos", "RA", tb_Matricula.Text, "")
            tb_Fone2.Text = Localizar_Generico_na_tabela("fone2", "alunos", "RA", tb_Matricula.Text, "")
            bt_Anteriores.Enabled = True

        Catch ex As Exception
            bt_Anteriores.Enabled = False
        End Try

        ' A non-empty name means the student is already on record, and only then are current
        ' agreements checked for hours.
        If tb_Nome.Text <> "" Then
            novoUsuario = "temCadastro"
            verificarTotalHorasDeEstagio()
        Else
            novoUsuario = "novo"
        End If
    End Sub

    Sub CarregaDataGrid(ByVal scriptSQL As String)

        ' While an existing agreement is being edited, its id is left out so it is not counted
        ' among the student's other agreements.
        If lb_idTCE.Text <> 0 Then
            scriptSQL = scriptSQL & "and id <> " & lb_idTCE.Text 'os id's na grade não podem ser incluídos na consulta
        End If

        Dim dt As New DataTable
        Using com As New MySqlDataAdapter(scriptSQL, conexao)
            Try
                ' A failed query is ignored and the grid is bound to the empty table, so the count
                ' shows zero.
                com.Fill(dt)
            Catch ex As Exception
            End Try

            ' dv and cm are kept at form level so other code can filter and move through the same
            ' view.
            dv = dt.DefaultView
            DataGridView1.DataSource = dv
            cm = DataGridView1.BindingContext(dv)
            lb_totalRegistros.Text = "Total de Registros : " & DataGridView1.Rows.Count
        End Using
    End Sub

    ''' <summary>
    ''' Sums the weekly hours of the grid's agreements whose end date is today or later and compares
    ''' the sum with the course limit for the chosen type. Returns True or False only when a message
    ''' was shown and answered Yes or No. Example: current agreements of 20 and 10 h/week against a
    ''' limit of 30 give 30 &gt;= 30, so the student counts as already at the limit.
    ''' </summary>
    Function verificarTotalHorasDeEstagio() As Boolean
        ' A failing lookup or date conversion skips that step, so a bad row adds no hours.
        On Error Resume Next

        Dim strMensagem As String
        Dim msg As String
        Dim totalHorasEstagioAnterior As Integer = 0

        strMensagem = "Aluno(a) estagiando em:"
        msg = ""
        For i As Integer = 1 To DataGridView1.Rows.Count
            Dim id As Integer = DataGridView1.Rows(i - 1).Cells(0).Value.ToString
            ' Re-reads the agreement's RA so that only this student's rows are counted.
            If Localizar_ID_na_tabela(id, "RA", "tces") = tb_Matricula.Text Then
                Dim dataFimEstagio As Date = Localizar_ID_na_tabela(id, "DtTermino", "tces")

                ' DateDiff(end, Now) <= 0 holds when the end date is not yet past, so expired
                ' agreements are ignored.
                If DateDiff(DateInterval.Day, dataFimEstagio, Now) <= 0 Then

                    Dim jornadaEstagioAnterior As Integer = Localizar_ID_na_tabela(id, "JornSemanal", "tces")
                    msg = msg & "   - " & jornadaEstagioAnterior & " h/sem em: " & Localizar_Generico_na_tabela("RazaoSocia", "empresas", "CNPJ_CPF", Localizar_ID_na_tabela(id, "CNPJconcedente", "tces"), "") & " (fim do contrato em : " & dataFimEstagio & ")" & vbNewLine
                    totalHorasEstagioAnterior = totalHorasEstagioAnterior + jornadaEstagioAnterior
                End If
            End If
        Next


        Dim totalHorasCurso As Integer
        ' When idCurso is 0 or no type is chosen, the limit stays 0, and any current agreement
        ' then reaches the limit.
        If idCurso > 0 And (rb_Obrigatorio.Checked = True Or rb_NaoObrigatorio.Checked = True) Then
            If rb_Obrigatorio.Checked = True Then
                totalHorasCurso = Localizar_ID_na_tabela(idCurso, "jorObrig", "cursos")
            ElseIf rb_NaoObrigatorio.Checked = True Then
                totalHorasCurso = Localizar_ID_na_tabela(idCurso, "jorNaoObrig", "cursos")
            End If

            ' A course with no stored limit for the type falls back to 30 h/week.
            If totalHorasCurso = Nothing Then totalHorasCurso = 30
        End If

        If msg <> "" Then
            msg = msg & "   - TOTAL DE " & totalHorasEstagioAnterior & " h/sem"

            Dim resposta As DialogResult

            Dim estaEstagiando As Boolean
            If totalHorasEstagioAnterior >= totalHorasCurso Then
                estaEstagiando = True
            Else
                estaEstagiando = False
            End If

            If estaEstagiando = True Then
                ' At the limit, only admin or user profiles whose two-internship setting is on may
                ' continue; with it off they get a blocking OK message. Other profiles see no
                ' message, and the result stays False.
                If (My.Settings.Perfil = "admin" And My.Settings.Admin_DoisEstágios = True) Or (My.Settings.Perfil = "user" And My.Settings.User_DoisEstagios = True) Then
                    resposta = System.Windows.Forms.MessageBox.Show(strMensagem & vbNewLine & msg & vbNewLine & vbNewLine & "DESEJA CONTINUAR?", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                ElseIf (My.Settings.Perfil = "admin" And My.Settings.Admin_DoisEstágios = False) Or (My.Settings.Perfil = "user" And My.Settings.User_DoisEstagios = False) Then
                    resposta = System.Windows.Forms.MessageBox.Show(strMensagem & vbNewLine & msg & vbNewLine & vbNewLine & "O ALUNO JÁ EXCEDEU O LIMITE DE HORAS.", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                resposta = System.Windows.Forms.MessageBox.Show(strMensagem & vbNewLine & msg & vbNewLine & vbNewLine & "DESEJA CONTINUAR?", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            End If

            ' The agent group is enabled again whenever a message was built, whatever the answer.
            gb_Agente.Enabled = True
            ' The OK button of the limit message is neither No nor Yes, so the result stays False.
            If resposta = DialogResult.No Then
                verificarTotalHorasDeEstagio = False
            ElseIf resposta = DialogResult.Yes Then
                verificarTotalHorasDeEstagio = True
            End If
        End If
    End Function


    Private Sub Cb_Curso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_Curso.SelectedIndexChanged
        ' The period check runs with the new course name before idCurso is updated for it.
        verificarEstagioObrigatorio()
        ' idCurso is then set from the course name; verificarTotalHorasDeEstagio uses it to read
        ' the hour limit.
        idCurso = Localizar_Generico_na_tabela("ID", "cursos", "curso", cb_Curso.Text, "")
        lb_idCurso.Text = "ID Curso: " & idCurso
    End Sub

    Private Sub tb_Periodo_LostFocus(sender As Object, e As EventArgs) Handles tb_Periodo.LostFocus
        On Error GoTo TratarErro

        If tb_Periodo.Text <> "" Then
            ' Converting to Integer makes text that is not a number jump to TratarErro before the
            ' period check runs.
            Dim auxPeriodo As Integer = tb_Periodo.Text
            verificarEstagioObrigatorio()

        End If
        Exit Sub

TratarErro:
        ' Non-numeric text is reported, cleared and given focus again so the user must retype it.
        MsgBox("O valor informado não é um número válido", vbCritical, My.Settings.NomeSistema_MsgBox)
        tb_Periodo.Clear()
        tb_Periodo.Focus()
    End Sub


End Class
