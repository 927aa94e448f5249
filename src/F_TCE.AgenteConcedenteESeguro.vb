Imports MySql.Data.MySqlClient

Partial Public Class F_TCE
    Inherits Form

#Region "Eventos"

    ''' <summary>
    ''' Writing a nonzero id loads that TCE for a change. Under Resume Next a failed lookup skips
    ''' only its own line, and a text that does not convert leaves tce at 0, so nothing loads.
    ''' </summary>
    Private Sub lb_idTCE_TextChanged(sender As Object, e As EventArgs) Handles lb_idTCE.TextChanged
        On Error Resume Next
        Dim tce As Integer = lb_idTCE.Text
        If tce <> 0 Then
            ' Each Localizar_ID_na_tabela call here takes the TCE id, the column and the table,
            ' and returns one stored value.
            If Localizar_ID_na_tabela(lb_idTCE.Text, "EstagioObrigatorio", "TCEs") = True Then
                rb_Obrigatorio.Checked = True
            Else
                rb_NaoObrigatorio.Checked = True
            End If
            tb_Periodo.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "semestre", "TCEs")
            Dim agente As String = Localizar_ID_na_tabela(lb_idTCE.Text, "CNPJagenteIntegracao", "TCEs")
            ' The agent option is set before the insurer and policy are loaded below, so the
            ' clearing done by the agent radio's CheckedChanged handler does not undo them. The
            ' IES marker checks rb_AgenteIES; any other CNPJ selects the agent by the name found
            ' in agentes.
            If agente = "00000000000000" Then
                rb_AgenteIES.Checked = True
            Else
                rb_AgenteOutro.Checked = True
                cb_AgenteInt.Text = Localizar_Generico_na_tabela("AgenteInt", "agentes", "CNPJ_AgenteInt", agente, "")
            End If

            ' When tb_CNPJ can take focus, moving focus to tb_Super below raises
            ' tb_CNPJ.LostFocus. That runs BuscarConcedente and validarDatas on the loaded CNPJ,
            ' filling razão and the agreement dates and enabling the groups.
            tb_CNPJ.Focus()
            tb_CNPJ.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "CNPJconcedente", "TCEs")

            tb_Super.Focus()
            tb_Super.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "supervisor", "TCEs")
            tb_FoneSuper1.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "foneSuper1", "TCEs")
            tb_FoneSuper2.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "foneSuper2", "TCEs")
            tb_Conselho.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "conselhoClasse", "TCEs")

            Dim vDtInicio As Date = Localizar_ID_na_tabela(lb_idTCE.Text, "DtInicio", "TCEs")
            Dim vDtFim As Date = Localizar_ID_na_tabela(lb_idTCE.Text, "DtTermino", "TCEs")
            Dim vNovoHrInicio As Date = Localizar_ID_na_tabela(lb_idTCE.Text, "HrInicio", "TCEs")
            Dim vHrIntervalInicio As Date = Localizar_ID_na_tabela(lb_idTCE.Text, "HrIntervalInicio", "TCEs")
            Dim vHrIntervalFim As Date = Localizar_ID_na_tabela(lb_idTCE.Text, "HrIntervalFim", "TCEs")
            Dim vNovoHrFim As Date = Localizar_ID_na_tabela(lb_idTCE.Text, "HrFim", "TCEs")
            tb_dtInicio.Text = Format(vDtInicio, "dd/MM/yyyy")
            tb_dtTermino.Text = Format(vDtFim, "dd/MM/yyyy")
            tb_hrInicio.Text = Format(vNovoHrInicio, "HH:mm")
            tb_hrIntervalInicio.Text = Format(vHrIntervalInicio, "HH:mm")
            tb_hrIntervalTermino.Text = Format(vHrIntervalFim, "HH:mm")
            tb_hrTermino.Text = Format(vNovoHrFim, "HH:mm")
            tb_Jornada.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "JornSemanal", "TCEs")

            ' Grouped with two decimals under the current culture: 1234.5 shows as "1,234.50", or
            ' "1.234,50" under pt-BR.
            Dim vNovoValorBolsa As Double = Localizar_ID_na_tabela(lb_idTCE.Text, "ValorBolsa", "TCEs")
            tb_Bolsa.Text = Format(vNovoValorBolsa, "#,###,###,##0.00")

            ' The TCE's own insurer and policy are shown as single items rather than the
            ' current-policy lists. Cb_Companhia_SelectedIndexChanged does nothing here, because
            ' lb_idTCE is not 0.
            cb_Companhia.Items.Clear()
            cb_Companhia.Text = ""
            ' The form-level idSeguradora set here is also what Carregar_cbApolice puts into its
            ' query.
            idSeguradora = Localizar_ID_na_tabela(Localizar_ID_na_tabela(lb_idTCE.Text, "Idapolice", "TCEs"), "idSeguradora", "apolices")
            lb_idSeguradora.Text = idSeguradora
            cb_Companhia.Items.Add(Localizar_ID_na_tabela(idSeguradora, "seguradora", "seguradoras"))
            cb_Companhia.SelectedIndex = 0

            cb_Apolice.Items.Clear()
            cb_Apolice.Text = ""
            idApolice = Localizar_ID_na_tabela(lb_idTCE.Text, "Idapolice", "TCEs")
            lb_idApolice.Text = idApolice
            cb_Apolice.Items.Add(Localizar_ID_na_tabela(idApolice, "numApolice", "apolices"))
            cb_Apolice.SelectedIndex = 0

            ' Each delivery flag maps straight onto its checkbox, both ways, so no checkbox keeps
            ' a state from a TCE loaded before.
            If Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaTCE", "TCEs") = True Then
                cb_TCE.Checked = True
            Else
                cb_TCE.Checked = False
            End If

            If Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaPA", "TCEs") = True Then
                cb_PlanAtividades.Checked = True
            Else
                cb_PlanAtividades.Checked = False
            End If

            If Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaTermAdtvo", "TCEs") = True Then
                cb_Aditivo.Checked = True
            Else
                cb_Aditivo.Checked = False
            End If

            If Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaRelatorio", "TCEs") = True Then
                cb_Relatorio.Checked = True
            Else
                cb_Relatorio.Checked = False
            End If

            If Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaAproveitamento", "TCEs") = True Then
                cb_Aproveitamento.Checked = True
            Else
                cb_Aproveitamento.Checked = False
            End If

            Dim vStaLocalizacao As String = Localizar_ID_na_tabela(lb_idTCE.Text, "StatusLocalizacao", "TCEs")
            ' A stored value outside these four cases leaves the location options as they were;
            ' the same holds for the file status below.
            Select Case vStaLocalizacao
                Case "coordenacao"
                    rb_Coordenador.Checked = True
                Case "aluno"
                    rb_Aluno.Checked = True
                Case "devolvido"
                    rb_devolvido.Checked = True
                Case "IES"
                    rb_Arquivado.Checked = True
            End Select

            Dim vStaArquivo As String = Localizar_ID_na_tabela(lb_idTCE.Text, "StatusArquivo", "TCEs")
            Select Case vStaArquivo
                Case "sala estagio"
                    cb_ArquivadoStEstagio.Checked = True
                Case "secretaria"
                    cb_ArquivadoSecretaria.Checked = True
            End Select

            ' funcaobotao and the alterar image put the save button into change mode.
            funcaobotao = "Alterar"
            bt_Gravar.BackgroundImage = My.Resources.botao_alterar

        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on uncheck, so work is done only when the option becomes checked.
    ''' The agent combo is disabled, the concedente group enabled and agenteInt set to the IES
    ''' marker. For an obrigatório TCE the "própria" insurers are loaded, and a single one is
    ''' selected.
    ''' </summary>
    Private Sub Rb_AgenteIES_CheckedChanged(sender As Object, e As EventArgs) Handles rb_AgenteIES.CheckedChanged
        If rb_AgenteIES.Checked Then
            cb_AgenteInt.SelectedIndex = -1
            cb_AgenteInt.Enabled = False
            gb_Concedente.Enabled = True
            agenteInt = "00000000000000"
            cb_Companhia.SelectedIndex = -1
            cb_Apolice.SelectedIndex = -1
            If rb_Obrigatorio.Checked = True Then
                Carregar_cbSeguradora(agenteInt, "própria")

                If cb_Companhia.Items.Count = 1 Then cb_Companhia.SelectedIndex = 0
            End If

            ' For the user profile, DropDown lets a new insurer or policy be typed, and
            ' DropDownList limits the choice to the list; the admin profile keeps whatever style
            ' it had.
            If My.MySettings.Default.Perfil = "user" And My.MySettings.Default.User_CadApoliceConced = True Then
                cb_Companhia.DropDownStyle = ComboBoxStyle.DropDown
                cb_Apolice.DropDownStyle = ComboBoxStyle.DropDown
            ElseIf My.MySettings.Default.Perfil = "user" And My.MySettings.Default.User_CadApoliceConced = False Then
                cb_Companhia.DropDownStyle = ComboBoxStyle.DropDownList
                cb_Apolice.DropDownStyle = ComboBoxStyle.DropDownList
            End If
        End If
    End Sub

    ''' <summary>
    ''' The concedente group stays disabled until an agent is chosen;
    ''' Cb_AgenteInt_SelectedIndexChanged enables it.
    ''' </summary>
    Private Sub Rb_AgenteOutro_CheckedChanged(sender As Object, e As EventArgs) Handles rb_AgenteOutro.CheckedChanged
        If rb_AgenteOutro.Checked Then
            cb_AgenteInt.Enabled = True
            gb_Concedente.Enabled = False

            cb_Companhia.SelectedIndex = -1
            cb_Apolice.SelectedIndex = -1

            If My.MySettings.Default.Perfil = "user" And My.MySettings.Default.User_CadApoliceAgInt = True Then
                cb_Companhia.DropDownStyle = ComboBoxStyle.DropDown
                cb_Apolice.DropDownStyle = ComboBoxStyle.DropDown
            ElseIf My.MySettings.Default.Perfil = "user" And My.MySettings.Default.User_CadApoliceAgInt = False Then
                cb_Companhia.DropDownStyle = ComboBoxStyle.DropDownList
                cb_Apolice.DropDownStyle = ComboBoxStyle.DropDownList
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the agent's name into its CNPJ and loads insurers only if that agent has a policy
    ''' still in force. The date is built from integers with no zero padding, e.g. year Y, month 3,
    ''' day 5 gives 'Y-3-5'. The concedente group is enabled either way.
    ''' </summary>
    Private Sub Cb_AgenteInt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_AgenteInt.SelectedIndexChanged
        If cb_AgenteInt.Text <> "" Then
            cb_Companhia.Items.Clear()
            cb_Companhia.SelectedIndex = -1
            cb_Apolice.SelectedIndex = -1

            agenteInt = Localizar_Generico_na_tabela("CNPJ_AgenteInt", "agentes", "AgenteInt", cb_AgenteInt.Text, "")
            Dim diaA As Integer = Format(Now, "dd")
            Dim mesA As Integer = Format(Now, "MM")
            Dim anoA As Integer = Format(Now, "yyyy")
            Dim apoliceVigente As String = Localizar_Generico_na_tabela("id", "apolices", "CNPJagenteInt", agenteInt, "AND (vigenciaATE >= '" & anoA & "-" & mesA & "-" & diaA & "' OR vigenciaATE IS NULL) ")

            If apoliceVigente <> "" Then
                Carregar_cbSeguradora(agenteInt, "agente int")
                If cb_Companhia.Items.Count = 1 Then cb_Companhia.SelectedIndex = 0
            End If
            gb_Concedente.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Walks policy ids from 1 up to the bound given by ultimoRegistro. Each id whose policy is in
    ''' force, has the given vínculo and belongs to the given agent CNPJ adds its insurer's name. An
    ''' insurer with two matching policies is added twice, and ids with no row are skipped. If the
    ''' bound is 0, the list stays empty.
    ''' </summary>
    Public Sub Carregar_cbSeguradora(CNPJ_agentInt As String, tipoDEvinculo As String)
        On Error Resume Next
        'quando é agenteIES, o CNPJagenteInt é 00000000000000 padrão criado para informar obrigatoriedade do estágio
        cb_Companhia.Items.Clear()
        Dim x As Integer = 1
        Dim i As Integer = ultimoRegistro("apolices", "ID")
        Dim diaAtual As Integer = Format(Now, "dd")
        Dim mesAtual As Integer = Format(Now, "MM")
        Dim anoAtual As Integer = Format(Now, "yyyy")
        While Not x > i
            If Localizar_Generico_na_tabela("CNPJagenteInt", "`renvero_SetorEstagioCALRIRIO`.`apolices`", "id", x, "AND (vigenciaATE >= '" & anoAtual & "-" & mesAtual & "-" & diaAtual & "' OR vigenciaATE IS NULL) AND tipoVinculo = '" & tipoDEvinculo & "' ") = CNPJ_agentInt Then
                cb_Companhia.Items.Add(Localizar_ID_na_tabela(Localizar_Generico_na_tabela("idSeguradora", "`renvero_SetorEstagioCALRIRIO`.`apolices`", "id", x, ""), "seguradora", "seguradoras"))
            End If
            x += 1
        End While
    End Sub

    ''' <summary>
    ''' Runs only for a new TCE (lb_idTCE 0). The vínculo follows the agent: the IES marker with
    ''' obrigatório gives "própria", any other agent gives "agente int", and the IES marker without
    ''' obrigatório gives "emp concedente". A single matching policy is then selected.
    ''' </summary>
    Private Sub Cb_Companhia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_Companhia.SelectedIndexChanged
        If cb_Companhia.Text <> "" And lb_idTCE.Text = 0 Then
            idSeguradora = Localizar_Generico_na_tabela("id", "seguradoras", "seguradora", cb_Companhia.Text, "")
            lb_idSeguradora.Text = idSeguradora
            If agenteInt = "00000000000000" And rb_Obrigatorio.Checked Then
                tipoVinculo = "própria"
            ElseIf agenteInt <> "00000000000000" Then
                tipoVinculo = "agente int"
            Else
                tipoVinculo = "emp concedente"
            End If
            Carregar_cbApolice(agenteInt, tipoVinculo)
            If cb_Apolice.Items.Count = 1 Then cb_Apolice.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Binds the policies of idSeguradora that match the agent CNPJ and vínculo and are in force,
    ''' with ID as the value and numApolice shown. Selection is reset after binding, so the caller
    ''' decides whether to select the only item.
    ''' </summary>
    Public Sub Carregar_cbApolice(CNPJ_agentInt As String, tipoDEvinculo As String)
        'busca a apolice no DB, deve ter a mesma seguradora, o mesmo agente integrador e estar vigente
        Dim diaA As Integer = Format(Now, "dd")
        Dim mesA As Integer = Format(Now, "MM")
        Dim anoA As Integer = Format(Now, "yyyy")
        Try
            abrir()
            Dim comandoSQL As String = "SELECT * FROM apolices WHERE CNPJagenteInt = @cnpjAgente AND idSeguradora = " & idSeguradora & " AND (vigenciaATE >= '" & anoA & "-" & mesA & "-" & diaA & "' OR vigenciaATE IS NULL) AND tipoVinculo = @tipoVinculo "

            Dim Cmd As New MySqlCommand(comandoSQL, conexao)
            Cmd.Parameters.AddWithValue("@cnpjAgente", CNPJ_agentInt)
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
        conexao.Close()
        cb_Apolice.SelectedIndex = -1

    End Sub

    Private Sub tb_Matricula_Enter(sender As Object, e As EventArgs) Handles tb_Matricula.Enter
        limpar(False)
    End Sub

    ''' <summary>
    ''' The agreement is checked first, so lb_vigenciaAte is current when validarDatas compares the
    ''' end date with it.
    ''' </summary>
    Private Sub tb_CNPJ_LostFocus(sender As Object, e As EventArgs) Handles tb_CNPJ.LostFocus
        BuscarConcedente()
        validarDatas()
    End Sub

    ''' <summary>
    ''' Leaving bt_acordo repeats the agreement check for the CNPJ in the box.
    ''' </summary>
    Private Sub bt_acordo_LostFocus(sender As Object, e As EventArgs) Handles bt_acordo.LostFocus
        BuscarConcedente()
    End Sub

    ''' <summary>
    ''' Unmasks and validates the number the same way F_Acordo does, then searches for an agreement
    ''' in the chosen modality. With an agent, the agreement's formaAssinatura must be 'agenteInt';
    ''' with the IES, any other form counts. A match shows the signing and end dates, fills razão
    ''' and enables the four groups. No match leaves focus and selection on the CNPJ.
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
            Dim dtAss As Date
            Dim dtEnc As Date

            If rb_AgenteOutro.Checked And Localizar_Generico_na_tabela("CNPJ_CPF", "acordos", "CNPJ_CPF", cnpj, "AND formaAssinatura = 'agenteInt'") = cnpj Then
                Dim idAcordo As Integer = Localizar_Generico_na_tabela("ID", "acordos", "CNPJ_CPF", cnpj, "AND formaAssinatura = 'agenteInt'")
                dtAss = Localizar_ID_na_tabela(idAcordo, "dtAssinatura", "acordos")
                dtEnc = Localizar_ID_na_tabela(idAcordo, "dtEncerramento", "acordos")
                lb_assinadoEm.Text = "Assinado em: " & Format(dtAss, "dd/MM/yyyy")
                ' When the end-date lookup does not yield a date, Resume Next leaves dtEnc at
                ' Date's default value, and the label then ends right after "Vigência até: ".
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

            ElseIf rb_AgenteIES.Checked And Localizar_Generico_na_tabela("CNPJ_CPF", "acordos", "CNPJ_CPF", cnpj, "AND formaAssinatura <> 'agenteInt'") = cnpj Then
                Dim idAcordo As Integer = Localizar_Generico_na_tabela("ID", "acordos", "CNPJ_CPF", cnpj, "AND formaAssinatura <> 'agenteInt'")
                dtAss = Localizar_ID_na_tabela(idAcordo, "dtAssinatura", "acordos")
                dtEnc = Localizar_ID_na_tabela(idAcordo, "dtEncerramento", "acordos")
                lb_assinadoEm.Text = "Assinado em: " & Format(dtAss, "dd/MM/yyyy")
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
            Else
                Dim txt As String
                If rb_Obrigatorio.Checked Then
                    txt = "Via Agente de Integração"
                Else
                    txt = "Contratação Direta"
                End If
                MsgBox("Não consta Acordo de Cooperação com esta empresa nesta modalidade, '" &
                    txt & "', ou o acordo está vencido. Mostra-se necessário cadastrar o Acordo para continuar o registro do TCE.", MsgBoxStyle.Information, My.MySettings.Default.NomeSistema_MsgBox)
                tb_CNPJ.Focus()
                tb_CNPJ.SelectAll()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Normalizes the start date, checks it against the end date and the agreement, and then runs
    ''' verificarTotalAnosDeEstagio. Text that cannot convert is cleared and keeps the focus.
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
        MsgBox("O valor informado não é uma data válida", MsgBoxStyle.Critical, My.MySettings.Default.NomeSistema_MsgBox)
        tb_dtInicio.Clear()
        tb_dtInicio.Focus()
    End Sub

    ''' <summary>
    ''' Same as the start-date box, applied to the end date.
    ''' </summary>
    Private Sub tb_dtTermino_Leave(sender As Object, e As EventArgs) Handles tb_dtTermino.Leave
        On Error GoTo erroMsg

        If tb_dtTermino.Text <> "" Then

            Dim data As Date = tb_dtTermino.Text
            tb_dtTermino.Text = Format(data, "dd/MM/yyyy")
            validarDatas()

            verificarTotalAnosDeEstagio()
        End If
        Exit Sub
erroMsg:
        MsgBox("O valor informado não é uma data válida", MsgBoxStyle.Critical, My.MySettings.Default.NomeSistema_MsgBox)
        tb_dtTermino.Clear()
        tb_dtTermino.Focus()
    End Sub

    ''' <summary>
    ''' An end date before the start date returns False at once. Otherwise the result comes from the
    ''' agreement check below, which can override the True set here.
    ''' </summary>
    Private Function validarDatas() As Boolean
        'validando se a data de termine é posterior a data de inicio de estagio

        If tb_dtInicio.Text <> "" And tb_dtTermino.Text <> "" Then
            Dim inicio As Date = tb_dtInicio.Text
            Dim encerramento As Date = tb_dtTermino.Text
            If encerramento < inicio Then
                MsgBox("Falha no lançamento da data de encerramento do Termo de Compromisso de Estágio!" & vbNewLine & " A data de encerramento não pode ser anterior à data de início do Contrato.", vbCritical + vbOKOnly, My.MySettings.Default.NomeSistema_MsgBox)
                tb_dtTermino.Focus()
                tb_dtTermino.SelectAll()
                Return False
            Else
                validarDatas = True
            End If
        End If

        'validando se a data de termino é posterior à vigenciaAte do acordo

        If Len(lb_vigenciaAte.Text) > 14 And tb_dtTermino.Text <> "" Then
            Dim encerramento As Date = tb_dtTermino.Text
            Dim vigencia As Date = Mid(lb_vigenciaAte.Text, 15, 10)
            If encerramento > vigencia Then
                MsgBox("Falha no lançamento da data de encerramento do Termo de Compromisso de Estágio!" & vbNewLine & " A data de encerramento não pode ser posterior à data de finalização do ACORDO DE COOPERAÇÃO, não será possível gravar este registro caso não seja atualizada uma das datas.", vbCritical + vbOKOnly, My.MySettings.Default.NomeSistema_MsgBox)
                Return False
            Else
                Return True
            End If

        ElseIf Len(lb_vigenciaAte.Text) = 14 And tb_dtTermino.Text <> "" Then
            Return True
        End If


        ' Reached when the end date is empty or lb_vigenciaAte is shorter than 14 characters, e.g.
        ' before any agreement is shown.
        Return False
    End Function


#End Region


End Class
