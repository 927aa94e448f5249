''' <summary>
''' Edits one integration-agent record keyed by its CNPJ. Leaving the CNPJ box validates and masks
''' the number and unlocks the status, representative and release groups; entering the company-name
''' box then looks the agent up and fills the form if it already exists. The funcaobotao field and
''' the save button image record whether a save will insert or update. limpar resets both to the
''' insert state, and entering the CNPJ box calls limpar, so each new CNPJ starts a fresh cycle.
''' Saving sends the form values to GravarAgente and clears the form only when that reports an
''' insert or an update.
''' </summary>
Public Class F_Agente
    ''' <summary>
    ''' Holds "Gravar" for a new record, or "Alterar" once verSeExisteAgente has loaded an existing
    ''' one. tb_razao_Enter reads it so it does not reload over the user's edits.
    ''' </summary>
    Private funcaobotao As String = "Gravar"

    Private Sub Bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        ' ação para procura dos agentes já cadastrados
        F_Pesquisar.MdiParent = F_Principal
        F_Pesquisar.Text = "Agentes de Integração registrados"
        F_Pesquisar.Show()
    End Sub
    Private Sub tb_CNPJ_Leave(sender As Object, e As EventArgs) Handles tb_CNPJ.Leave
        ' ação na saída do campo de inserção do número do CNPJ
        If tb_CNPJ.Text = "" Then
            Exit Sub
        End If

        If tb_CNPJ.Text = "00000000000000" Then
            MsgBox("O valor informado não é um CNPJ válido. Necessário realizar correção do número informado.",
                   MsgBoxStyle.Critical,
                   My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If

        Dim strCNPJ As String

        ' The third character from the end is checked for a dash to detect a masked number. In a
        ' masked value such as 12.345.678/0001-90 (18 characters), position 16 holds the dash,
        ' while a bare 14-digit string has a digit there. The length guard keeps the start passed
        ' to Mid at 1 or more.
        If Len(tb_CNPJ.Text) > 2 AndAlso Mid(tb_CNPJ.Text, Len(tb_CNPJ.Text) - 2, 1) = "-" Then
            ' se contiver máscara, retira
            strCNPJ = RetiraMascaraCNPJ(tb_CNPJ.Text)
        Else
            strCNPJ = tb_CNPJ.Text
        End If
        ' verificar se é um CNPJ válido
        If Not ValidaCPF_CNPJ(strCNPJ) Then
            MsgBox("O CNPJ ou CPF informado não pôde ser validado." & vbCrLf &
                   "É necessário informar um CNPJ ou CPF válido para continuar", MsgBoxStyle.Critical, "Erro Crítico")
            Exit Sub
        End If
        ' formatar o campo com a máscara da cnpj
        tb_CNPJ.Text = ColocaMascaraCNPJ(strCNPJ)
        ' como o número de CNPJ é válido, habilita todas as opções do formulário
        gb_status.Enabled = True
        gb_representante.Enabled = True
        gb_liberacao.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads an existing agent into the form when its unmasked CNPJ is found in the agentes table.
    ''' Each column is read with a separate lookup keyed on the same CNPJ. When there is no match,
    ''' nothing is loaded and the form stays in insert mode.
    ''' </summary>
    Public Sub verSeExisteAgente()
        Dim strSearch As String
        Dim CNPJ As String
        If Len(tb_CNPJ.Text) > 2 AndAlso Mid(tb_CNPJ.Text, Len(tb_CNPJ.Text) - 2, 1) = "-" Then
            ' se contiver máscara, retira
            strSearch = RetiraMascaraCNPJ(tb_CNPJ.Text)
        Else
            strSearch = tb_CNPJ.Text
        End If
        Try
            ' The lookup result is left-padded with zeros to the search length, so a value that
            ' comes back without its leading zeros still matches. For example, a returned
            ' 1234567000189 becomes 01234567000189 against a 14-digit search. Any exception is
            ' treated as not found.
            CNPJ = Localizar_Generico_na_tabela("CNPJ_AgenteInt", "agentes", "CNPJ_AgenteInt", strSearch, "").PadLeft(Len(strSearch), "0"c)
        Catch ex As Exception
            CNPJ = ""
        End Try
        If strSearch = CNPJ Then
            gb_status.Enabled = True
            gb_representante.Enabled = True
            gb_liberacao.Enabled = True
            ' existe
            tb_razao.Text = Localizar_Generico_na_tabela("AgenteInt", "agentes", "CNPJ_AgenteInt", strSearch, "")
            Dim strStatus As String = Localizar_Generico_na_tabela("assinado", "agentes", "CNPJ_AgenteInt", strSearch, "")
            ' These three strings are the same ones Bt_Gravar_Click writes. Any other value leaves
            ' all three status buttons unchecked.
            If strStatus = "assinado" Then
                rb_assinado.Checked = True
            ElseIf strStatus = "negociado" Then
                rb_negociado.Checked = True
            ElseIf strStatus = "inicial" Then
                rb_faseInicial.Checked = True
            End If
            Dim dtAssinatura As Date
            ' Each date is parsed only when its column is non-empty. It is shown in dd/MM/yyyy
            ' form, the same form the Leave handlers produce.
            If Localizar_Generico_na_tabela("dtAssinatura", "agentes", "CNPJ_AgenteInt", strSearch, "") <> "" Then
                dtAssinatura = Localizar_Generico_na_tabela("dtAssinatura", "agentes", "CNPJ_AgenteInt", strSearch, "")
                tb_dtAssinatura.Text = Format(dtAssinatura, "dd/MM/yyyy")
            End If
            If Localizar_Generico_na_tabela("dtVigencia", "agentes", "CNPJ_AgenteInt", strSearch, "") <> "" Then
                dtAssinatura = Localizar_Generico_na_tabela("dtVigencia", "agentes", "CNPJ_AgenteInt", strSearch, "")
                tb_dtEncerramento.Text = Format(dtAssinatura, "dd/MM/yyyy")
            End If
            tb_nomeContato.Text = Localizar_Generico_na_tabela("nomeContato", "agentes", "CNPJ_AgenteInt", strSearch, "")
            tb_emailContato.Text = Localizar_Generico_na_tabela("emailContato", "agentes", "CNPJ_AgenteInt", strSearch, "")
            tb_foneComercial.Text = Localizar_Generico_na_tabela("fone1Contato", "agentes", "CNPJ_AgenteInt", strSearch, "")
            tb_celularContato.Text = Localizar_Generico_na_tabela("fone2Contato", "agentes", "CNPJ_AgenteInt", strSearch, "")
            Dim strAtivo As String = Localizar_Generico_na_tabela("atvo", "agentes", "CNPJ_AgenteInt", strSearch, "")
            If CBool(strAtivo) Then
                rb_autorizado.Checked = True
            Else
                rb_naoAutorizado.Checked = True
            End If
            ' Switching to Alterar stops tb_razao_Enter from calling this method again until
            ' limpar runs.
            funcaobotao = "Alterar"
            bt_Gravar.BackgroundImage = My.Resources.botao_alterar
        End If
    End Sub
    Private Sub tb_CNPJ_Enter(sender As Object, e As EventArgs) Handles tb_CNPJ.Enter
        ' sempre que, ao clicar no field CNPJ, deve ser limpo os demais campos
        ' pois uma nova pesquisa deve estar em andamento
        limpar()
    End Sub
    ''' <summary>
    ''' Returns the form to insert mode. The CNPJ box is left alone because tb_CNPJ_Enter calls this
    ''' while the user is in that box, and Bt_Gravar_Click clears it separately.
    ''' </summary>
    Public Sub limpar()
        ' limpa todos os campos, exceto dos CNPJ
        tb_razao.Clear()
        rb_assinado.Checked = False
        rb_negociado.Checked = False
        rb_faseInicial.Checked = False
        tb_dtAssinatura.Clear()
        tb_dtEncerramento.Clear()
        ' The date boxes are disabled directly because unchecking rb_assinado above only triggers
        ' its CheckedChanged handler when the button was actually checked.
        tb_dtAssinatura.Enabled = False
        tb_dtEncerramento.Enabled = False
        tb_nomeContato.Clear()
        tb_emailContato.Clear()
        tb_foneComercial.Clear()
        tb_celularContato.Clear()
        rb_autorizado.Checked = False
        rb_naoAutorizado.Checked = False
        gb_status.Enabled = False
        gb_representante.Enabled = False
        gb_liberacao.Enabled = False
        funcaobotao = "Gravar"
        bt_Gravar.BackgroundImage = My.Resources.botao_gravar
    End Sub

    Private Sub tb_dtAssinatura_Leave(sender As Object, e As EventArgs) Handles tb_dtAssinatura.Leave
        ' se a data não válida foi informada
        On Error GoTo erro
        If tb_dtAssinatura.Text <> "" Then
            Dim dAux As Date
            dAux = tb_dtAssinatura.Text
            tb_dtAssinatura.Text = Format(dAux, "dd/MM/yyyy")
        End If
        Exit Sub
