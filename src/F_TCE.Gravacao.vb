Imports MySql.Data.MySqlClient
Partial Public Class F_TCE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any failure in this handler jumps to erroNumero, including text that cannot be converted to
    ''' a number. On success the value is reformatted with two decimals and grouped thousands, using
    ''' the current culture's separators, so 1500 comes back with a thousands separator and ",00" or
    ''' ".00". If the stipend check then fails, focus returns with the text selected so it can be
    ''' retyped.
    ''' </summary>
    Private Sub tb_Bolsa_Leave(sender As Object, e As EventArgs) Handles tb_Bolsa.Leave
        On Error GoTo erroNumero
        If tb_Bolsa.Text <> "" Then
            Dim valor As Double
            valor = CType(tb_Bolsa.Text, Double)
            tb_Bolsa.Text = Format(valor, "#,###,###,##0.00")

            If Not verificaBolsaAuxilio() Then
                tb_Bolsa.Focus()
                tb_Bolsa.SelectAll()
            End If
        End If
        Exit Sub

erroNumero:
        MsgBox("O valor informado não é um número válido", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
        ' The field is emptied rather than left with bad text, so Bt_Gravar_Click's conversion of
        ' tb_Bolsa.Text never meets it.
        tb_Bolsa.Clear()
        tb_Bolsa.Focus()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only the non-obligatory type is checked. An obligatory internship always passes, even with
    ''' an empty stipend. For a non-obligatory one, an empty field or a value under 50 is refused
    ''' with the same message: 49.99 fails and 50 passes. The text is converted to a number for the
    ''' comparison.
    ''' </summary>
    Private Function verificaBolsaAuxilio() As Boolean
        If rb_NaoObrigatorio.Checked Then
            If tb_Bolsa.Text = "" Then
                MsgBox("Conforme o Art. 12 da Lei 11.788/08 (Lei do Estágio) todo estágio do tipo 'Não Obrigatório' deve ser remunerado.", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                Return False
            ElseIf tb_Bolsa.Text < 50 Then
                MsgBox("Conforme o Art. 12 da Lei 11.788/08 (Lei do Estágio) todo estágio do tipo 'Não Obrigatório' deve ser remunerado.", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' True also resets the internship type and the registration and disables the student and agent
    ''' groups, so the user starts over from the type buttons.
    ''' </summary>
    Private Sub Bt_limpar_Click(sender As Object, e As EventArgs) Handles bt_limpar.Click
        limpar(True)
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and the first failure stops the save: required fields, stipend,
    ''' dates, weekly hours, then the period rule. After that it resolves the insurer and policy
    ''' IDs, saves the student, then saves the term. The form is cleared only when GravarTCE reports
    ''' a save or an update.
    ''' </summary>
    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        ' hrTCE is read by VerificaJornadaSemanal and stored below, as in F_TCEnovo.
        calculaHorasDoTCE()
        ' Any one of start time, end time or weekly hours is enough; only all three empty is
        ' refused. Choosing an agent other than the institution also needs a name in cb_AgenteInt.
        If tb_Matricula.Text = "" Or tb_Periodo.Text = "" Or
            (Not rb_AgenteIES.Checked And Not rb_AgenteOutro.Checked) Or
            (rb_AgenteOutro.Checked And cb_AgenteInt.Text = "") Or
            tb_CNPJ.Text = "" Or
            tb_Super.Text = "" Or
            (Not rb_Obrigatorio.Checked And Not rb_NaoObrigatorio.Checked) Or
            tb_dtInicio.Text = "" Or
            tb_dtTermino.Text = "" Or
            cb_Companhia.Text = "" Or
            cb_Apolice.Text = "" Or
            (Not rb_Coordenador.Checked And Not rb_Aluno.Checked And Not rb_devolvido.Checked And Not rb_Arquivado.Checked) Or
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
                   "   - Localização da documentação de estágio",
                   vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
            Exit Sub

        ElseIf Not verificaBolsaAuxilio() Then
            ' There is no Exit Sub here, but the Else branch is skipped, so nothing is saved.
            tb_Bolsa.Focus()
            tb_Bolsa.SelectAll()

        ElseIf Not validarDatas() Then
            Exit Sub

        ElseIf Not VerificaJornadaSemanal(hrTCE) Then
            Exit Sub

        ElseIf Not verificarEstagioObrigatorio() Then
            Exit Sub

        Else
            Dim apol_tipoVinculo As String

            ' limpar sets the list-only style only for the "user" profile. In the editable style
            ' the insurer and policy may be typed by hand, so they are looked up by text and
            ' created when missing.
            If cb_Companhia.DropDownStyle = ComboBoxStyle.DropDown Then

                ' The required-field check guarantees one agent option and one type, so exactly
                ' one of these three branches sets the link type. The policy lookup below filters
                ' by it, so the same policy number can exist under different link types.
                If rb_AgenteOutro.Checked Then
                    apol_tipoVinculo = "agente int"
                ElseIf rb_AgenteIES.Checked And rb_NaoObrigatorio.Checked Then
                    apol_tipoVinculo = "emp concedente"
                ElseIf rb_AgenteIES.Checked And rb_Obrigatorio.Checked Then
                    apol_tipoVinculo = "própria"
                End If

                '   localizar id da seguradora cadastrada
                idSeguradora = Localizar_Generico_na_tabela("id", "seguradoras", "seguradora", cb_Companhia.Text, "")
                '   localizar o id da apolice cadastrada
                idApolice = Localizar_Generico_na_tabela("id", "apolices", "numApolice", cb_Apolice.Text, " AND idSeguradora = " & idSeguradora & " AND tipoVinculo = '" & apol_tipoVinculo & "'")
                ' A zero ID is treated as not found. The insurer is inserted under its upper-cased
                ' name and then read back by name to get its new ID.
                If idSeguradora = 0 Then
                    GravarSeguradora(idSeguradora, UCase(cb_Companhia.Text))
                    idSeguradora = Localizar_Generico_na_tabela("id", "seguradoras", "seguradora", cb_Companhia.Text, "")
                End If
                If idApolice = 0 Then
                    ' A hand-typed policy is stored with placeholder dates. Its ID is taken as the
                    ' highest ID in apolices, so this relies on the new row being the latest.
                    GravarApolice(idApolice, idSeguradora, cb_Apolice.Text, apol_tipoVinculo, "", "1900-01-01", "1900-01-01", My.Settings.UsuarioAtivo)
                    idApolice = ultimoRegistro("apolices", "ID")
                End If
            ElseIf cb_Apolice.SelectedValue IsNot Nothing Then
                ' In the list-only style the policy is the one picked from Carregar_cbApolice's list.
                idApolice = cb_Apolice.SelectedValue
            End If
            '   Grava dos dados do aluno
            GravarAluno(novoUsuario, tb_Matricula.Text, tb_Nome.Text, idCurso, tb_Email.Text, tb_Fone1.Text, tb_Fone2.Text)

            Dim dataInicio, dataTermino As Date
            ' Both dates are parsed with the current culture; validarDatas has already accepted
            ' them.
            dataInicio = CType(tb_dtInicio.Text, Date)
            dataTermino = CType(tb_dtTermino.Text, Date)

            ' Times leave tb_Horario_Leave as HH:mm, so ":00" adds the seconds, for example
            ' "08:30" becomes "08:30:00". An empty field is sent as midnight.
            Dim hrInicio, hrTermino, hrIntIni, hrIntFim, cnpj_agenteInt As String
            If tb_hrInicio.Text <> "" Then
                hrInicio = tb_hrInicio.Text & ":00"
            Else
                hrInicio = "00:00:00"
            End If
            If tb_hrIntervalInicio.Text <> "" Then
                hrIntIni = tb_hrIntervalInicio.Text & ":00"
            Else
                hrIntIni = "00:00:00"
            End If
            If tb_hrIntervalTermino.Text <> "" Then
                hrIntFim = tb_hrIntervalTermino.Text & ":00"
            Else
                hrIntFim = "00:00:00"
            End If
            If tb_hrTermino.Text <> "" Then
                hrTermino = tb_hrTermino.Text & ":00"
            Else
                hrTermino = "00:00:00"
            End If

            ' Fourteen zeros stands for "no agent", the same value limpar puts in agenteInt.
            ' Otherwise the agent's CNPJ is looked up by the name shown in the combo box.
            If rb_AgenteIES.Checked Then
                cnpj_agenteInt = "00000000000000"
            Else
                cnpj_agenteInt = Localizar_Generico_na_tabela("CNPJ_AgenteInt", "agentes", "AgenteInt", cb_AgenteInt.Text, "")
            End If

            ' The CNPJ is stored unmasked, the same form verificarTotalAnosDeEstagio compares with
            ' CNPJconcedente.
            Dim cnpj As String = RetiraMascaraCNPJ(tb_CNPJ.Text)

            Dim obg, tce, planAtiv, aditivo, relatorio, aproveit As Boolean
            If rb_Obrigatorio.Checked Then
                obg = True
            Else
                obg = False
            End If
            If cb_TCE.Checked Then
                tce = True
            Else
                tce = False
            End If
            If cb_PlanAtividades.Checked Then
                planAtiv = True
            Else
                planAtiv = False
            End If
            If cb_Aditivo.Checked Then
                aditivo = True
            Else
                aditivo = False
            End If
            If cb_Relatorio.Checked Then
                relatorio = True
            Else
                relatorio = False
            End If
            If cb_Aproveitamento.Checked Then
                aproveit = True
            Else
                aproveit = False
            End If

            ' The archived option is stored as "IES". The location is filled only from the archive
            ' boxes, and if both are checked "sala estagio" wins.
            Dim statusTCE, local_statusTCE As String
            If rb_Coordenador.Checked Then
                statusTCE = "coordenacao"
            ElseIf rb_Aluno.Checked Then
                statusTCE = "aluno"
            ElseIf rb_devolvido.Checked Then
                statusTCE = "devolvido"
            ElseIf rb_Arquivado.Checked Then
                statusTCE = "IES"
            End If

            If cb_ArquivadoStEstagio.Checked Then
                local_statusTCE = "sala estagio"
            ElseIf cb_ArquivadoSecretaria.Checked Then
                local_statusTCE = "secretaria"
            Else
                local_statusTCE = ""
            End If

            Dim idTCE, periodo As Integer
            Dim remunerado As Double
            ' limpar sets lb_idTCE to 0, so a term that was not loaded into the form is sent with
            ' ID 0.
            idTCE = lb_idTCE.Text

            periodo = CType(tb_Periodo.Text, Integer)

            ' An empty stipend can reach here only for an obligatory internship, because
            ' verificaBolsaAuxilio refuses it otherwise; it is stored as 0.
            If tb_Bolsa.Text = "" Then
                remunerado = 0
            Else
                remunerado = CType(tb_Bolsa.Text, Double)
            End If

            Dim resultado As String = GravarTCE(idTCE, tb_Matricula.Text, periodo, cnpj_agenteInt, cnpj, tb_Super.Text,
                                            tb_Conselho.Text, tb_FoneSuper1.Text, tb_FoneSuper2.Text, obg, dataInicio, dataTermino,
                                            hrInicio, hrIntIni, hrIntFim, hrTermino, hrTCE, remunerado, idApolice,
                                            tce, planAtiv, aditivo, relatorio, aproveit, statusTCE, local_statusTCE, My.Settings.UsuarioAtivo)

            ' Any result other than these two leaves every field as typed, so the user can try
            ' again.
            If resultado = "gravado" Then
                MsgBox("Termo de Compromisso de Estágio cadastrado com sucesso!", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
            ElseIf resultado = "alterado" Then
                MsgBox("Termo de Compromisso de Estágio alterado com sucesso!", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
            Else
                Exit Sub
            End If

            limpar(True)
        End If
    End Sub

    ''' <summary>
    ''' The mask is applied only when the text does not already start with "(". Leaving an already
    ''' formatted number again therefore leaves it unchanged. The three handlers below follow the
    ''' same rule.
    ''' </summary>
    Private Sub tb_Fone1_Leave(sender As Object, e As EventArgs) Handles tb_Fone1.Leave
        If tb_Fone1.Text <> "" Then
            If Mid(tb_Fone1.Text, 1, 1) <> "(" Then
                tb_Fone1.Text = ColocaMascaraTelefone(tb_Fone1.Text)
            End If
        End If
    End Sub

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
    ''' Only enabling is done here. Rb_Localizacao_CheckedChanged clears and disables the boxes when
    ''' another status is chosen, and limpar does the same on reset.
    ''' </summary>
    Private Sub Rb_Arquivado_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Arquivado.CheckedChanged
        If rb_Arquivado.Checked Then
            cb_ArquivadoSecretaria.Enabled = True
            cb_ArquivadoStEstagio.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the three non-archive statuses. sender is late-bound, so Checked is read
    ''' from whichever button changed, and only the newly checked one acts.
    ''' </summary>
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
    ''' Shared by the four time boxes. The text is parsed as a date and rewritten in 24-hour form,
    ''' so "8:30" becomes "08:30" and "2:30 PM" becomes "14:30". Text that cannot be parsed goes to
    ''' erroMsg, which clears and refocuses the box without recalculating the totals.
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
        MsgBox("O valor informado não é um horário válido", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
        sender.Clear()
        sender.Focus()
    End Sub

    Private Sub tb_Jornada_Leave(sender As Object, e As EventArgs) Handles tb_Jornada.Leave
        On Error GoTo erroMsg

        If tb_Jornada.Text <> "" Then
            ' The conversion only validates the text: "40" passes and "quarenta" jumps to erroMsg.
            ' The value itself is not kept.
            Dim jornada As Integer = tb_Jornada.Text
        End If
        calculaHorasDoTCE()
        Exit Sub
erroMsg:
        MsgBox("O valor informado não é um número válido", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
        tb_Jornada.Clear()
        tb_Jornada.Focus()
    End Sub

    ''' <summary>Jornada semanal do TCE (hrTCE), com os totais mostrados; a regra está em M_Funcoes.</summary>
    Private Sub calculaHorasDoTCE()
        ' hrTCE is a form-level field; Bt_Gravar_Click refreshes it and passes it to both
        ' VerificaJornadaSemanal and GravarTCE.
        hrTCE = HorasSemanaisDoTCE(tb_Jornada, tb_hrInicio, tb_hrIntervalInicio, tb_hrIntervalTermino, tb_hrTermino, tb_dtInicio, tb_dtTermino, lb_TotalHorasDia, lb_TotalHorasCtt)
    End Sub

    ''' <summary>
    ''' Os TCEs já gravados da matrícula digitada, menos o aberto em lb_idTCE: F_TCE não tem a grade
    ''' em que F_TCEnovo os carrega.
    ''' </summary>
    Private Function TcesDoAluno() As DataTable
        ' The term open in the form is excluded through lb_idTCE, which is 0 for a new term, so it
        ' is never counted against itself. Fill opens the shared connection if it is closed and
        ' closes it again afterward.
        TcesDoAluno = New DataTable
        Dim da As New MySqlDataAdapter("SELECT * FROM tces WHERE RA = @ra AND id <> @id", conexao)
        da.SelectCommand.Parameters.AddWithValue("@ra", tb_Matricula.Text)
        da.SelectCommand.Parameters.AddWithValue("@id", lb_idTCE.Text)
        da.Fill(TcesDoAluno)
    End Function

    ''' <summary>
    ''' Errors are skipped line by line, so a row that fails to convert or look up does not stop the
    ''' loop. The function totals the weekly hours of the student's terms still in force and warns
    ''' against the course limit for the chosen type.
    ''' </summary>
    Function verificarTotalHorasDeEstagio() As Boolean
        On Error Resume Next

        Dim strMensagem As String = "Aluno(a) estagiando em:"
        Dim msg As String = ""
        Dim totalHorasEstagioAnterior As Integer = 0
        For Each tce As DataRow In TcesDoAluno().Rows
            Dim dataFimEstagio As Date = tce("DtTermino")
            ' A term counts while its end date is today or later, because the day difference is
            ' then zero or less. A term that ended yesterday gives 1 and is skipped.
            If DateDiff(DateInterval.Day, dataFimEstagio, Now) <= 0 Then
                msg = msg & "   - " & tce("JornSemanal") & " h/sem em: " & Localizar_Generico_na_tabela("RazaoSocia", "empresas", "CNPJ_CPF", tce("CNPJconcedente"), "") & " (fim do contrato em : " & dataFimEstagio & ")" & vbNewLine
                totalHorasEstagioAnterior = totalHorasEstagioAnterior + tce("JornSemanal")
            End If
        Next

        Dim totalHorasCurso As Integer
        ' The limit comes from the course row for the chosen type, and 30 is used when the row
        ' holds 0. With no course or no type the limit stays 0, and no total can be below it.
        If idCurso > 0 And (rb_Obrigatorio.Checked Or rb_NaoObrigatorio.Checked) Then
            If rb_Obrigatorio.Checked Then
                totalHorasCurso = Localizar_ID_na_tabela(idCurso, "jorObrig", "cursos")
            Else
                totalHorasCurso = Localizar_ID_na_tabela(idCurso, "jorNaoObrig", "cursos")
            End If
            If totalHorasCurso = 0 Then totalHorasCurso = 30
        End If

        ' A message appears only when some term is in force. For example, 20 h/week in force
        ' against a 30 h limit asks whether to continue. At 30 h or more only the error is shown,
        ' unless the profile's setting allows two internships. Profiles other than admin and user
        ' get no dialog, so the function returns False.
        If msg <> "" Then
            msg = strMensagem & vbNewLine & msg & "   - TOTAL DE " & totalHorasEstagioAnterior & " h/sem" & vbNewLine & vbNewLine
            Dim resposta As DialogResult
            If totalHorasEstagioAnterior < totalHorasCurso Or (My.Settings.Perfil = "admin" And My.Settings.Admin_DoisEstágios) Or (My.Settings.Perfil = "user" And My.Settings.User_DoisEstagios) Then
                resposta = MessageBox.Show(msg & "DESEJA CONTINUAR?", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            ElseIf My.Settings.Perfil = "admin" Or My.Settings.Perfil = "user" Then
                resposta = MessageBox.Show(msg & "O ALUNO JÁ EXCEDEU O LIMITE DE HORAS.", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The agent group is enabled whatever the answer.
            gb_Agente.Enabled = True
            Return resposta = DialogResult.Yes
        End If
    End Function

    ''' <summary>
    ''' Days of the student's earlier terms at the same company are added to the days of this term.
    ''' For example, 400 earlier days plus 400 new days gives 800, which is over the limit.
    ''' </summary>
    Public Sub verificarTotalAnosDeEstagio()
        If tb_dtInicio.Text = "" Or tb_dtTermino.Text = "" Then Exit Sub
        Dim totalDeDias As Integer = 0
        ' Só os estágios anteriores do aluno na mesma empresa somam aos dois anos.
        If novoUsuario = "temCadastro" And tb_CNPJ.Text <> "" Then
            Dim CNPJ As String = RetiraMascaraCNPJ(tb_CNPJ.Text)
            For Each tce As DataRow In TcesDoAluno().Rows
                If tce("CNPJconcedente") = CNPJ Then totalDeDias = totalDeDias + DateDiff(DateInterval.Day, tce("DtInicio"), tce("DtTermino"))
            Next
        End If
        totalDeDias = totalDeDias + DateDiff(DateInterval.Day, CDate(tb_dtInicio.Text), CDate(tb_dtTermino.Text))
        Dim Result
        ' 731 days is two 365-day years plus one leap day; exactly 731 still passes.
        If totalDeDias > 731 Then
            If (My.Settings.Perfil = "admin" And My.Settings.Admin_MaisQ2anos = True) Or
                (My.Settings.Perfil = "user" And My.Settings.User_MaisQ2anos = True) Then
                Result = MessageBox.Show("Este Termo de Compromisso de estágio possui período superior a 2 anos ou o aluno possui estágio anterior nesta mesma empresa, o qual acrescido deste supera os dois anos preconizados pelo Art. 11 da Lei 11.788/08" & vbCrLf & vbCrLf &
                                         "APESAR DA ORIENTAÇÃO, DESEJA CONTINUAR?", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            ElseIf (My.Settings.Perfil = "admin" And My.Settings.Admin_MaisQ2anos = False) Or
                (My.Settings.Perfil = "user" And My.Settings.User_MaisQ2anos = False) Then
                Result = MessageBox.Show("Este Termo de Compromisso de estágio possui período superior a 2 anos ou o aluno possui estágio anterior nesta mesma empresa, o qual acrescido deste supera os dois anos preconizados pelo Art. 11 da Lei 11.788/08", My.Settings.NomeSistema_MsgBox, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End If
            ' Save stays disabled after No, or after the Stop message shown to profiles whose
            ' setting forbids going past two years.
            bt_Gravar.Enabled = Not (Result = DialogResult.No Or Result = DialogResult.OK)
        Else
            bt_Gravar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The course and both type flags are passed along with the hours, so the allowed weekly total
    ''' can depend on the course and the internship type.
    ''' </summary>
    Private Function VerificaJornadaSemanal(horas As Integer) As Boolean
        Return JornadaSemanalPermitida(horas, idCurso, rb_Obrigatorio.Checked, rb_NaoObrigatorio.Checked)
    End Function
End Class
