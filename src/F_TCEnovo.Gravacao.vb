' Handles input checks and saving for the Termo de Compromisso de Estágio (TCE) form in this part
' of F_TCEnovo. Leave and focus handlers reformat each field as the user moves on. These fields
' are dates, times, amounts, phones and CNPJ. The handlers also re-run the date, duration and
' weekly-hour checks, so the shared field hrTCE and the agreement-validity label stay current.
' Bt_Gravar_Click repeats the checks in a fixed order, resolves or creates the insurer and policy,
' saves the student and finally calls GravarTCE. BuscarConcedente must have filled lb_vigenciaAte
' before validarDatas can pass, and calculaHorasDoTCE must run before anything reads hrTCE.
Imports MySql.Data.MySqlClient
Partial Public Class F_TCEnovo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only enables the two archive-place boxes. Rb_Localizacao_CheckedChanged unchecks and
    ''' disables them again when another location is picked.
    ''' </summary>
    Private Sub Rb_Arquivado_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Arquivado.CheckedChanged
        If rb_Arquivado.Checked Then
            cb_ArquivadoSecretaria.Enabled = True
            cb_ArquivadoStEstagio.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Warns when the days in this agreement plus the student's earlier agreements at the same
    ''' company exceed 731, and enables or disables bt_Gravar from the answer. It runs on leaving
    ''' either date box and returns with no change while a date is blank.
    ''' </summary>
    Public Sub verificarTotalAnosDeEstagio()
        If tb_dtInicio.Text = "" Or tb_dtTermino.Text = "" Then Exit Sub
        Dim totalDeDias As Integer = 0
        Dim dtI, dtT As Date
        ' Earlier agreements count only when novoUsuario is "temCadastro" and a CNPJ is typed.
        ' Each grid row's first cell is taken as a tces ID. That row adds its days only when the
        ' stored RA for that ID, limited to this company's CNPJ, equals tb_Matricula.
        If novoUsuario = "temCadastro" And tb_CNPJ.Text <> "" Then
            Dim iC As Integer = 1
            Dim fC As Integer = DataGridView1.Rows.Count
            Dim CNPJ As String = RetiraMascaraCNPJ(tb_CNPJ.Text)
            While iC <= fC
                Dim idTCE As Integer = DataGridView1.Rows(iC - 1).Cells(0).Value.ToString
                ' Single quotes in the CNPJ are doubled because the text is spliced into the extra
                ' SQL condition.
                If Localizar_Generico_na_tabela("RA", "tces", "id", idTCE, " AND CNPJconcedente = '" & Replace(CNPJ, "'", "''") & "'") = tb_Matricula.Text Then
                    dtI = Localizar_ID_na_tabela(idTCE, "DtInicio", "tces")
                    dtT = Localizar_ID_na_tabela(idTCE, "DtTermino", "tces")
                    totalDeDias = totalDeDias + DateDiff(DateInterval.Day, dtI, dtT)
                End If
                iC = iC + 1
            End While
        End If
        dtI = CDate(tb_dtInicio.Text)
        dtT = CDate(tb_dtTermino.Text)
        ' Example: an earlier agreement of 400 days plus this one of 365 gives 765, which is above
        ' 731, so the warning shows.
        totalDeDias = totalDeDias + DateDiff(DateInterval.Day, dtI, dtT)
        Dim Result
        ' The profile settings choose the dialog. A profile allowed to exceed two years gets a
        ' Yes/No question; otherwise it gets a Stop message with only OK.
        If totalDeDias > 731 Then
            If (My.Settings.Perfil = "admin" And My.Settings.Admin_MaisQ2anos = True) Or
                (My.Settings.Perfil = "user" And My.Settings.User_MaisQ2anos = True) Then
                Result = MessageBox.Show("Este Termo de Compromisso de estágio possui período superior a 2 anos ou o aluno possui estágio anterior nesta mesma empresa, o qual acrescido deste supera os dois anos preconizados pelo Art. 11 da Lei 11.788/08" & vbCrLf & vbCrLf &
                                         "APESAR DA ORIENTAÇÃO, DESEJA CONTINUAR?", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            ElseIf (My.Settings.Perfil = "admin" And My.Settings.Admin_MaisQ2anos = False) Or
                (My.Settings.Perfil = "user" And My.Settings.User_MaisQ2anos = False) Then
                Result = MessageBox.Show("Este Termo de Compromisso de estágio possui período superior a 2 anos ou o aluno possui estágio anterior nesta mesma empresa, o qual acrescido deste supera os dois anos preconizados pelo Art. 11 da Lei 11.788/08", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
            ' No and OK both disable saving, so a blocked profile can't save, while Yes enables
            ' it. With a profile other than admin or user no dialog shows, Result stays Nothing
            ' and matches neither, so the button is enabled.
            If Result = DialogResult.No Or Result = DialogResult.OK Then
                bt_Gravar.Enabled = False
            Else
                bt_Gravar.Enabled = True
            End If
        Else
            bt_Gravar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Converting the text to Double raises an error for non-numeric input, which jumps to erro and
    ''' clears the box. A valid amount is rewritten with group separators and two decimals in the
    ''' current culture.
    ''' </summary>
    Private Sub tb_Bolsa_Leave(sender As Object, e As EventArgs) Handles tb_Bolsa.Leave
        On Error GoTo erro
        If tb_Bolsa.Text <> "" Then
            Dim valor As Double = tb_Bolsa.Text
            tb_Bolsa.Text = Format(valor, "#,###,###,##0.00")
            ' A rejected amount keeps focus and stays selected so the user can retype it.
            If verificaBolsaAuxilio(valor) = False Then
                tb_Bolsa.Focus()
                tb_Bolsa.SelectAll()
            End If
        End If
        Exit Sub