erro:
        MsgBox("A data informada não é uma data válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_dtAssinatura.Clear()
    End Sub

    Private Sub tb_dtEncerramento_Leave(sender As Object, e As EventArgs) Handles tb_dtEncerramento.Leave
        ' se a data não válida foi informada
        On Error GoTo erro
        If tb_dtEncerramento.Text <> "" Then
            Dim dAux As Date
            dAux = tb_dtEncerramento.Text
            tb_dtEncerramento.Text = Format(dAux, "dd/MM/yyyy")
        End If
        Exit Sub
erro:
        MsgBox("A data informada não é uma data válida", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        tb_dtEncerramento.Clear()
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Close()
    End Sub

    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        ' se não é modo suporte
        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        Else
            ' se dados não foram informados
            If tb_CNPJ.Text = "" Or
                tb_razao.Text = "" Or (Not rb_assinado.Checked And
                Not rb_negociado.Checked And Not rb_faseInicial.Checked) Or
            (Not rb_autorizado.Checked And Not rb_naoAutorizado.Checked) _
            Then
                ' The CNPJ, the name, one status option and one release option are required. The
                ' dates and contact fields may be left blank.
                MsgBox("Para cadastro ou alteração de um Agente de Integração é necessário informar, no mínimo:" & vbCrLf &
                       "   - Razão Social do Agente de Integração" & vbCrLf &
                       "   - O status da assinatura" & vbCrLf &
                       "   - Se podem ser assinados TCE's com intermédio deste Agente",
                       MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
                Exit Sub
            End If
            ' montar dados a serem gravados
            Dim gravado As String
            Dim dtAssinatura As Date
            Dim dtEncerramento As Date
            ' A blank date box is sent as a fixed early date rather than leaving the Date variable
            ' at its default.
            If tb_dtAssinatura.Text <> "" Then
                dtAssinatura = tb_dtAssinatura.Text
            Else
                dtAssinatura = "1900-01-01"
            End If
            If tb_dtEncerramento.Text <> "" Then
                dtEncerramento = tb_dtEncerramento.Text
            Else
                dtEncerramento = "1900-01-01"
            End If
            Dim cnpjAgente As String
            If Mid(tb_CNPJ.Text, Len(tb_CNPJ.Text) - 2, 1) = "-" Then
                ' se contiver máscara, retira
                cnpjAgente = RetiraMascaraCNPJ(tb_CNPJ.Text)
            Else
                cnpjAgente = tb_CNPJ.Text
            End If
            Dim strStatus As String
            If rb_assinado.Checked Then
                strStatus = "assinado"
            ElseIf rb_negociado.Checked Then
                strStatus = "negociado"
            ElseIf rb_faseInicial.Checked Then
                strStatus = "inicial"
            End If
            Dim ativo As Boolean
            If rb_autorizado.Checked Then
                ativo = True
            ElseIf rb_naoAutorizado.Checked Then
                ativo = False
            End If
            ' GravarAgente receives the unmasked CNPJ and the current user. Its return value tells
            ' whether a row was inserted or updated.
            gravado = GravarAgente(cnpjAgente, tb_razao.Text, strStatus, dtAssinatura, dtEncerramento,
                                   tb_nomeContato.Text, tb_emailContato.Text, tb_foneComercial.Text,
                                   tb_celularContato.Text, ativo, My.Settings.UsuarioAtivo)
            If gravado = "gravado" Then
                MsgBox("Agente de Itegração cadastrado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)
            ElseIf gravado = "alterado" Then
                MsgBox("Agente de Itegração alterado com sucesso!", MsgBoxStyle.Information, My.Settings.NomeSistema_MsgBox)
            Else
                ' For any other result the form keeps its contents, so the user can correct them
                ' and retry.
                Exit Sub
            End If
            ' After a successful save the form returns to insert mode with an empty CNPJ box,
            ' ready for the next agent.
            limpar()
            tb_CNPJ.Clear()
            tb_CNPJ.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Dates apply only to a signed agreement. Choosing another status clears and locks both date
    ''' boxes, so a save sends them as blank.
    ''' </summary>
    Private Sub Rb_assinado_CheckedChanged(sender As Object, e As EventArgs) Handles rb_assinado.CheckedChanged
        If rb_assinado.Checked Then
            tb_dtAssinatura.Enabled = True
            tb_dtEncerramento.Enabled = True
        Else
            tb_dtAssinatura.Clear()
            tb_dtEncerramento.Clear()
            tb_dtAssinatura.Enabled = False
            tb_dtEncerramento.Enabled = False
        End If
    End Sub

    Private Sub tb_foneComercial_Leave(sender As Object, e As EventArgs) Handles tb_foneComercial.Leave
        If tb_foneComercial.Text <> "" Then
            ' A leading parenthesis is taken to mean the number is already masked, so leaving the
            ' box a second time does not mask it again.
            If Mid(tb_foneComercial.Text, 1, 1) <> "(" Then
                tb_foneComercial.Text = ColocaMascaraTelefone(tb_foneComercial.Text)
            End If
        End If
    End Sub

    Private Sub tb_celularContato_Leave(sender As Object, e As EventArgs) Handles tb_celularContato.Leave
        If tb_celularContato.Text <> "" Then
            ' Same rule as the office phone box: only text without a leading parenthesis is
            ' masked.
            If Mid(tb_celularContato.Text, 1, 1) <> "(" Then
                tb_celularContato.Text = ColocaMascaraTelefone(tb_celularContato.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This runs every time the field gains focus, but loads only until an existing agent is
    ''' found (Alterar), so coming back here keeps unsaved edits.
    ''' </summary>
    Private Sub tb_razao_Enter(sender As Object, e As EventArgs) Handles tb_razao.Enter
        ' ao entrar neste campo, verificar se o agente de integração existe ou não (CNPJ_AgenteInt)
        If tb_CNPJ.Text <> "" And funcaobotao = "Gravar" Then verSeExisteAgente()
    End Sub
End Class
