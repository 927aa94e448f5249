' Runs the student part of the internship agreement (TCE) form: on load it fills the course and
' agent lists from the database and resets every field. Picking the internship type unlocks the
' student and agent groups. Leaving the enrollment field checks its prefix and loads any stored
' student data. Course and period changes run a check of the minimum period the course allows.
' limpar sets the shared fields novoUsuario, agenteInt, idApolice and idSeguradora, and locks the
' later groups so that data is entered in order.
Imports MySql.Data.MySqlClient
Partial Public Class F_TCE
    Inherits System.Windows.Forms.Form

    Private Sub F_TCE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These labels hold record ids for the form's own use, so they are hidden from the user.
        lb_idTCE.Visible = False
        lb_idSeguradora.Visible = False
        lb_idApolice.Visible = False
        lb_idCurso.Visible = False
        ' The "suporte" profile cannot change the internship type, which also leaves the student
        ' and agent groups disabled after limpar.
        If My.Settings.Perfil = "suporte" Then gb_TipoEstagio.Enabled = False
        ' A nonzero numeric setting counts as True here, so zero keeps the textbox's default
        ' length; for example a setting of 8 limits the enrollment to 8 characters.
        If My.Settings.MatriculaMaxCaract Then tb_Matricula.MaxLength = My.Settings.MatriculaMaxCaract

        ' The lists are filled before limpar(True), which then clears the selection made by data
        ' binding and locks the groups until a type is chosen.
        Carregar_ComboBox()
        Carregar_cbAgentes()
        limpar(True)
    End Sub


    Public Sub Carregar_ComboBox()
        On Error Resume Next
        cb_Curso.Items.Clear()
        ' Walks every ID from 1 up to the table's last ID and adds only courses whose ativo column
        ' is not zero, so gaps and inactive courses are left out.
        For id As Integer = 1 To M_Funcoes.ultimoRegistro("cursos", "ID")
            If Not Localizar_ID_na_tabela(id, "ativo", "cursos") = 0 Then
                cb_Curso.Items.Add(Localizar_ID_na_tabela(id, "curso", "cursos"))
            End If
        Next
    End Sub
    Sub Carregar_cbAgentes()
        Try
            abrir()
            Dim query = "SELECT * FROM agentes WHERE atvo=1"
            Dim mcmd As MySqlCommand = New MySqlCommand(query, conexao)
            Dim dtadapter As MySqlDataAdapter = New MySqlDataAdapter(mcmd)
            Dim Todosagentes As DataTable = New DataTable

            dtadapter.Fill(Todosagentes)
            ' ValueMember and DisplayMember are set before DataSource so the bound list uses the
            ' right columns from its first display.
            cb_AgenteInt.ValueMember = "CNPJ_AgenteInt"
            cb_AgenteInt.DisplayMember = "AgenteInt"
            cb_AgenteInt.DataSource = Todosagentes

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The connection is closed after the Try whether or not the query failed, and the index is
        ' set to -1 because binding a DataSource selects the first agent on its own.
        conexao.Close()
        cb_AgenteInt.SelectedIndex = -1
    End Sub

    Private Sub Rb_Obrigatorio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_Obrigatorio.CheckedChanged
        ' CheckedChanged also fires when the button is unchecked, so the work runs only for the
        ' button that became checked.
        If rb_Obrigatorio.Checked = True Then
            gb_Aluno.Enabled = True
            gb_Agente.Enabled = True
            verificarEstagioObrigatorio()
            tb_Matricula.Focus()
        End If
    End Sub

    Private Sub Rb_NaoObrigatorio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_NaoObrigatorio.CheckedChanged
        If rb_NaoObrigatorio.Checked = True Then
            gb_Aluno.Enabled = True
            gb_Agente.Enabled = True
            verificarEstagioObrigatorio()
            tb_Matricula.Focus()
        End If
    End Sub

    Private Sub tb_Matricula_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_Matricula.LostFocus
        ' An empty field is skipped so that tabbing through the form does not run the database
        ' lookups.
        If tb_Matricula.Text = "" Then Exit Sub

        If My.Settings.MatriculaInico <> "" Then
            ' Compares only the first Len(prefix) characters; with prefix "20" and typed "191234",
            ' "19" differs and the suggestion is "20" followed by Mid from position 3, giving
            ' "201234", so the prefix replaces the leading characters rather than being added to
            ' them.
            If My.Settings.MatriculaInico <> Mid(tb_Matricula.Text, 1, Len(My.Settings.MatriculaInico)) Then
                Dim resposta = MsgBox("O número de matrícula informado não corresponde com o padrão da Instituição (definido como: '" & My.Settings.MatriculaInico & "'), deseja reconfigurar a matrícula digitada?" & vbCrLf & vbCrLf &
                                          "    valor atual:" & tb_Matricula.Text & vbCrLf &
                                          "    valor sugerido:" & My.Settings.MatriculaInico & Mid(tb_Matricula.Text, Len(My.Settings.MatriculaInico) + 1), MsgBoxStyle.YesNo, My.Settings.NomeSistema_MsgBox)
                If resposta = MsgBoxResult.Yes Then
                    tb_Matricula.Text = My.Settings.MatriculaInico & Mid(tb_Matricula.Text, Len(My.Settings.MatriculaInico) + 1)
                End If
            End If
        End If

        ' vefificar se o usuario já tem cadastro no banco para carregar os dados 
        Try
            tb_Nome.Text = Localizar_Generico_na_tabela("Aluno", "alunos", "RA", tb_Matricula.Text, "")
            ' Two lookups in a row: the student's idCurso is read from alunos by RA, then turned
            ' into the course name from cursos, which selects the matching item in cb_Curso.
            cb_Curso.Text = Localizar_ID_na_tabela(Localizar_Generico_na_tabela("idCurso", "alunos", "RA", tb_Matricula.Text, ""), "curso", "cursos")
            tb_Email.Text = Localizar_Generico_na_tabela("email", "alunos", "RA", tb_Matricula.Text, "")
            tb_Fone1.Text = Localizar_Generico_na_tabela("fone1", "alunos", "RA", tb_Matricula.Text, "")
            tb_Fone2.Text = Localizar_Generico_na_tabela("fone2", "alunos", "RA", tb_Matricula.Text, "")
            ' Reached only if every lookup above succeeded, since any exception jumps to the empty
            ' Catch and leaves the history button as it was.
            bt_Anteriores.Enabled = True
        Catch ex As Exception

        End Try
        ' An empty name after the lookups marks the student as new; a found name also triggers the
        ' total hours check.
        If tb_Nome.Text <> "" Then
            novoUsuario = "temCadastro"
            verificarTotalHorasDeEstagio()
        Else
            novoUsuario = "novo"
        End If


    End Sub

    Private Sub Cb_Curso_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_Curso.SelectedIndexChanged
        verificarEstagioObrigatorio()
        ' The course ID is looked up by the displayed course name each time the selection changes,
        ' and it is stored in the shared idCurso.
        idCurso = CInt(Localizar_Generico_na_tabela("ID", "cursos", "curso", cb_Curso.Text, ""))

    End Sub


    Private Sub tb_Periodo_LostFocus(sender As Object, e As EventArgs) Handles tb_Periodo.LostFocus
        verificarEstagioObrigatorio()
    End Sub

    'retorna True se não tiver nenhum problema
    Private Function verificarEstagioObrigatorio() As Boolean
        'se for estagio obrigatorio verificar em qual periodo ele é permitido
        If rb_Obrigatorio.Checked And cb_Curso.Text <> "" And tb_Periodo.Text <> "" Then
            ' Reads the first period the chosen course allows for mandatory internships; with a
            ' value of 5 and a period of "4", 4 < 5, so the message is shown, the period is
            ' cleared and the function returns False.
            Dim permissaoCurso As Integer = CInt(Localizar_Generico_na_tabela("perAutObrigatorio", "cursos", "curso", cb_Curso.Text, ""))
            If CDbl(tb_Periodo.Text) < permissaoCurso Then
                MsgBox("Os alunos do curso de " & cb_Curso.Text & " somente são autorizados a realizar estágio obrigatório a partir do " & permissaoCurso & "º período.", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
                tb_Periodo.Clear()
                tb_Periodo.Focus()
                Return False
            End If
        End If

        'se for estagio não obrigatorio verificar em qual periodo ele é permitido
        If rb_NaoObrigatorio.Checked And cb_Curso.Text <> "" And tb_Periodo.Text <> "" Then
            Dim permissaoCurso As Integer = CInt(Localizar_Generico_na_tabela("perAutNaoObrigatorio", "cursos", "curso", cb_Curso.Text, ""))
            If CDbl(tb_Periodo.Text) < permissaoCurso Then
                MsgBox("Os alunos do curso de " & cb_Curso.Text & " somente são autorizados a realizar estágio não obrigatório a partir do " & permissaoCurso & "º período.", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
                tb_Periodo.Clear()
                tb_Periodo.Focus()
                Return False
            End If
        End If
        Return True '<-- é um estado ok
    End Function

    ''' <summary>
    ''' With recomecar True it also clears the internship type and enrollment and disables the
    ''' student and agent groups, so the user has to start the student data again; with False those
    ''' stay and only the later data is reset.
    ''' </summary>
    Public Sub limpar(ByVal recomecar As Boolean)
        If recomecar = True Then ' tem como objetivo limpar tambem o tiopo de estagio, e o campo matricula  e forar o usuario a começar novamente as informações do aluno 
            rb_Obrigatorio.Checked = False
            rb_NaoObrigatorio.Checked = False
            tb_Matricula.Clear()
            gb_Aluno.Enabled = False
            gb_Agente.Enabled = False
        End If

        novoUsuario = "novo"
        agenteInt = "00000000000000" 'Não colocar enter aqui
        idApolice = 0
        idSeguradora = 0
        lb_idApolice.Text = idApolice
        lb_idSeguradora.Text = idSeguradora
        lb_idTCE.Text = 0
        bt_Anteriores.Enabled = False

        ' Clearing the selection with -1 fires cb_Curso's SelectedIndexChanged handler, which runs
        ' the period check and the course ID lookup with empty text.
        cb_Curso.SelectedIndex = -1
        tb_Nome.Clear()
        tb_Email.Clear()
        tb_Fone1.Clear()
        tb_Fone2.Clear()
        tb_Periodo.Clear()
        rb_AgenteIES.Checked = False
        rb_AgenteOutro.Checked = False
        cb_AgenteInt.SelectedIndex = -1
        cb_AgenteInt.Enabled = False
        tb_CNPJ.Clear()
        lb_assinadoEm.Text = "Assinado em: "
        lb_vigenciaAte.Text = "Vigência até: "
        lb_assinadoEm.Visible = False
        lb_vigenciaAte.Visible = False
        tb_Razao.Clear()
        tb_Razao.Enabled = False
        tb_Super.Clear()
        tb_FoneSuper1.Clear()
        tb_FoneSuper2.Clear()
        tb_Conselho.Clear()
        tb_dtInicio.Clear()
        tb_dtTermino.Clear()
        tb_hrInicio.Clear()
        tb_hrTermino.Clear()
        tb_hrIntervalInicio.Clear()
        tb_hrIntervalTermino.Clear()
        tb_Jornada.Clear()
        tb_Bolsa.Clear()
        lb_TotalHorasDia.Visible = False
        lb_TotalHorasDia.Text = "Total Horas do TCE:    0 hs"
        lb_TotalHorasCtt.Visible = False
        lb_TotalHorasCtt.Text = "Total de Horas a Integralizar:    0 hs"
        cb_Companhia.Items.Clear()
        cb_Companhia.Text = ""
        ' DataSource must be cleared before Items.Clear, because WinForms does not allow changing
        ' Items while a ComboBox is data bound.
        cb_Apolice.DataSource = Nothing
        cb_Apolice.Items.Clear()
        cb_Apolice.Text = ""
        cb_Companhia.SelectedIndex = -1
        cb_Apolice.SelectedIndex = -1

        ' The "user" profile can only pick insurers and policies from the lists and cannot type
        ' new ones.
        If My.Settings.Perfil = "user" Then
            cb_Companhia.DropDownStyle = ComboBoxStyle.DropDownList
            cb_Apolice.DropDownStyle = ComboBoxStyle.DropDownList
        End If

        cb_TCE.Checked = False
        cb_PlanAtividades.Checked = False
        cb_Aditivo.Checked = False
        cb_Relatorio.Checked = False
        cb_Aproveitamento.Checked = False
        rb_Coordenador.Checked = False
        rb_Aluno.Checked = False
        rb_devolvido.Checked = False
        rb_Arquivado.Checked = False
        cb_ArquivadoSecretaria.Checked = False
        cb_ArquivadoStEstagio.Checked = False
        cb_ArquivadoSecretaria.Enabled = False
        cb_ArquivadoStEstagio.Enabled = False
        gb_Concedente.Enabled = False
        gb_Estagio.Enabled = False
        gb_Seguradora.Enabled = False
        gb_Documentos.Enabled = False
        gb_Localizacao.Enabled = False

        ' Puts the main button back into its save mode, with the matching image, for the next
        ' record.
        funcaobotao = "Gravar"
        bt_Gravar.BackgroundImage = My.Resources.botao_gravar
    End Sub

    Private Sub Bt_Anteriores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Anteriores.Click
        ' Opens the search form as an MDI child of the main window, titled as the student's
        ' internship history.
        F_Pesquisar.MdiParent = F_Principal
        F_Pesquisar.Text = "Histórico de Estágios"
        F_Pesquisar.Show()
    End Sub

End Class
