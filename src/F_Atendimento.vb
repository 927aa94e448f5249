Imports MySql.Data.MySqlClient

Public Class F_Atendimento
    ''' <summary>
    ''' Holds "novo" or "temCadastro". CarregarAluno sets "temCadastro" when the matrícula exists,
    ''' limparAluno resets it, and GravarAluno receives it at save time.
    ''' </summary>
    Dim novoUsuario As String = "novo"

    Private Sub F_Atendimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lb_idAtdo.Visible = False
        ' Skipped when the setting equals Nothing (0 for a number), which leaves the box's default
        ' length limit.
        If My.Settings.MatriculaMaxCaract <> Nothing Then tb_Matricula.MaxLength = My.Settings.MatriculaMaxCaract
        Carregar_ComboBox()
        limpar()
    End Sub

    ''' <summary>
    ''' Courses are bound by id. Reasons are added as plain text, so cb_Motivo.Text is the reason's
    ''' name, and Bt_Gravar_Click looks up its ID by that name.
    ''' </summary>
    Sub Carregar_ComboBox()
        ' cursos ativos e motivos de atendimento ativos
        Try
            abrir()
            Dim dtCursos As New DataTable
            Dim da As New MySqlDataAdapter("SELECT id, curso FROM cursos WHERE ativo = 1 ORDER BY curso", conexao)
            da.Fill(dtCursos)
            cb_Curso.ValueMember = "id"
            cb_Curso.DisplayMember = "curso"
            cb_Curso.DataSource = dtCursos
            Dim dtMotivos As New DataTable
            da = New MySqlDataAdapter("SELECT motivo FROM atendimentomotivo WHERE ativo = 1 ORDER BY motivo", conexao)
            da.Fill(dtMotivos)
            ' Items are cleared first, so reloading after a new reason is saved does not list the
            ' old reasons twice.
            cb_Motivo.Items.Clear()
            For Each linha As DataRow In dtMotivos.Rows
                cb_Motivo.Items.Add(linha("motivo"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Sub

    ''' <summary>
    ''' Clears the student data but keeps the matrícula, so CarregarAluno can use it to clear a
    ''' previously loaded student.
    ''' </summary>
    Sub limparAluno()
        cb_Curso.SelectedIndex = -1
        tb_Nome.Clear()
        tb_Email.Clear()
        tb_Fone1.Clear()
        tb_Fone2.Clear()
        novoUsuario = "novo"
    End Sub

    ''' <summary>
    ''' Resets the whole visit. Date and time start at the current moment, and the id goes back to
    ''' the new-record value.
    ''' </summary>
    Sub limpar()
        tb_Matricula.Clear()
        limparAluno()
        cb_Motivo.SelectedIndex = -1
        cb_Motivo.Text = ""
        ob_Presencial.Checked = False
        ob_Fone.Checked = False
        ob_Email.Checked = False
        ob_Outro.Checked = False
        tb_RespImediata.Clear()
        tb_RespPosterior.Clear()
        tb_RespDemais.Clear()
        cb_Concluido.Checked = False
        tb_dtAtendimento.Text = Format(Now, "dd/MM/yyyy")
        tb_hrAtendimento.Text = Format(Now, "HH:mm")
        ' "0" marks a new visit; writing it raises lb_idAtdo_TextChanged, which loads nothing for 0.
        lb_idAtdo.Text = 0
        bt_Gravar.BackgroundImage = My.Resources.botao_gravar
    End Sub

    ''' <summary>
    ''' Focus leaving the matrícula is the point where an existing student is looked up.
    ''' </summary>
    Private Sub tb_Matricula_LostFocus(sender As Object, e As EventArgs) Handles tb_Matricula.LostFocus
        CarregarAluno()
    End Sub

    ''' <summary>
    ''' A student already in alunos fills name, course, e-mail and phones; otherwise the student is
    ''' new and is saved with the visit, and the data of a student loaded before is cleared.
    ''' </summary>
    Sub CarregarAluno()
        If tb_Matricula.Text = "" Then Exit Sub
        ' The student exists when looking up RA by the typed RA returns that same RA; every field
        ' below is then read by a separate lookup on the same key.
        If Localizar_Generico_na_tabela("RA", "alunos", "RA", tb_Matricula.Text, "") = tb_Matricula.Text Then
            tb_Nome.Text = Localizar_Generico_na_tabela("Aluno", "alunos", "RA", tb_Matricula.Text, "")
            cb_Curso.SelectedValue = CInt(Localizar_Generico_na_tabela("idCurso", "alunos", "RA", tb_Matricula.Text, ""))
            tb_Email.Text = Localizar_Generico_na_tabela("email", "alunos", "RA", tb_Matricula.Text, "")
            tb_Fone1.Text = Localizar_Generico_na_tabela("fone1", "alunos", "RA", tb_Matricula.Text, "")
            tb_Fone2.Text = Localizar_Generico_na_tabela("fone2", "alunos", "RA", tb_Matricula.Text, "")
            novoUsuario = "temCadastro"
        ElseIf novoUsuario = "temCadastro" Then
            limparAluno()
        End If
    End Sub

    ''' <summary>
    ''' F_Pesquisar ("Listar Atendimentos do Setor") writes the chosen visit's id here; the visit is
    ''' then loaded for a change. A failing lookup is skipped and loading goes on with the next field.
    ''' </summary>
    Private Sub lb_idAtdo_TextChanged(sender As Object, e As EventArgs) Handles lb_idAtdo.TextChanged
        ' Each failing line is skipped and the next one runs. A text that does not convert leaves
        ' codAtdo at 0, so nothing loads.
        On Error Resume Next
        Dim codAtdo As Integer = lb_idAtdo.Text
        If codAtdo <> 0 Then
            tb_Matricula.Text = Localizar_ID_na_tabela(codAtdo, "RA", "atendimento")
            ' Setting the text does not raise LostFocus, so the student is loaded explicitly.
            CarregarAluno()
            Dim dtAtdo As Date = Localizar_ID_na_tabela(codAtdo, "dtatendimento", "atendimento")
            tb_dtAtendimento.Text = Format(dtAtdo, "dd/MM/yyyy")
            Dim hrAtdo As Date = Localizar_ID_na_tabela(codAtdo, "horaatendimento", "atendimento")
            tb_hrAtendimento.Text = Format(hrAtdo, "HH:mm")
            ' Two steps: the visit gives the reason's ID, and that ID gives the reason's name
            ' shown in cb_Motivo.
            cb_Motivo.Text = Localizar_ID_na_tabela(Localizar_ID_na_tabela(codAtdo, "IDmotivo", "atendimento"), "motivo", "atendimentomotivo")
            tb_RespImediata.Text = Localizar_ID_na_tabela(codAtdo, "respimediata", "atendimento")
            tb_RespPosterior.Text = Localizar_ID_na_tabela(codAtdo, "respposterior", "atendimento")
            tb_RespDemais.Text = Localizar_ID_na_tabela(codAtdo, "respdemais", "atendimento")
            Dim meio As String = Localizar_ID_na_tabela(codAtdo, "meioAtd", "atendimento")
            ob_Presencial.Checked = (meio = "presencial")
            ob_Fone.Checked = (meio = "fone")
            ob_Email.Checked = (meio = "email")
            ' Any stored value other than the three named ones, including "outro", checks
            ' ob_Outro.
            ob_Outro.Checked = (meio <> "presencial" And meio <> "fone" And meio <> "email")
            cb_Concluido.Checked = CBool(Localizar_ID_na_tabela(codAtdo, "conclusaoAtend", "atendimento"))
            ' The alterar image marks an existing visit; limpar restores the gravar image.
            bt_Gravar.BackgroundImage = My.Resources.botao_alterar
        End If
    End Sub

    Private Sub tb_dtAtendimento_Leave(sender As Object, e As EventArgs) Handles tb_dtAtendimento.Leave
        ' se a data não válida foi informada
        On Error GoTo erro
        If tb_dtAtendimento.Text <> "" Then
            Dim dAux As Date
            dAux = tb_dtAtendimento.Text
            tb_dtAtendimento.Text = Format(dAux, "dd/MM/yyyy")
        End If
        Exit Sub
erro:
        MsgBox("A data informada não é uma data válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_dtAtendimento.Clear()
    End Sub

    ''' <summary>
    ''' Normalizes the typed time through a Date, e.g. "9:5" becomes "09:05". Text that cannot
    ''' convert jumps to erro and clears the box.
    ''' </summary>
    Private Sub tb_hrAtendimento_Leave(sender As Object, e As EventArgs) Handles tb_hrAtendimento.Leave
        On Error GoTo erro
        If tb_hrAtendimento.Text <> "" Then
            Dim hAux As Date
            hAux = tb_hrAtendimento.Text
            tb_hrAtendimento.Text = Format(hAux, "HH:mm")
        End If
        Exit Sub
erro:
        MsgBox("A hora informada não é uma hora válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_hrAtendimento.Clear()
    End Sub

    Private Sub tb_Fone1_Leave(sender As Object, e As EventArgs) Handles tb_Fone1.Leave
        ' A text already starting with "(" is taken as masked, so leaving the box again does not
        ' apply the mask twice.
        If tb_Fone1.Text <> "" And Mid(tb_Fone1.Text, 1, 1) <> "(" Then tb_Fone1.Text = ColocaMascaraTelefone(tb_Fone1.Text)
    End Sub

    Private Sub tb_Fone2_Leave(sender As Object, e As EventArgs) Handles tb_Fone2.Leave
        If tb_Fone2.Text <> "" And Mid(tb_Fone2.Text, 1, 1) <> "(" Then tb_Fone2.Text = ColocaMascaraTelefone(tb_Fone2.Text)
    End Sub

    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If
        ' Matrícula, name, course, reason, date, time and one contact option are required;
        ' responses and conclusion are optional.
        If tb_Matricula.Text = "" Or tb_Nome.Text = "" Or cb_Curso.SelectedIndex = -1 Or cb_Motivo.Text = "" Or
            tb_dtAtendimento.Text = "" Or tb_hrAtendimento.Text = "" Or
            (Not ob_Presencial.Checked And Not ob_Fone.Checked And Not ob_Email.Checked And Not ob_Outro.Checked) Then
            MsgBox("Para registro de um Atendimento é necessário informar, no mínimo:" & vbCrLf &
                   "   - Matrícula, nome e curso do aluno" & vbCrLf &
                   "   - O motivo do atendimento" & vbCrLf &
                   "   - O meio de atendimento" & vbCrLf &
                   "   - A data e a hora do atendimento",
                   MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        ' A reason not yet in atendimentomotivo is saved first (in upper case, as F_AtendimentoMotivo
        ' does): always for the admin profile, for the user profile only while User_CadMotivoAtdo is on.
        Dim idMotivo As String = Localizar_Generico_na_tabela("ID", "atendimentomotivo", "motivo", cb_Motivo.Text, "")
        Dim motivoNovo As Boolean = (idMotivo = "")
        If motivoNovo Then
            If My.Settings.Perfil = "admin" Or (My.Settings.Perfil = "user" And My.Settings.User_CadMotivoAtdo) Then
                GravarMotivoAtdo(0, UCase(cb_Motivo.Text), True)
                ' The ID is read again by the upper-case name, because that is the form in which
                ' the reason was stored.
                idMotivo = Localizar_Generico_na_tabela("ID", "atendimentomotivo", "motivo", UCase(cb_Motivo.Text), "")
            Else
                MsgBox("O cadastro de novos motivos de atendimento não está liberado para o usuário." & vbNewLine &
                       "Selecione um dos motivos da lista.", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
                Exit Sub
            End If
        End If

        ' The student is written before the visit; GravarAluno uses novoUsuario to tell a new
        ' student from one already registered.
        GravarAluno(novoUsuario, tb_Matricula.Text, tb_Nome.Text, cb_Curso.SelectedValue, tb_Email.Text, tb_Fone1.Text, tb_Fone2.Text)

        Dim meio As String
        If ob_Presencial.Checked Then
            meio = "presencial"
        ElseIf ob_Fone.Checked Then
            meio = "fone"
        ElseIf ob_Email.Checked Then
            meio = "email"
        Else
            meio = "outro"
        End If
        Dim dtAtdo As Date = tb_dtAtendimento.Text
        Dim hrAtdo As Date = tb_hrAtendimento.Text

        ' lb_idAtdo is 0 for a new visit and holds the chosen id after a load from F_Pesquisar.
        ' The messages below tell the "gravado" and "alterado" results apart.
        Dim retorno As String = GravarAtdo(CInt(lb_idAtdo.Text), tb_Matricula.Text, dtAtdo, hrAtdo, CInt(idMotivo),
                                           tb_RespImediata.Text, tb_RespPosterior.Text, tb_RespDemais.Text,
                                           meio, cb_Concluido.Checked, My.Settings.UsuarioAtivo)
        If retorno = "gravado" Then
            MsgBox("Atendimento registrado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)
        ElseIf retorno = "alterado" Then
            MsgBox("Atendimento alterado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)
        Else
            ' Any other result keeps the form filled so the entry can be corrected.
            Exit Sub
        End If
        ' The lists are reloaded only when a reason was added, so it appears for the next visit;
        ' this runs before limpar clears the selection.
        If motivoNovo Then Carregar_ComboBox()
        limpar()
        tb_Matricula.Focus()
    End Sub

    ''' <summary>
    ''' Unlike F_Acordo, this opens the listing with no field required.
    ''' </summary>
    Private Sub Bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        F_Pesquisar.MdiParent = F_Principal
        F_Pesquisar.Text = "Listar Atendimentos do Setor"
        F_Pesquisar.Show()
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Close()
    End Sub
End Class