erro:
        MsgBox("O valor informado não é um número válido", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_Bolsa.Clear()
        tb_Bolsa.Focus()
    End Sub

    ''' <summary>
    ''' Returns False, after telling the user, only for a non-obligatory internship paid less than
    ''' 50. Obligatory internships accept any amount, including zero.
    ''' </summary>
    Private Function verificaBolsaAuxilio(remuneracao As Double) As Boolean
        If rb_NaoObrigatorio.Checked Then
            If remuneracao < 50 Then
                MsgBox("Conforme o Art. 12 da Lei 11.788/08 (Lei do Estágio) todo estágio do tipo 'Não Obrigatório' deve ser remunerado.", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub Bt_limpar_Click(sender As Object, e As EventArgs) Handles bt_limpar.Click
        limpar(True)
    End Sub

    ''' <summary>
    ''' Text that already starts with a parenthesis is taken as masked and left alone, so leaving
    ''' the box again doesn't mask it twice.
    ''' </summary>
    Private Sub tb_Fone1_Leave(sender As Object, e As EventArgs) Handles tb_Fone1.Leave
        If tb_Fone1.Text <> "" Then
            If Mid(tb_Fone1.Text, 1, 1) <> "(" Then
                tb_Fone1.Text = ColocaMascaraTelefone(tb_Fone1.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the agreement form for the typed CNPJ. A masked 18-character CNPJ has its hyphen at
    ''' position 16, which is Len minus 2, so that test decides whether the mask is stripped first.
    ''' </summary>
    Private Sub Bt_acordo_Click(sender As Object, e As EventArgs) Handles bt_acordo.Click
        If tb_CNPJ.Text <> "" Then
            Dim CNPJ As String
            If Len(tb_CNPJ.Text) > 2 AndAlso Mid(tb_CNPJ.Text, Len(tb_CNPJ.Text) - 2, 1) = "-" Then
                CNPJ = RetiraMascaraCNPJ(tb_CNPJ.Text)
            Else
                CNPJ = tb_CNPJ.Text
            End If
            ' The CNPJ and the agent option are set after Show on the form's default instance, so
            ' they land on the form just displayed.
            F_Acordo.MdiParent = F_Principal
            F_Acordo.Show()
            F_Acordo.tb_CNPJ.Text = CNPJ
            If rb_AgenteOutro.Checked Then
                F_Acordo.ob_Agente.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same masking rule as tb_Fone1_Leave.
    ''' </summary>
    Private Sub tb_Fone2_Leave(sender As Object, e As EventArgs) Handles tb_Fone2.Leave
        If tb_Fone2.Text <> "" Then
            If Mid(tb_Fone2.Text, 1, 1) <> "(" Then
                tb_Fone2.Text = ColocaMascaraTelefone(tb_Fone2.Text)
            End If
        End If
    End Sub

    Private Sub tb_FoneSuper1_Leave(sender As Object, e As EventArgs) Handles tb_FoneSuper1.Leave
        If tb_FoneSuper1.Text <> "" Then
            If Mid(tb_FoneSuper1.Text, 1, 1) <> "(" Then
                tb_FoneSuper1.Text = ColocaMascaraTelefone(tb_FoneSuper1.Text)
            End If
        End If
    End Sub

    Private Sub tb_FoneSuper2_Leave(sender As Object, e As EventArgs) Handles tb_FoneSuper2.Leave
        If tb_FoneSuper2.Text <> "" Then
            If Mid(tb_FoneSuper2.Text, 1, 1) <> "(" Then
                tb_FoneSuper2.Text = ColocaMascaraTelefone(tb_FoneSuper2.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the agreement. The checks run in this order: user, required fields, stipend, dates,
    ''' weekly hours and the obligatory-internship rule, and any failure stops before anything is
    ''' written. Then the insurer and policy are resolved, the student is saved, overlapping
    ''' agreements are checked and GravarTCE is called.
    ''' </summary>
    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        ' The message treats UsuarioAtivo 0 as the support user, who may not save.
        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        ' And binds tighter than Or in VB, so each pair such as "neither option checked" forms one
        ' clause. The hours clause fails only when start, end and weekly hours are all blank, so
        ' any one of them is enough.
        If tb_Matricula.Text = "" Or
            tb_Periodo.Text = "" Or
            Not (rb_AgenteIES.Checked) And Not (rb_AgenteOutro.Checked) Or
            (rb_AgenteOutro.Checked) And cb_AgenteInt.Text = "" Or
            tb_CNPJ.Text = "" Or
            tb_Super.Text = "" Or
            Not (rb_Obrigatorio.Checked) And Not (rb_NaoObrigatorio.Checked) Or
            tb_dtInicio.Text = "" Or
            tb_dtTermino.Text = "" Or
            cb_Companhia.Text = "" Or
            cb_Apolice.Text = "" Or
            Not (rb_Coordenador.Checked) And Not (rb_Aluno.Checked) And Not (rb_devolvido.Checked) And Not (rb_Arquivado.Checked) Or
            (tb_hrInicio.Text = "" And tb_hrTermino.Text = "" And tb_Jornada.Text = "") Then
            MsgBox("Para cadastro ou alteração de um Termo de Compromisso de Estágio é necessário informar:" & vbCrLf &
                   "   - Tipo de estágio (obrigarório ou não obrigatório)" & vbCrLf &
                   "   - Matrícula do aluno" & vbCrLf &
                   "   - Período que o aluno está matriculado" & vbCrLf &
                   "   - Se por meio de Agente de Integração ou pela IES" & vbCrLf &
                   "   - CNPJ da empresa concedente do estágio" & vbCrLf &
                   "   - Nome do superviso na empresa concedente" & vbCrLf &
                   "   - Data de Início" & vbCrLf &
                   "   - Data de Término" & vbCrLf &
                   "   - Horário de início/fim ou jornada semanal" & vbCrLf &
                   "   - Dados da Companhia de Seguro e Apólice" & vbCrLf &
                   "   - Localização da documentação de estágio", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        ' A blank stipend stays 0. A non-obligatory internship with no stipend is therefore
        ' refused here, even though tb_Bolsa_Leave skips blank text.
        Dim remuneracao As Double
        If tb_Bolsa.Text <> "" Then
            remuneracao = tb_Bolsa.Text
        End If
        If verificaBolsaAuxilio(remuneracao) = False Then
            tb_Bolsa.Focus()
            tb_Bolsa.SelectAll()
            MsgBox("Erro na rotina 'verificaBolsaAuxilio'" & vbCrLf &
                   "Contactar Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        If validarDatas() = False Then
            MsgBox("Erro na rotina 'validarDatas'" & vbCrLf &
                   "Contactar Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        ' hrTCE is recomputed right before VerificaJornadaSemanal and verificarChoqueEstagio
        ' because both of them read it.
        calculaHorasDoTCE()
        If VerificaJornadaSemanal(hrTCE) = False Then
            MsgBox("Erro na rotina 'VerificaJornadaSemanal(" & hrTCE & ")'" & vbCrLf &
                   "Contactar Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        If verificarEstagioObrigatorio() = False Then
            MsgBox("Erro na função 'verificarEstagioObrigatorio', é apresentado o seguinte valor como retorno: False" & vbCrLf &
                   "Contactar Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If


        ' The editable combo style lets the user type an insurer or policy that is not in the
        ' database. The link type is derived from the agent and internship options, and both IDs
        ' are queried. Any missing record is inserted and its ID is read back.
        If cb_Companhia.DropDownStyle = ComboBoxStyle.DropDown Then
            Dim tipoV As String
            If rb_AgenteOutro.Checked = True Then
                tipoV = "agente int"
            ElseIf rb_AgenteIES.Checked And rb_NaoObrigatorio.Checked Then
                tipoV = "emp concedente"
            ElseIf rb_AgenteIES.Checked And rb_Obrigatorio.Checked Then
                tipoV = "própria"
            End If
            ' The policy is queried with the insurer ID found here. When the insurer is new that
            ' ID is 0, and the policy is then inserted under the ID read back after
            ' GravarSeguradora.
            idSeguradora = Localizar_Generico_na_tabela("id", "seguradoras", "seguradora", cb_Companhia.Text, "")
            idApolice = Localizar_Generico_na_tabela("id", "apolices", "numApolice", cb_Apolice.Text, " AND idSeguradora = " & idSeguradora & " AND tipoVinculo = '" & tipoV & "'")
            If idSeguradora = 0 Then
                GravarSeguradora(idSeguradora, UCase(cb_Companhia.Text))
                idSeguradora = Localizar_Generico_na_tabela("id", "seguradoras", "seguradora", cb_Companhia.Text, "")
            End If
            If idApolice = 0 Then
                ' The new policy gets empty extra text and the fixed dates written in the call,
                ' and ultimoRegistro then supplies its ID.
                GravarApolice(idApolice, idSeguradora, cb_Apolice.Text, tipoV, "", CDate("1900-01-01"), CDate("1900-01-01"), My.Settings.UsuarioAtivo)
                idApolice = ultimoRegistro("apolices", "ID")
            End If
        ElseIf cb_Apolice.SelectedValue IsNot Nothing Then
            ' In the list-only style the policy is the one picked from Carregar_cbApolice's list.
            idApolice = cb_Apolice.SelectedValue
        End If

        ' The student record is written before the overlap check and before the agreement, so it
        ' stays saved even if the save stops later.
        GravarAluno(novoUsuario, tb_Matricula.Text, tb_Nome.Text, idCurso, tb_Email.Text, tb_Fone1.Text, tb_Fone2.Text)

        Dim DtInicio As Date = tb_dtInicio.Text
        Dim DtTermino As Date = tb_dtTermino.Text

        If novoUsuario <> "novo" Then
            Dim obs As Boolean = verificarChoqueEstagio(DtInicio, DtTermino)
            If obs = False Then
                Dim Result
                Dim msg As String = "Não é possível realizar o registro de estágio para o(a) aluno(a) '" & tb_Matricula.Text & " - " & tb_Nome.Text & "' pois o(a) mesmo(a) já possui/possuirár um ou mais estágios vigentes na época de início deste, e a soma destes ultrapassa a quantidade máxima permitida pelo curso."
                If (My.Settings.Perfil = "admin" And My.Settings.Admin_DoisEstágios = True) Or
                    (My.Settings.Perfil = "user" And My.Settings.User_DoisEstagios = True) Then
                    Result = MessageBox.Show(msg & vbCrLf & vbCrLf &
                                             "DESEJA CONTINUAR?", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                ElseIf (My.Settings.Perfil = "admin" And My.Settings.Admin_DoisEstágios = False) Or
                    (My.Settings.Perfil = "user" And My.Settings.User_DoisEstagios = False) Then
                    Result = MessageBox.Show(msg & vbCrLf & vbCrLf &
                                             "O ALUNO JÁ EXCEDEU O LIMITE DE HORAS.", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End If
                ' As in verificarTotalAnosDeEstagio, No or OK stops the save. Yes, or no dialog at
                ' all for another profile, lets it continue.
                If Result = DialogResult.No Or Result = DialogResult.OK Then
                    Exit Sub
                End If


            End If
        End If

        Dim hrInicio As String
        Dim hrInicioIntervalo As String
        Dim hrTerminoIntervalo As String
        Dim hrTermino As String
        Dim CNPJagente As String
        Dim CNPJconcedente As String
        Dim Obrigatorio As Boolean
        Dim DocTCE As Boolean
        Dim DocAtividades As Boolean
        Dim DocAditivo As Boolean
        Dim DocRelatorio As Boolean
        Dim DocAproveitamento As Boolean
        Dim statusLocalizacao As String
        Dim statusArquivo As String

        ' Times are stored with seconds, so 08:00 becomes 08:00:00, and a blank time becomes
        ' 00:00:00.
        If tb_hrInicio.Text <> "" Then
            hrInicio = tb_hrInicio.Text & ":00"
        Else
            hrInicio = "00:00:00"
        End If

        If tb_hrIntervalInicio.Text <> "" Then
            hrInicioIntervalo = tb_hrIntervalInicio.Text & ":00"
        Else
            hrInicioIntervalo = "00:00:00"
        End If

        If tb_hrIntervalTermino.Text <> "" Then
            hrTerminoIntervalo = tb_hrIntervalTermino.Text & ":00"
        Else
            hrTerminoIntervalo = "00:00:00"
        End If

        If tb_hrTermino.Text <> "" Then
            hrTermino = tb_hrTermino.Text & ":00"
        Else
            hrTermino = "00:00:00"
        End If

        ' Agreements made directly with the IES store a fixed fourteen-digit value in place of an
        ' agent's CNPJ. Otherwise the CNPJ is queried by the agent name chosen in cb_AgenteInt.
        If rb_AgenteIES.Checked = True Then
            CNPJagente = "00000000000000"
        Else
            CNPJagente = Localizar_Generico_na_tabela("CNPJ_AgenteInt", "agentes", "AgenteInt", cb_AgenteInt.Text, "")
        End If

        CNPJconcedente = RetiraMascaraCNPJ(tb_CNPJ.Text)

        If rb_Obrigatorio.Checked = True Then
            Obrigatorio = True
        Else
            Obrigatorio = False
        End If

        If cb_TCE.Checked = True Then
            DocTCE = True
        Else
            DocTCE = False
        End If

        If cb_PlanAtividades.Checked = True Then
            DocAtividades = True
        Else
            DocAtividades = False
        End If

        If cb_Aditivo.Checked = True Then
            DocAditivo = True
        Else
            DocAditivo = False
        End If

        If cb_Relatorio.Checked = True Then
            DocRelatorio = True
        Else
            DocRelatorio = False
        End If

        If cb_Aproveitamento.Checked = True Then
            DocAproveitamento = True
        Else
            DocAproveitamento = False
        End If

        ' The required-field check already ensured that one of these four options is checked, so
        ' statusLocalizacao always gets a value.
        If rb_Coordenador.Checked = True Then
            statusLocalizacao = "coordenacao"
        ElseIf rb_Aluno.Checked = True Then
            statusLocalizacao = "aluno"
        ElseIf rb_devolvido.Checked = True Then
            statusLocalizacao = "devolvido"
        ElseIf rb_Arquivado.Checked = True Then
            statusLocalizacao = "IES"
        End If

        ' If both archive boxes are checked, the "sala estagio" value wins.
        If cb_ArquivadoStEstagio.Checked = True Then
            statusArquivo = "sala estagio"
        ElseIf cb_ArquivadoSecretaria.Checked = True Then
            statusArquivo = "secretaria"
        Else
            statusArquivo = ""
        End If


        ' lb_idTCE and tb_Periodo must hold whole numbers, since both are converted to Integer
        ' here.
        Dim CodTCE As Integer = lb_idTCE.Text
        Dim periodo As Integer = tb_Periodo.Text

        Dim Bolsa As Double
        If tb_Bolsa.Text = "" Then
            Bolsa = 0
        Else
            Bolsa = tb_Bolsa.Text
        End If

        ' GravarTCE's result picks the message: "gravado" and "alterado" are success texts. Any
        ' other text is shown as an error and the form keeps its data; only on success does
        ' limpar(True) reset it.
        Dim Resultado As String = GravarTCE(CodTCE, tb_Matricula.Text, periodo, CNPJagente, CNPJconcedente, tb_Super.Text, tb_Conselho.Text, tb_FoneSuper1.Text, tb_FoneSuper2.Text, Obrigatorio, DtInicio, DtTermino, hrInicio, hrInicioIntervalo, hrTerminoIntervalo, hrTermino, hrTCE, Bolsa, idApolice, DocTCE, DocAtividades, DocAditivo, DocRelatorio, DocAproveitamento, statusLocalizacao, statusArquivo, My.Settings.UsuarioAtivo)
        If Resultado = "gravado" Then
            MsgBox("Termo de Compromisso de Estágio cadastrado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)
        ElseIf Resultado = "alterado" Then
            MsgBox("Termo de Compromisso de Estágio alterado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)
        Else
            MsgBox("Erro na função 'GravarTCE', é apresentado o seguinte valor como retorno: " & Resultado & vbCrLf &
                   "Contactar Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If
        limpar(True)
    End Sub

    ''' <summary>
    ''' Returns False when this agreement's hrTCE plus the hours of every grid agreement still
    ''' running at DataInicio exceed the course's weekly limit for the chosen type. Each row's first
    ''' cell is read as a tces ID.
    ''' </summary>
    Public Function verificarChoqueEstagio(DataInicio, DataFim) As Boolean
        Dim i As Integer = 1
        Dim f As Integer = DataGridView1.Rows.Count
        Dim horasEstagiario As Integer = hrTCE
        While i <= f
            Dim idTCE As Integer = DataGridView1.Rows(i - 1).Cells(0).Value.ToString
            ' Only the first ten characters of the stored end date are compared. An agreement
            ' therefore counts as overlapping whenever it ends after the new start, whatever its
            ' own start.
            If DataInicio < Mid(Localizar_Generico_na_tabela("DtTermino", "tces", "ID", idTCE, ""), 1, 10) Then
                Dim jornadaMaxima As Integer
                ' The limit comes from the course for the chosen internship type. If the course
                ' stores 0 or neither option is checked, 30 hours is used.
                If rb_Obrigatorio.Checked Then
                    jornadaMaxima = Localizar_ID_na_tabela(idCurso, "jorObrig", "cursos")
                ElseIf rb_NaoObrigatorio.Checked Then
                    jornadaMaxima = Localizar_ID_na_tabela(idCurso, "jorNaoObrig", "cursos")
                End If
                If jornadaMaxima = 0 Then jornadaMaxima = 30
                ' The total starts at hrTCE and adds each overlapping agreement, so their sum is
                ' tested against the limit. For example, 10 and 10 stored hours plus an hrTCE of 15
                ' makes 35, which is over 30 and returns False.
                horasEstagiario = horasEstagiario + Localizar_Generico_na_tabela("JornSemanal", "tces", "ID", idTCE, "")
                If horasEstagiario > jornadaMaxima Then Return False
            End If
            i = i + 1
        End While
        Return True
    End Function

    ''' <summary>
    ''' Returns True only when the end date is filled, not before the start date, and lb_vigenciaAte
    ''' carries either no end date or one not earlier than it. Any other case returns False,
    ''' including a label shorter than 14 characters.
    ''' </summary>
    Private Function validarDatas() As Boolean
        'validando se a data de termine é posterior a data de inicio de estagio

        If tb_dtInicio.Text <> "" And tb_dtTermino.Text <> "" Then
            Dim inicio As Date = tb_dtInicio.Text
            Dim encerramento As Date = tb_dtTermino.Text
            If encerramento < inicio Then
                MsgBox("Falha no lançamento da data de encerramento do Termo de Compromisso de Estágio!" & vbNewLine & " A data de encerramento não pode ser anterior à data de início do Contrato.", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                tb_dtTermino.Focus()
                tb_dtTermino.SelectAll()
                Return False
            End If
        End If

        'validando se a data de termino é posterior à vigenciaAte do acordo

        If Len(lb_vigenciaAte.Text) > 14 And tb_dtTermino.Text <> "" Then
            Dim encerramento As Date = tb_dtTermino.Text
            Dim vigencia As Date = Mid(lb_vigenciaAte.Text, 15, 10)
            If encerramento > vigencia Then
                MsgBox("Falha no lançamento da data de encerramento do Termo de Compromisso de Estágio!" & vbNewLine & " A data de encerramento não pode ser posterior à data de finalização do ACORDO DE COOPERAÇÃO, não será possível gravar este registro caso não seja atualizada uma das datas.", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                Return False
            Else
                Return True
            End If

        ElseIf Len(lb_vigenciaAte.Text) = 14 And tb_dtTermino.Text <> "" Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>Jornada semanal do TCE (hrTCE), com os totais mostrados; a regra está em M_Funcoes.</summary>
    Private Sub calculaHorasDoTCE()
        hrTCE = HorasSemanaisDoTCE(tb_Jornada, tb_hrInicio, tb_hrIntervalInicio, tb_hrIntervalTermino, tb_hrTermino, tb_dtInicio, tb_dtTermino, lb_TotalHorasDia, lb_TotalHorasCtt)
    End Sub

    Private Function VerificaJornadaSemanal(horas As Integer) As Boolean
        Return JornadaSemanalPermitida(horas, idCurso, rb_Obrigatorio.Checked, rb_NaoObrigatorio.Checked)
    End Function

    Private Sub Rb_Localizacao_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Coordenador.CheckedChanged, rb_Aluno.CheckedChanged, rb_devolvido.CheckedChanged
        ' Fora do arquivo da IES o documento não está arquivado: desfaz o que Rb_Arquivado liberou.
        If sender.Checked Then
            cb_ArquivadoSecretaria.Checked = False
            cb_ArquivadoStEstagio.Checked = False
            cb_ArquivadoSecretaria.Enabled = False
            cb_ArquivadoStEstagio.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Entering the matrícula box runs limpar(False) every time, unlike the Clear button, which
    ''' passes True.
    ''' </summary>
    Private Sub tb_Matricula_Enter(sender As Object, e As EventArgs) Handles tb_Matricula.Enter
        limpar(False)
    End Sub

    ''' <summary>
    ''' validarDatas runs after BuscarConcedente so it checks against the validity label just
    ''' refreshed for this CNPJ.
    ''' </summary>
    Private Sub tb_CNPJ_LostFocus(sender As Object, e As EventArgs) Handles tb_CNPJ.LostFocus
        BuscarConcedente()
        validarDatas()
    End Sub

    Private Sub bt_acordo_LostFocus(sender As Object, e As EventArgs) Handles bt_acordo.LostFocus
        BuscarConcedente()
    End Sub

    ''' <summary>
    ''' Validates the CNPJ/CPF, masks it, and finds a cooperation agreement that matches the chosen
    ''' route, agent or IES. It then shows the signing and end dates, fills the company name and
    ''' enables the rest of the form. On Error Resume Next makes any failing statement be skipped,
    ''' with execution continuing at the next one.
    ''' </summary>
    Sub BuscarConcedente()
        On Error Resume Next

        If tb_CNPJ.Text <> "" Then
            Dim cnpj As String
            If Mid(tb_CNPJ.Text, Len(tb_CNPJ.Text) - 2, 1) = "-" Then
                cnpj = RetiraMascaraCNPJ(tb_CNPJ.Text)
            Else
                cnpj = tb_CNPJ.Text
            End If

            If ValidaCPF_CNPJ(cnpj) = False Then
                MsgBox($"O CNPJ ou CPF informado não pôde ser validado.{vbNewLine}É necessário informar um CNPJ ou CPF válido para continuar", MsgBoxStyle.Critical, "Erro Crítico")
                tb_CNPJ.Focus()
                tb_CNPJ.SelectAll()
                Exit Sub
            End If
            tb_CNPJ.Text = ColocaMascaraCNPJ(cnpj)
            Dim idAcordo As Integer

            ' An agreement exists when the query returns the same CNPJ back. Agent-route
            ' agreements have formaAssinatura "agenteInt", and all others count for the IES route.
            ' The group boxes keep their state when none is found.
            If rb_AgenteOutro.Checked And Localizar_Generico_na_tabela("CNPJ_CPF", "acordos", "CNPJ_CPF", cnpj, "AND formaAssinatura = 'agenteInt'") = cnpj Then
                idAcordo = Localizar_Generico_na_tabela("ID", "acordos", "CNPJ_CPF", cnpj, "AND formaAssinatura = 'agenteInt'")
            ElseIf rb_AgenteIES.Checked And Localizar_Generico_na_tabela("CNPJ_CPF", "acordos", "CNPJ_CPF", cnpj, "AND formaAssinatura <> 'agenteInt'") = cnpj Then
                idAcordo = Localizar_Generico_na_tabela("ID", "acordos", "CNPJ_CPF", cnpj, "AND formaAssinatura <> 'agenteInt'")
            Else
                Dim txt As String
                If rb_Obrigatorio.Checked Then
                    txt = "Via Agente de Integração"
                Else
                    txt = "Contratação Direta"
                End If
                MsgBox("Não consta Acordo de Cooperação com esta empresa nesta modalidade, '" &
                    txt & "', ou o acordo está vencido. Mostra-se necessário cadastrar o Acordo para continuar o registro do TCE.", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)
                tb_CNPJ.Focus()
                tb_CNPJ.SelectAll()
                Exit Sub
            End If
            Dim dtAss As Date = Localizar_ID_na_tabela(idAcordo, "dtAssinatura", "acordos")
            Dim dtEnc As Date = Localizar_ID_na_tabela(idAcordo, "dtEncerramento", "acordos")
            lb_assinadoEm.Text = "Assinado em: " & Format(dtAss, "dd/MM/yyyy")
            ' A missing end date reads back as Date's default value. The label then stays exactly
            ' "Vigência até: ", the 14-character form that validarDatas treats as open-ended.
            If dtEnc = "01/01/0001" Then
                lb_vigenciaAte.Text = "Vigência até: "
            Else
                lb_vigenciaAte.Text = "Vigência até: " & Format(dtEnc, "dd/MM/yyyy")
            End If
            lb_assinadoEm.Visible = True
            lb_vigenciaAte.Visible = True
            tb_Razao.Text = Localizar_Generico_na_tabela("RazaoSocia", "empresas", "CNPJ_CPF", cnpj, "")
            gb_Estagio.Enabled = True
            gb_Seguradora.Enabled = True
            gb_Documentos.Enabled = True
            gb_Localizacao.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Runs only while lb_idTCE is 0. It resolves the insurer ID, derives the link type from
    ''' agenteInt and the obligatory option, and reloads the policy list.
    ''' </summary>
    Private Sub Cb_Companhia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_Companhia.SelectedIndexChanged
        If cb_Companhia.Text <> "" And lb_idTCE.Text = 0 Then
            idSeguradora = Localizar_Generico_na_tabela("id", "seguradoras", "seguradora", cb_Companhia.Text, "")
            lb_idSeguradora.Text = "ID Seguradora: " & idSeguradora
            If agenteInt = "00000000000000" And rb_Obrigatorio.Checked Then
                tipoVinculo = "própria"
            ElseIf agenteInt <> "00000000000000" Then
                tipoVinculo = "agente int"
            Else
                tipoVinculo = "emp concedente"
            End If
            Carregar_cbApolice(agenteInt, tipoVinculo)
            ' Carregar_cbApolice leaves nothing selected, so a single valid policy is picked here
            ' automatically.
            If cb_Apolice.Items.Count = 1 Then cb_Apolice.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Binds cb_Apolice to the policies with this agent CNPJ, the current idSeguradora and this
    ''' link type whose validity hasn't ended or has no end. Values go in as parameters; on an error
    ''' the message is shown and the list is left as it was.
    ''' </summary>
    Public Sub Carregar_cbApolice(CNPJ_agentInt As String, tipoDEvinculo As String)
        'busca a apolice no DB, deve ter a mesma seguradora, o mesmo agente integrador e estar vigente
        Try
            abrir()
            Dim comandoSQL As String = "SELECT * FROM apolices WHERE CNPJagenteInt = @cnpjAgente AND idSeguradora = @idSeguradora AND (vigenciaATE >= CURDATE() OR vigenciaATE IS NULL) AND tipoVinculo = @tipoVinculo "
            Dim Cmd As New MySqlCommand(comandoSQL, conexao)
            Cmd.Parameters.AddWithValue("@cnpjAgente", CNPJ_agentInt)
            Cmd.Parameters.AddWithValue("@idSeguradora", idSeguradora)
            Cmd.Parameters.AddWithValue("@tipoVinculo", tipoDEvinculo)
            Dim da As New MySqlDataAdapter(Cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            cb_Apolice.ValueMember = "ID"
            cb_Apolice.DisplayMember = "numApolice"
            cb_Apolice.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This line sits after the Try, so it runs whether filling succeeded or not. Clearing the
        ' selection afterwards stops the combo from showing the first row as chosen.
        conexao.Close()
        cb_Apolice.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Converting to Date fails for invalid text and jumps to erroMsg, which clears the box. A
    ''' valid date is rewritten as dd/MM/yyyy, then date order, validity and total duration are
    ''' rechecked.
    ''' </summary>
    Private Sub tb_dtInicio_Leave(sender As Object, e As EventArgs) Handles tb_dtInicio.Leave
        On Error GoTo erroMsg

        If tb_dtInicio.Text <> "" Then
            Dim data As Date = tb_dtInicio.Text
            tb_dtInicio.Text = Format(data, "dd/MM/yyyy")
            validarDatas()
            verificarTotalAnosDeEstagio()
        End If
        Exit Sub
erroMsg:
        MsgBox("O valor informado não é uma data válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_dtInicio.Clear()
        tb_dtInicio.Focus()
    End Sub

    Private Sub tb_dtTermino_Leave(sender As Object, e As EventArgs) Handles tb_dtTermino.Leave
        On Error GoTo erroMsg

        If tb_dtTermino.Text <> "" Then
            Dim data As Date = tb_dtTermino.Text
            tb_dtTermino.Text = Format(data, "dd/MM/yyyy")
            validarDatas()
            verificarTotalAnosDeEstagio()
            ' The end date also refreshes hrTCE, since HorasSemanaisDoTCE receives both date
            ' boxes.
            calculaHorasDoTCE()
        End If
        Exit Sub
erroMsg:
        MsgBox("O valor informado não é uma data válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_dtTermino.Clear()
        tb_dtTermino.Focus()
    End Sub

    ''' <summary>
    ''' Shared by the four time boxes through the late-bound sender. A valid time is rewritten as
    ''' HH:mm, so 8:30 becomes 08:30. Hours are recomputed even for a blank box, so clearing a time
    ''' updates the totals.
    ''' </summary>
    Private Sub tb_Horario_Leave(sender As Object, e As EventArgs) Handles tb_hrInicio.Leave, tb_hrIntervalInicio.Leave, tb_hrIntervalTermino.Leave, tb_hrTermino.Leave
        On Error GoTo erroMsg

        If sender.Text <> "" Then
            Dim hora As Date = sender.Text
            sender.Text = Format(hora, "HH:mm")
        End If
        calculaHorasDoTCE()
        Exit Sub
erroMsg:
        MsgBox("O valor informado não é um horário válido", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        sender.Clear()
        sender.Focus()
    End Sub

    ''' <summary>
    ''' The Integer conversion acts only as a numeric check. Text that can't convert jumps to
    ''' erroMsg, and the box is cleared before hours are recomputed.
    ''' </summary>
    Private Sub tb_Jornada_Leave(sender As Object, e As EventArgs) Handles tb_Jornada.Leave
        On Error GoTo erroMsg

        If tb_Jornada.Text <> "" Then
            Dim jornada As Integer = tb_Jornada.Text
        End If
        calculaHorasDoTCE()
        Exit Sub
erroMsg:
        MsgBox("O valor informado não é um número válido", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_Jornada.Clear()
        tb_Jornada.Focus()
    End Sub

End Class
