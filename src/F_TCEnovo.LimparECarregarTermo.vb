' Resets and fills a form for one record of the tces table, and fills the insurer and policy
' combos from the chosen integration agent. limpar blanks every control and the shared fields
' agenteInt, idApolice, idSeguradora and idCurso. Writing a nonzero id into lb_idTCE makes its
' TextChanged handler load the record one column at a time and switch bt_Gravar to alter mode.
' Checking an agent radio or picking an agent calls Carregar_cbSeguradora, which filters policies
' by link type, agent CNPJ and validity. The obligatory radios must be set before the agent radio,
' because the IES branch reads rb_Obrigatorio to choose the link type.
Imports MySql.Data.MySqlClient
Imports NovoEstagio.M_Funcoes
Partial Public Class F_TCEnovo
    Inherits Form

    ''' <summary>
    ''' When recomecar is True it also clears the student fields and locks gb_Aluno and gb_Agente;
    ''' otherwise only the record part of the form is reset, so the same student can start another
    ''' term.
    ''' </summary>
    Public Sub limpar(ByVal recomecar As Boolean) 'oled sub "limparForm()" na module 1

        ' Any statement that throws is skipped and the next one runs, so one failing reset does
        ' not stop the rest of the form from being cleared.
        On Error Resume Next

        If recomecar = True Then
            rb_Obrigatorio.Checked = False
            rb_NaoObrigatorio.Checked = False
            tb_Matricula.Clear()
            gb_Aluno.Enabled = False 'até dar enter no campo matricula 
            gb_Agente.Enabled = False 'até criar alguma opção para este groupBox
        End If

        novoUsuario = "novo"
        ' Fourteen zeros is the CNPJ value this code treats as "no external agent", meaning the
        ' institution itself; Rb_AgenteIES_CheckedChanged and the loader compare against the same
        ' string.
        agenteInt = "00000000000000"
        idApolice = 0
        idSeguradora = 0
        idCurso = 0
        lb_idApolice.Text = "ID Apólice: " & idApolice
        lb_idSeguradora.Text = "ID Seguradora: " & idSeguradora
        lb_idCurso.Text = "ID Curso: " & idCurso
        ' Setting the label raises lb_idTCE_TextChanged whenever the text actually changes, but
        ' the handler does nothing for id 0, so clearing never loads a record.
        lb_idTCE.Text = 0
        lb_totalRegistros.Text = "Total de Registros : " 'obs.: o valor é atualizado em carregaDataGrid()
        DataGridView1.DataSource = Nothing
        bt_Anteriores.Enabled = False 'até criar alguma opção para este botão

        cb_Curso.SelectedIndex = -1 ' Tag = NomeTabela; AccessibleName = NomeCampo ; AccessibleDescription = NomeCampoTextoFinal
        tb_Nome.Clear()
        tb_Email.Clear()
        tb_Fone1.Clear()
        tb_Fone2.Clear()
        tb_Periodo.Clear()

        'estágio    
        rb_AgenteIES.Checked = False  '00000000000000
        ' Unchecking the agent radios raises their CheckedChanged handlers, but both handlers act
        ' only when Checked is True, so no insurer list is loaded here.
        rb_AgenteOutro.Checked = False
        cb_AgenteInt.SelectedIndex = -1
        cb_AgenteInt.Enabled = False
        tb_CNPJ.Clear()
        lb_assinadoEm.Text = "Assinado em: "
        lb_vigenciaAte.Text = "Vigência até: "
        lb_assinadoEm.Visible = False
        lb_vigenciaAte.Visible = False
        tb_Razao.Clear()   ' tces - CNPJconcedente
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

        lb_TotalHorasDia.Visible = False 'aparece ao sair da caixa Jornada
        lb_TotalHorasDia.Text = "Total Horas do TCE:    0 hs"
        lb_TotalHorasCtt.Visible = False 'aparece ao sair da caixa Data      Termino
        lb_TotalHorasCtt.Text = "Total de Horas a Integralizar:    0 hs"

        'seguradora     
        cb_Apolice.Text = ""   ' tces - Idapolice
        cb_Apolice.SelectedIndex = -1
        cb_Apolice.DataSource = Nothing ' the list Carregar_cbApolice binds goes too
        If cb_Apolice.Items.Count <> 0 Then cb_Apolice.Items.Clear() 'atenção: o RESET também remove os itens do ComboBox
        cb_Companhia.Text = "" '     tces - IdSeguradora   
        cb_Companhia.SelectedIndex = -1   '-1 representa Vazio (nenhum index selecionado) 
        If cb_Companhia.Items.Count <> 0 Then cb_Companhia.Items.Clear()

        ' The "user" profile gets list-only combos, so typing a new insurer or policy is blocked
        ' until a radio handler grants it through the User_CadApolice settings.
        If My.Settings.Perfil = "user" Then
            cb_Companhia.DropDownStyle = ComboBoxStyle.DropDownList
            cb_Apolice.DropDownStyle = ComboBoxStyle.DropDownList
        End If

        'controles     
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

        ' The groups stay disabled until an agent choice or a record load enables them, which
        ' keeps the user from filling the term before its context is known.
        gb_Concedente.Enabled = False
        gb_Estagio.Enabled = False
        gb_Seguradora.Enabled = False
        gb_Documentos.Enabled = False
        gb_Localizacao.Enabled = False

        ' Puts the save button back into its "new record" look; lb_idTCE_TextChanged switches it
        ' to the alter image.
        bt_Gravar.BackgroundImage = My.Resources.Resources.botao_gravar

    End Sub

    ''' <summary>
    ''' Opens F_Pesquisar as an MDI child of F_Principal under a history title; limpar leaves this
    ''' button disabled.
    ''' </summary>
    Private Sub Bt_Anteriores_Click(sender As Object, e As EventArgs) Handles bt_Anteriores.Click
        F_Pesquisar.MdiParent = F_Principal
        F_Pesquisar.Text = "Histórico de  Estágios"
        F_Pesquisar.Show()
    End Sub

    ''' <summary>
    ''' Fills every control from the tces row whose id is in lb_idTCE, with a separate
    ''' Localizar_ID_na_tabela call per column; the blocks run top to bottom because radio changes
    ''' made early raise handlers whose effects later blocks overwrite.
    ''' </summary>
    Private Sub lb_idTCE_TextChanged(sender As Object, e As EventArgs) Handles lb_idTCE.TextChanged
        'testado nesta ordem pois se consulta por algumas descrições podem apresentarem nomes iguais na mesma tabela, então pode trazer resultados defasados de outros registros 
        'todos os dados so conteúdo devem vir antes de carregacbx…
        ' agora guardo o valor de certos campos em variaveis PRIVATEs da sub.
        On Error Resume Next
        ' If the label text is not numeric the conversion throws, Resume Next skips the
        ' assignment, codTCE stays 0 and nothing is loaded.
        Dim codTCE As Integer = lb_idTCE.Text
        Dim retornoSQLstr As String
        Dim retornoSQLbool As Boolean
        Dim dtINI_ As DateTime
        Dim dtFIM_ As DateTime
        Dim HrINI_ As DateTime
        Dim HrFIM_ As DateTime
        Dim HrInterINI_ As DateTime
        Dim HrInterFIM_ As DateTime
        Dim vlBolsa_ As Double

        If codTCE <> 0 Then
            'DADOS BASICOS
            'Obrigatorio
            retornoSQLbool = Localizar_ID_na_tabela(codTCE, "EstagioObrigatorio", "tces")
            ' The returned column value is implicitly converted to Boolean, so any nonzero value
            ' marks the term as obligatory. This must come before the agent radio, whose IES
            ' handler reads rb_Obrigatorio.
            If retornoSQLbool Then
                rb_Obrigatorio.Checked = True
            Else
                rb_NaoObrigatorio.Checked = True
            End If

            ' Writes back the parsed integer; TextChanged fires again only if this text differs
            ' from the current one, for example "012" becoming "12".
            lb_idTCE.Text = codTCE
            'Periodo letivo
            tb_Periodo.Text = Localizar_ID_na_tabela(codTCE, "semestre", "tces")

            'Agente Integração
            retornoSQLstr = Localizar_ID_na_tabela(codTCE, "CNPJagenteIntegracao", "tces")
            'condição if necessita de ajuste para cb_AgenteInt.SelectedIndexChanged no modo alterar
            If retornoSQLstr = "00000000000000" Then
                ' Checking this raises Rb_AgenteIES_CheckedChanged, which clears and reloads the
                ' insurer combo; the Seguradora block below then replaces that list with this
                ' record's own insurer.
                rb_AgenteIES.Checked = True
                'cb_AgenteInt.SelectedValue ao sair da funçã se verá se nenhuma opção está selecionada, ou seja, seja 00000000000000
            Else
                ' Rb_AgenteOutro_CheckedChanged enables cb_AgenteInt first. The agent name is then
                ' found by CNPJ, and if that text selects an item,
                ' Cb_AgenteInt_SelectedIndexChanged also loads insurers, again overwritten further
                ' down.
                rb_AgenteOutro.Checked = True
                ' este trecho para atribuir Indexchanged somente as alterações, não em todos os carregamentos de imformações.
                cb_AgenteInt.Text = Localizar_Generico_na_tabela("AgenteInt", "agentes", "CNPJ_AgenteInt", retornoSQLstr, "")
            End If
            'Estágio
            tb_CNPJ.Focus()
            ' Focus is given before filling and then moved to tb_Super, so tb_CNPJ raises its
            ' leave-type events after it holds the loaded CNPJ; Focus has no effect on a box that
            ' cannot take focus.
            tb_CNPJ.Text = Localizar_ID_na_tabela(codTCE, "CNPJconcedente", "tces")
            tb_Super.Focus()
            tb_Super.Text = Localizar_ID_na_tabela(codTCE, "supervisor", "tces")

            tb_FoneSuper1.Text = Localizar_ID_na_tabela(codTCE, "foneSuper1", "tces")
            tb_FoneSuper2.Text = Localizar_ID_na_tabela(codTCE, "foneSuper2", "tces")
            tb_Conselho.Text = Localizar_ID_na_tabela(codTCE, "conselhoClasse", "tces")

            ' If a column cannot be converted to DateTime the assignment is skipped and the
            ' variable keeps its default, so the box would show 01/01/0001 or 00:00.
            dtINI_ = Localizar_ID_na_tabela(codTCE, "DtInicio", "tces") 'DtInicio
            dtFIM_ = Localizar_ID_na_tabela(codTCE, "DtTermino", "tces") 'DtTermino
            HrINI_ = Localizar_ID_na_tabela(codTCE, "HrInicio", "tces") ' HrInicio
            HrInterINI_ = Localizar_ID_na_tabela(codTCE, "HrIntervalInicio", "tces")
            HrInterFIM_ = Localizar_ID_na_tabela(codTCE, "HrIntervalFim", "tces")
            HrFIM_ = Localizar_ID_na_tabela(codTCE, "HrFim", "tces") ' HrFim

            tb_dtInicio.Text = Format(dtINI_, "dd/MM/yyyy")
            tb_dtTermino.Text = Format(dtFIM_, "dd/MM/yyyy")
            tb_hrInicio.Text = Format(HrINI_, "HH:mm")
            tb_hrIntervalInicio.Text = Format(HrInterINI_, "HH:mm")
            tb_hrIntervalTermino.Text = Format(HrInterFIM_, "HH:mm")
            tb_hrTermino.Text = Format(HrFIM_, "HH:mm")

            tb_Jornada.Text = Localizar_ID_na_tabela(codTCE, "JornSemanal", "tces") 'JornSemanal INT(3)

            vlBolsa_ = Localizar_ID_na_tabela(codTCE, "ValorBolsa", "tces") 'ValorBolsa DOUBLE(10,2)
            ' Format follows the current culture: a ValorBolsa of 1234.5 shows as "1.234,50" under
            ' pt-BR or "1,234.50" under en-US, and 0 shows with two decimals.
            tb_Bolsa.Text = Format(vlBolsa_, "#,###,###,##0.00")

            'Seguradora
            cb_Companhia.Items.Clear()
            cb_Companhia.Text = ""
            'ajustar pq contém mais de 1 ID para  seguradora
            idSeguradora = Localizar_ID_na_tabela(Localizar_ID_na_tabela(codTCE, "Idapolice", "tces"), "idSeguradora", "apolices") 'Idapolice
            lb_idSeguradora.Text = "ID Seguradora: " & idSeguradora
            ' The combo gets exactly one item, the insurer name of this record, so index 0 below
            ' always picks it.
            cb_Companhia.Items.Add(Localizar_ID_na_tabela(idSeguradora, "seguradora", "seguradoras"))
            cb_Companhia.SelectedIndex = 0

            'se cb_Companhia.Text =  0  aventar apolice ou seguradora maior que 65535, mude para BIGINT

            cb_Apolice.Items.Clear()
            cb_Apolice.Text = ""
            ' The same Idapolice is read again to keep idApolice, which other code in the class
            ' reads as shared state.
            idApolice = Localizar_ID_na_tabela(codTCE, "Idapolice", "tces") 'Idapolice
            lb_idApolice.Text = "ID Apólice: " & idApolice
            cb_Apolice.Items.Add(Localizar_ID_na_tabela(idApolice, "numApolice", "apolices"))
            cb_Apolice.SelectedIndex = 0

            'Controles
            retornoSQLbool = Localizar_ID_na_tabela(codTCE, "EntregaTCE", "tces") 'EntregaTCE TINYINT boolean
            ' Both branches assign explicitly so a box left checked by an earlier record is
            ' cleared when this handler runs without limpar.
            If retornoSQLbool Then
                cb_TCE.Checked = True
            Else
                cb_TCE.Checked = False
            End If

            retornoSQLbool = Localizar_ID_na_tabela(codTCE, "EntregaPA", "tces") 'EntregaPA TINYINT boolean
            If retornoSQLbool Then
                cb_PlanAtividades.Checked = True
            Else
                cb_PlanAtividades.Checked = False
            End If

            retornoSQLbool = Localizar_ID_na_tabela(codTCE, "EntregaTermAdtvo", "tces") 'EntregaTermAdtvo TINYINT boolean
            If retornoSQLbool Then
                cb_Aditivo.Checked = True
            Else
                cb_Aditivo.Checked = False
            End If

            retornoSQLbool = Localizar_ID_na_tabela(codTCE, "EntregaRelatorio", "tces") 'EntregaRelatorio TINYINT boolean
            If retornoSQLbool Then
                cb_Relatorio.Checked = True
            Else
                cb_Relatorio.Checked = False
            End If

            retornoSQLbool = Localizar_ID_na_tabela(codTCE, "EntregaAproveitamento", "tces") 'EntregaAproveitamento TINYINT boolean
            If retornoSQLbool Then
                cb_Aproveitamento.Checked = True
            Else
                cb_Aproveitamento.Checked = False
            End If

            'LOCALIZAÇÃO ATUAL ESTÁGIO
            retornoSQLstr = Localizar_ID_na_tabela(codTCE, "StatusLocalizacao", "tces")
            ' Only these four text values map to a radio; any other value leaves the location
            ' radios as they were.
            If retornoSQLstr = "coordenacao" Then
                rb_Coordenador.Checked = True
            ElseIf retornoSQLstr = "aluno" Then
                rb_Aluno.Checked = True
            ElseIf retornoSQLstr = "devolvido" Then
                rb_devolvido.Checked = True
            ElseIf retornoSQLstr = "IES" Then
                rb_Arquivado.Checked = True
            End If

            'ESTADO ATUAL ESTÁGIO
            retornoSQLstr = Localizar_ID_na_tabela(codTCE, "StatusArquivo", "tces")
            ' Only two values tick a box; any other value leaves both archive checkboxes
            ' unchanged.
            If retornoSQLstr = "sala estagio" Then
                cb_ArquivadoStEstagio.Checked = True 'bloqueia estado arquivado//
            ElseIf retornoSQLstr = "secretaria" Then
                cb_ArquivadoSecretaria.Checked = True 'bloqueia estado arquivado//
            End If

            ' funcaobotao tells the save logic that the form now holds an existing record to
            ' update rather than insert.
            funcaobotao = "Alterar"
            bt_Gravar.BackgroundImage = My.Resources.Resources.botao_alterar

        End If 'chave do if inicial
    End Sub

    ''' <summary>
    ''' Does the same load as lb_idTCE_TextChanged but is attached to no event, so it runs only when
    ''' called, and every lookup receives lb_idTCE.Text itself instead of the parsed integer.
    ''' </summary>
    Public Sub lb_idTCE_TextChanged_Old() 'blocos de códigos sempre enviado para as extremidades (do bloco principal) os trechos de codigos menos importantes
        On Error Resume Next

        Dim codTCE As Integer = lb_idTCE.Text
        Dim retornoSQLstr As String
        Dim retornoSQLbool As Boolean
        Dim dtINI_ As DateTime
        Dim dtFIM_ As DateTime
        Dim HrINI_ As DateTime
        Dim HrFIM_ As DateTime
        Dim HrInterINI_ As DateTime
        Dim HrInterFIM_ As DateTime
        Dim vlBolsa_ As Double

        If codTCE <> 0 Then
            'Obrigatorio
            retornoSQLbool = Localizar_ID_na_tabela(lb_idTCE.Text, "EstagioObrigatorio", "tces")
            If retornoSQLbool Then
                rb_Obrigatorio.Checked = True
            Else
                rb_NaoObrigatorio.Checked = True
            End If
            'Periodo letivo
            tb_Periodo.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "semestre", "tces")
            'Agente Integração
            retornoSQLstr = Localizar_ID_na_tabela(lb_idTCE.Text, "CNPJagenteIntegracao", "tces")
            'condição if desnecessaria para cb_AgenteInt.SelectedIndexChanged no modo alterar
            If retornoSQLstr = "00000000000000" Then
                rb_AgenteIES.Checked = True
            Else
                rb_AgenteOutro.Checked = True
                cb_AgenteInt.Text = Localizar_Generico_na_tabela("AgenteInt", "agentes", "CNPJ_AgenteInt", retornoSQLstr, "")
            End If

            'Estágio
            tb_CNPJ.Focus()
            tb_CNPJ.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "CNPJconcedente", "tces")
            tb_Super.Focus()
            tb_Super.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "supervisor", "tces")
            tb_FoneSuper1.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "foneSuper1", "tces")
            tb_FoneSuper2.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "foneSuper2", "tces")
            tb_Conselho.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "conselhoClasse", "tces")

            dtINI_ = Localizar_ID_na_tabela(lb_idTCE.Text, "DtInicio", "tces") 'DtInicio
            dtFIM_ = Localizar_ID_na_tabela(lb_idTCE.Text, "DtTermino", "tces") 'DtTermino
            HrINI_ = Localizar_ID_na_tabela(lb_idTCE.Text, "HrInicio", "tces") ' HrInicio
            HrInterINI_ = Localizar_ID_na_tabela(lb_idTCE.Text, "HrIntervalInicio", "tces")
            HrInterFIM_ = Localizar_ID_na_tabela(lb_idTCE.Text, "HrIntervalFim", "tces")
            HrFIM_ = Localizar_ID_na_tabela(lb_idTCE.Text, "HrFim", "tces") ' HrFim

            tb_dtInicio.Text = Format(dtINI_, "dd/MM/yyyy")
            tb_dtTermino.Text = Format(dtFIM_, "dd/MM/yyyy")
            tb_hrInicio.Text = Format(HrINI_, "HH:mm")
            tb_hrIntervalInicio.Text = Format(HrInterINI_, "HH:mm")
            tb_hrIntervalTermino.Text = Format(HrInterFIM_, "HH:mm")
            tb_hrTermino.Text = Format(HrFIM_, "HH:mm")

            tb_Jornada.Text = Localizar_ID_na_tabela(lb_idTCE.Text, "JornSemanal", "tces") 'JornSemanal INT(3)
            vlBolsa_ = Localizar_ID_na_tabela(lb_idTCE.Text, "ValorBolsa", "tces") 'ValorBolsa DOUBLE(10,2)
            tb_Bolsa.Text = Format(vlBolsa_, "#,###,###,##0.00")

            'Seguradora
            cb_Companhia.Items.Clear()
            cb_Companhia.Text = ""
            'ajustar pq contém mais de 1 ID para  seguradora
            idSeguradora = Localizar_ID_na_tabela(Localizar_ID_na_tabela(lb_idTCE.Text, "Idapolice", "tces"), "idSeguradora", "apolices") 'Idapolice
            lb_idSeguradora.Text = "ID Seguradora: " & idSeguradora
            cb_Companhia.Items.Add(Localizar_ID_na_tabela(idSeguradora, "seguradora", "seguradoras"))
            cb_Companhia.SelectedIndex = 0

            'se cb_Companhia.Text =  0  aventar apolice ou seguradora maior que 65535, mude para BIGINT

            cb_Apolice.Items.Clear()
            cb_Apolice.Text = ""
            idApolice = Localizar_ID_na_tabela(lb_idTCE.Text, "Idapolice", "tces") 'Idapolice
            lb_idApolice.Text = "ID Apólice: " & idApolice
            cb_Apolice.Items.Add(Localizar_ID_na_tabela(idApolice, "numApolice", "apolices"))
            cb_Apolice.SelectedIndex = 0

            'Controles
            retornoSQLbool = Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaTCE", "tces") 'EntregaTCE TINYINT boolean
            If retornoSQLbool Then
                cb_TCE.Checked = True
            Else
                cb_TCE.Checked = False
            End If
            retornoSQLbool = Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaPA", "tces") 'EntregaPA TINYINT boolean
            If retornoSQLbool Then
                cb_PlanAtividades.Checked = True
            Else
                cb_PlanAtividades.Checked = False
            End If
            retornoSQLbool = Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaTermAdtvo", "tces") 'EntregaTermAdtvo TINYINT boolean
            If retornoSQLbool Then
                cb_Aditivo.Checked = True
            Else
                cb_Aditivo.Checked = False
            End If
            retornoSQLbool = Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaRelatorio", "tces") 'EntregaRelatorio TINYINT boolean
            If retornoSQLbool Then
                cb_Relatorio.Checked = True
            Else
                cb_Relatorio.Checked = False
            End If
            retornoSQLbool = Localizar_ID_na_tabela(lb_idTCE.Text, "EntregaAproveitamento", "tces") 'EntregaAproveitamento TINYINT boolean
            If retornoSQLbool Then
                cb_Aproveitamento.Checked = True
            Else
                cb_Aproveitamento.Checked = False
            End If


            'LOCALIZAÇÃO ATUAL ESTÁGIO
            retornoSQLstr = Localizar_ID_na_tabela(lb_idTCE.Text, "StatusLocalizacao", "tces")
            If retornoSQLstr = "coordenacao" Then
                rb_Coordenador.Checked = True
            ElseIf retornoSQLstr = "aluno" Then
                rb_Aluno.Checked = True
            ElseIf retornoSQLstr = "devolvido" Then
                rb_devolvido.Checked = True
            ElseIf retornoSQLstr = "IES" Then
                rb_Arquivado.Checked = True
            End If
            'ESTADO ATUAL ESTÁGIO
            retornoSQLstr = Localizar_ID_na_tabela(lb_idTCE.Text, "StatusArquivo", "tces")
            If retornoSQLstr = "sala estagio" Then
                cb_ArquivadoStEstagio.Checked = True 'bloqueia estado arquivado//
            ElseIf retornoSQLstr = "secretaria" Then
                cb_ArquivadoSecretaria.Checked = True 'bloqueia estado arquivado//
            End If

            funcaobotao = "Alterar"
            bt_Gravar.BackgroundImage = My.Resources.Resources.botao_alterar

        End If 'chave do if inicial

    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the radio is unchecked; the guard restricts the work to the
    ''' moment the institution becomes the agent.
    ''' </summary>
    Private Sub Rb_AgenteIES_CheckedChanged(sender As Object, e As EventArgs) Handles rb_AgenteIES.CheckedChanged
        If rb_AgenteIES.Checked = True Then
            cb_AgenteInt.SelectedIndex = -1
            cb_AgenteInt.Enabled = False
            gb_Concedente.Enabled = True
            agenteInt = "00000000000000"

            ' The combo's items are cleared only when it is editable and holds more than one
            ' entry, before the selection is reset below.
            If cb_Companhia.DropDownStyle = ComboBoxStyle.DropDown And cb_Companhia.Items.Count > 1 Then cb_Companhia.Items.Clear()
            cb_Companhia.Text = ""
            cb_Companhia.SelectedIndex = -1

            cb_Apolice.Text = ""
            cb_Apolice.SelectedIndex = -1

            ' The policy link type depends on the obligatory radio: "própria" for obligatory
            ' terms, "emp concedente" otherwise, including when neither radio is checked; a single
            ' resulting insurer is selected automatically.
            If rb_Obrigatorio.Checked = True Then
                Carregar_cbSeguradora(agenteInt, "própria")
                If cb_Companhia.Items.Count = 1 Then
                    cb_Companhia.SelectedIndex = 0
                End If
            End If

            If rb_Obrigatorio.Checked = False Then Carregar_cbSeguradora(agenteInt, "emp concedente")

            ' For the "user" profile, User_CadApoliceConced decides whether insurer and policy can
            ' be typed freely or only chosen from the list; other profiles keep whatever style
            ' they had.
            If My.Settings.Perfil = "user" And My.Settings.User_CadApoliceConced Then
                cb_Companhia.DropDownStyle = ComboBoxStyle.DropDown
                cb_Apolice.DropDownStyle = ComboBoxStyle.DropDown
            ElseIf My.Settings.Perfil = "user" And Not My.Settings.User_CadApoliceConced Then
                cb_Companhia.DropDownStyle = ComboBoxStyle.DropDownList
                cb_Apolice.DropDownStyle = ComboBoxStyle.DropDownList
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing an external agent only unlocks the agent list; insurers are loaded later by
    ''' Cb_AgenteInt_SelectedIndexChanged once a specific agent is picked.
    ''' </summary>
    Private Sub Rb_AgenteOutro_CheckedChanged(sender As Object, e As EventArgs) Handles rb_AgenteOutro.CheckedChanged
        If rb_AgenteOutro.Checked = True Then
            cb_AgenteInt.Enabled = True
            ' gb_Concedente stays locked until an agent is picked, when
            ' Cb_AgenteInt_SelectedIndexChanged enables it.
            gb_Concedente.Enabled = False

            If cb_Companhia.DropDownStyle = ComboBoxStyle.DropDown And cb_Companhia.Items.Count > 1 Then cb_Companhia.Items.Clear()
            cb_Companhia.Text = ""
            cb_Companhia.SelectedIndex = -1

            cb_Apolice.Text = ""
            cb_Apolice.SelectedIndex = -1

            ' Same permission rule as the IES branch, but governed by User_CadApoliceAgInt.
            If My.Settings.Perfil = "user" And My.Settings.User_CadApoliceAgInt Then
                cb_Companhia.DropDownStyle = ComboBoxStyle.DropDown
                cb_Apolice.DropDownStyle = ComboBoxStyle.DropDown
            ElseIf My.Settings.Perfil = "user" And Not My.Settings.User_CadApoliceAgInt Then
                cb_Companhia.DropDownStyle = ComboBoxStyle.DropDownList
                cb_Apolice.DropDownStyle = ComboBoxStyle.DropDownList
            End If
        End If
    End Sub

    Private Sub Cb_AgenteInt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_AgenteInt.SelectedIndexChanged
        ' Setting SelectedIndex to -1 elsewhere raises this event with empty text; the guard makes
        ' those resets do nothing.
        If cb_AgenteInt.Text <> "" Then
            Dim dia As Integer
            Dim mes As Integer
            Dim ano As Integer
            Dim apoliceVigente As String

            cb_Companhia.Text = ""
            cb_Companhia.SelectedIndex = -1 'não é possível usar este method para combos edite!
            cb_Apolice.Text = ""
            cb_Apolice.SelectedIndex = -1

            ' The agent's CNPJ is found by its displayed name and kept in agenteInt for later
            ' loads and saving.
            agenteInt = Localizar_Generico_na_tabela("CNPJ_AgenteInt", "agentes", "AgenteInt", cb_AgenteInt.Text, "")
            ' Day, month and year are held as Integer, so leading zeros are lost: day 5 of month 3
            ' becomes "-3-5" inside the date literal.
            dia = Format(Now, "dd")
            mes = Format(Now, "MM")
            ano = Format(Now, "yyyy")
            ' Returns a policy id only if the agent has one whose vigenciaATE is today or later,
            ' or that has no end date.
            apoliceVigente = Localizar_Generico_na_tabela("id", "apolices", "CNPJagenteInt", agenteInt, "AND (vigenciaATE >= '" & ano & "-" & mes & "-" & dia & "' OR vigenciaATE IS NULL) ")
            ' With no current policy the insurer combo stays empty, but the concedente group is
            ' still enabled below.
            If apoliceVigente <> "" Then
                Carregar_cbSeguradora(agenteInt, "agente int")
                If cb_Companhia.Items.Count = 1 Then cb_Companhia.SelectedIndex = 0
            End If
            gb_Concedente.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills cb_Companhia with one entry per insurer having a current policy of the given link type
    ''' for the given agent CNPJ; DataGridView1 serves as the buffer for the query result.
    ''' </summary>
    Public Sub Carregar_cbSeguradora(ByVal CNPJ_agentInt As String, ByVal tipoDEvinculo As String)
        ' A failing row or lookup is skipped and the loop goes on, so one bad row does not leave
        ' the combo empty.
        On Error Resume Next
        cb_Companhia.Text = ""
        cb_Companhia.SelectedIndex = -1
        ' Clearing first means the combo holds only this call's insurers, even when a radio
        ' handler has already added some.
        cb_Companhia.Items.Clear()

        Dim dia As Integer
        Dim mes As Integer
        Dim ano As Integer

        dia = Format(Now, "dd")
        mes = Format(Now, "MM")
        ano = Format(Now, "yyyy")

        ' Both inputs pass through MySqlHelper.EscapeString before being concatenated, and
        ' grouping by idseguradora gives one row per insurer even when it has several current
        ' policies.
        CarregaDataGrid("SELECT apolices.idseguradora, seguradoras.seguradora FROM apolices, seguradoras WHERE apolices.idSeguradora = seguradoras.id AND apolices.tipovinculo = '" & MySqlHelper.EscapeString(tipoDEvinculo) & "' AND apolices.CNPJagenteInt = '" & MySqlHelper.EscapeString(CNPJ_agentInt) & "' AND (vigenciaATE >= '" & ano & "-" & mes & "-" & dia & "' OR vigenciaATE IS NULL) group by apolices.idseguradora ")
        ' sem "group by seguradoras.seguradora"
        For i As Integer = 1 To (DataGridView1.Rows.Count) Step +1
            ' Rows are read by zero-based index i - 1; column 0 holds apolices.idseguradora.
            Dim segurado As String = DataGridView1.Rows(i - 1).Cells(0).Value.ToString
            Dim keyseg As Integer = segurado
            ' The name added to the combo comes from a second lookup in seguradoras by that id.
            cb_Companhia.Items.Add(Localizar_ID_na_tabela(keyseg, "seguradora", "seguradoras"))
        Next
        ' The grid was borrowed for the insurer query, so it is reloaded with the student's tces
        ' rows by RA to show them again.
        CarregaDataGrid("SELECT * FROM tces WHERE RA = '" & MySqlHelper.EscapeString(tb_Matricula.Text) & "'")

    End Sub
End Class
