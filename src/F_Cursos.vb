Public Class F_Cursos
    ''' <summary>
    ''' Course id read from the first three characters of the combo text. Bt_Gravar_Click passes it
    ''' to GravarCurso. cb_Curso_Leave resets it to 0 before each reload.
    ''' </summary>
    Dim idCurso As Integer
    ''' <summary>
    ''' Stored name of the loaded course. When it is empty, Bt_Gravar_Click takes the name from the
    ''' combo text, so the typed text becomes the name to save.
    ''' </summary>
    Dim cursoEmEdicao As String
    ''' <summary>
    ''' The combo list is rebuilt on every activation, so it also refreshes when focus comes back
    ''' from another MDI child. The aproveitamento box's enabled state is synced to its checkbox
    ''' first.
    ''' </summary>
    Private Sub F_Cursos_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        tb_aproveitamento.Enabled = cb_aproveitamento.Checked
        Carregar_ComboBox()
    End Sub


    Sub Carregar_ComboBox()
        ' A failing lookup for one id skips only that Add, and the loop goes on to the next id.
        On Error Resume Next
        cb_Curso.Items.Clear()
        Dim i As Integer
        i = 1
        ' Each entry reads like "007 | name". The zero-padded three-digit prefix is what
        ' TestarCombBoxCurso cuts back out with Mid(…, 1, 3). The counter i always equals Ix.
        For Ix As Integer = 1 To ultimoRegistro("cursos", "ID")
            cb_Curso.Items.Add(Format(i, "000") & " | " & Localizar_ID_na_tabela(i, "curso", "cursos"))
            i = i + 1
        Next
    End Sub

    Private Sub cb_Curso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_Curso.SelectedIndexChanged
        ' When the selection changes, idCurso is not reset first. If the combo text fails to
        ' parse, the previous id remains.
        TestarCombBoxCurso()

    End Sub

    Private Sub cb_Curso_Leave(sender As Object, e As EventArgs) Handles cb_Curso.Leave
        ' Resetting both before the reload means typed text that is not a listed course leaves
        ' idCurso 0 and cursoEmEdicao empty.
        idCurso = 0
        cursoEmEdicao = ""
        TestarCombBoxCurso()

    End Sub

    Sub TestarCombBoxCurso()
        On Error GoTo Erro

        ' False keeps the combo text, because it is parsed on the next line.
        limpar(False)


        ' Example: "012 | Direito" gives Mid "012", which gives 12. Text like "Direito" fails CInt
        ' and jumps to Erro.
        idCurso = CInt(Microsoft.VisualBasic.Mid(cb_Curso.Text, 1, 3))
        ' Once an id has been parsed, any lookup or assignment failure goes to ErroCarga instead.
        On Error GoTo ErroCarga
        cursoEmEdicao = Localizar_ID_na_tabela(idCurso, "curso", "cursos")

        tb_Coordenador.Text = Localizar_ID_na_tabela(idCurso, "coordenador", "cursos")
        tb_Portaria.Text = Localizar_ID_na_tabela(idCurso, "portariaMEC", "cursos")
        ' Both NumericUpDown controls accept 0 to 10. A stored value outside that range raises an
        ' error, which ErroCarga reports.
        num_NaoObrigatorio.Value = Localizar_ID_na_tabela(idCurso, "perAutNaoObrigatorio", "cursos")
        num_Obrigatorio.Value = Localizar_ID_na_tabela(idCurso, "perAutObrigatorio", "cursos")

        ' A stored 0 is shown as an empty box. Bt_Gravar_Click reads an empty box back as 0, so
        ' the value round-trips unchanged.
        If Localizar_ID_na_tabela(idCurso, "jorObrig", "cursos") = 0 Then
            tb_JornadaObrigatorio.Text = ""
        Else
            tb_JornadaObrigatorio.Text = Localizar_ID_na_tabela(idCurso, "jorObrig", "cursos")
        End If

        If Localizar_ID_na_tabela(idCurso, "jorNaoObrig", "cursos") = 0 Then
            tb_JornadaNaoObrigatorio.Text = ""
        Else
            tb_JornadaNaoObrigatorio.Text = Localizar_ID_na_tabela(idCurso, "jorNaoObrig", "cursos")
        End If

        If Localizar_ID_na_tabela(idCurso, "horasEstagio", "cursos") = 0 Then
            tb_HsEstagio.Text = ""
        Else
            tb_HsEstagio.Text = Localizar_ID_na_tabela(idCurso, "horasEstagio", "cursos")
        End If


        ' Exactly one radio ends up checked after a load, which satisfies the required-status
        ' check in Bt_Gravar_Click.
        If (Localizar_ID_na_tabela(idCurso, "ativo", "cursos")) Then
            rb_Ativo.Checked = True
        Else
            rb_Inativo.Checked = True
        End If

        If (Localizar_ID_na_tabela(idCurso, "PrmtDispensa", "cursos")) Then
            cb_dispensa.Checked = True
        Else
            cb_dispensa.Checked = False
        End If

        ' A value of 0 means aproveitamento is not permitted. Any other value is both the flag and
        ' the percentage. Checking the box fires its CheckedChanged handler, which enables
        ' tb_aproveitamento before the text is set.
        If Localizar_ID_na_tabela(idCurso, "PrmtAproveitamento", "cursos") = 0 Then
            cb_aproveitamento.Checked = False
        Else
            cb_aproveitamento.Checked = True
            tb_aproveitamento.Text = Localizar_ID_na_tabela(idCurso, "PrmtAproveitamento", "cursos")
        End If

        ' Without this exit, a successful load would fall into ErroCarga.
        Exit Sub

' A failed lookup or conversion of a listed course is reported and the form is cleared, so no
' save writes the fields left blank over the stored course.
ErroCarga:
        MsgBox("Não foi possível carregar os dados do curso." & vbCrLf & Err.Description, vbCritical, My.Settings.NomeSistema_MsgBox)
        idCurso = 0
        cursoEmEdicao = ""
        limpar(True)
' Text that is not a listed course ends the load here without a message.
Erro:
    End Sub

    ''' <summary>
    ''' Both radios are unchecked so a status must be picked again before saving. Unchecking
    ''' cb_aproveitamento also clears and disables tb_aproveitamento through its CheckedChanged
    ''' handler.
    ''' </summary>
    Sub limpar(ByVal ClearCurso As Boolean)
        If ClearCurso Then
            cb_Curso.Text = ""
        End If

        tb_Coordenador.Clear()
        tb_Portaria.Clear()
        num_NaoObrigatorio.Value = 0
        num_Obrigatorio.Value = 0
        tb_JornadaNaoObrigatorio.Clear()
        tb_JornadaObrigatorio.Clear()
        tb_HsEstagio.Clear()
        rb_Ativo.Checked = False
        rb_Inativo.Checked = False

        cb_dispensa.Checked = False
        cb_aproveitamento.Checked = False
    End Sub
    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub


    Private Sub Bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        Dim ativo As Boolean
        Dim permitirDispensa As Boolean



        ' A UsuarioAtivo of 0 stops the save before any field is read.
        If My.Settings.UsuarioAtivo = 0 Then
            MsgBox("Ação não permitida para o usuário de Suporte", vbCritical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If
        ' Or evaluates both sides, which is harmless here because neither side has a side effect.
        If cb_Curso.Text = "" Or (rb_Ativo.Checked = False And rb_Inativo.Checked = False) Then
            MsgBox("Para cadastro de um novo curso é necessário, no mínimo, determinar o nome do curso e se o mesmo estará ativo ou não no sistema!", vbCritical, My.Settings.NomeSistema_MsgBox)
            Exit Sub
        End If
        If rb_Ativo.Checked = True Then
            ativo = True

        ElseIf rb_Inativo.Checked = True Then
            ativo = False

        End If

        If cb_dispensa.Checked = True Then
            permitirDispensa = True
        Else
            permitirDispensa = False
        End If

        Dim percentualAproveitamento As Integer
        Dim horasEstagio As Integer
        Dim jornadaSemanalObrigatorio As Integer
        Dim jornadaSemanalNaoObrigatorio As Integer

        ' Only tb_HsEstagio is checked with IsNumeric here. The other numeric boxes rely on their
        ' Leave handlers having cleared text that does not convert.
        If tb_aproveitamento.Text = "" Then
            percentualAproveitamento = 0
        Else
            percentualAproveitamento = CInt(tb_aproveitamento.Text)
        End If

        If tb_HsEstagio.Text = "" Then
            horasEstagio = 0
        ElseIf Not IsNumeric(tb_HsEstagio.Text) Then
            MsgBox("O valor informado não é um número válido", vbCritical, My.Settings.NomeSistema_MsgBox)
            tb_HsEstagio.Focus()
            Exit Sub
        Else
            horasEstagio = CInt(tb_HsEstagio.Text)
        End If

        If tb_JornadaObrigatorio.Text = "" Then
            jornadaSemanalObrigatorio = 0
        Else
            jornadaSemanalObrigatorio = CInt(tb_JornadaObrigatorio.Text)
        End If

        If tb_JornadaNaoObrigatorio.Text = "" Then
            jornadaSemanalNaoObrigatorio = 0
        Else
            jornadaSemanalNaoObrigatorio = CInt(tb_JornadaNaoObrigatorio.Text)
        End If

        ' For a loaded course the stored name is kept rather than the "012 | name" combo text. For
        ' a new course the typed text is used as the name.
        If cursoEmEdicao = "" Then
            cursoEmEdicao = cb_Curso.Text
        End If

        ' The NumericUpDown values are Decimal and are converted to Int32 for the call.
        Dim status As String = GravarCurso(idCurso, cursoEmEdicao, tb_Portaria.Text, tb_Coordenador.Text, horasEstagio, Convert.ToInt32(num_Obrigatorio.Value), Convert.ToInt32(num_NaoObrigatorio.Value), jornadaSemanalObrigatorio, jornadaSemanalNaoObrigatorio, ativo, permitirDispensa, percentualAproveitamento)
        ' Any other status leaves the form as filled, so the user can correct it and save again.
        If status = "gravado" Then
            MsgBox("Curso cadastrado com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
        ElseIf status = "alterado" Then
            MsgBox("Curso alterado com sucesso!", vbInformation, My.Settings.NomeSistema_MsgBox)
        Else
            Exit Sub
        End If
        ' Passing True also clears the combo text.
        limpar(True)
        ' The list is rebuilt so a newly saved course shows up with its id prefix.
        Carregar_ComboBox()
        cb_Curso.Focus()

    End Sub

    Private Sub Bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        ' The shared default instance of F_Pesquisar is shown as an MDI child of F_Principal.
        F_Pesquisar.MdiParent = F_Principal
        F_Pesquisar.Text = "Cursos registrados"
        F_Pesquisar.Show()
    End Sub

    Private Sub tb_JornadaNaoObrigatorio_Leave(sender As Object, e As EventArgs) Handles tb_JornadaNaoObrigatorio.Leave
        'Será necessário permitir jornada não obrigatória?
        'Fundamentação legal: LEI Nº 11.788, DE 25 DE SETEMBRO DE 2008, Art. 10§ 2º

        On Error GoTo Erro3
        Dim Ndouble As Double

        If tb_JornadaNaoObrigatorio.Text <> "" Then
            ' Adding 0 forces the text to convert to Double. Non-numeric text raises an error that
            ' Erro3 reports. Ndouble is never used afterwards.
            Ndouble = CDbl(tb_JornadaNaoObrigatorio.Text + 0)

            ' The limit is inclusive: 30 is accepted, while 30.5 or 32 is rejected and the box is
            ' cleared.
            If CDbl(tb_JornadaNaoObrigatorio.Text) > 30 Then
                MsgBox("Não há previsão legal para jornada de estágio não obrigatório superior a 30 horas semanais." & vbCrLf & "Caso tenha havido alteração no Art. 10 da lei 11.788/08, contactar o programador.", vbCritical, My.Settings.NomeSistema_MsgBox)
                tb_JornadaNaoObrigatorio.Clear()
                tb_JornadaNaoObrigatorio.Focus()

            End If
        End If
        Exit Sub

Erro3:
        MsgBox("O valor informado não é um número válido", vbCritical, My.Settings.NomeSistema_MsgBox)
        tb_JornadaNaoObrigatorio.Clear()
        tb_JornadaNaoObrigatorio.Focus()
    End Sub


    Private Sub tb_JornadaObrigatorio_Leave(sender As Object, e As EventArgs) Handles tb_JornadaObrigatorio.Leave
        'Será necessário permitir jornada obrigatória?
        'Fundamentação legal: LEI Nº 11.788, DE 25 DE SETEMBRO DE 2008, Art. 10§ 2º

        On Error GoTo Erro3
        Dim Ndouble As Double

        If tb_JornadaObrigatorio.Text <> "" Then
            ' This is the same forced conversion as in the non-obligatory handler; a failure goes
            ' to Erro3.
            Ndouble = CDbl(tb_JornadaObrigatorio.Text + 0)

            ' Here the limit is 40 hours: 40 passes, and anything above is cleared with a message.
            If CDbl(tb_JornadaObrigatorio.Text) > 40 Then
                MsgBox("Não há previsão legal para jornada de estágio obrigatório superior a 40 horas semanais." & vbCrLf & "Caso tenha havido alteração no Art. 10 da lei 11.788/08, contactar o programador.", vbCritical, My.Settings.NomeSistema_MsgBox)
                tb_JornadaObrigatorio.Clear()
                tb_JornadaObrigatorio.Focus()

            End If
        End If
        Exit Sub

Erro3:
        MsgBox("O valor informado não é um número válido", vbCritical, My.Settings.NomeSistema_MsgBox)
        tb_JornadaObrigatorio.Clear()
        tb_JornadaObrigatorio.Focus()
    End Sub

    Private Sub cb_aproveitamento_CheckedChanged(sender As Object, e As EventArgs) Handles cb_aproveitamento.CheckedChanged
        ' When the box is unchecked, its text is cleared. An unchecked box therefore reaches
        ' Bt_Gravar_Click as an empty text, which is saved as 0.
        If cb_aproveitamento.Checked Then
            tb_aproveitamento.Enabled = True

        Else
            tb_aproveitamento.Clear()
            tb_aproveitamento.Enabled = False
        End If

    End Sub

    Private Sub tb_aproveitamento_Leave(sender As Object, e As EventArgs) Handles tb_aproveitamento.Leave

        On Error GoTo Erro3

        If tb_aproveitamento.Text <> "" Then
            ' The conversion only validates the text; the value is discarded. Decimal text such as
            ' "12.5" converts without error.
            Dim Ninteger As Integer = CInt(tb_aproveitamento.Text)

        End If
        Exit Sub

Erro3:
        ' After the message, the box is emptied and gets focus back so a whole number can be
        ' entered.
        MsgBox("O valor informado não é um número válido." & vbCrLf & "Inserir apenas caracteres numéricos neste campo", vbCritical, My.Settings.NomeSistema_MsgBox)
        tb_aproveitamento.Clear()
        tb_aproveitamento.Focus()
    End Sub
End Class
