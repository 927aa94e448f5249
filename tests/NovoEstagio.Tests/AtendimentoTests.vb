Imports System.Reflection

''' <summary>
''' Each test opens the attendance screen from the main menu inside Run, fills it in and then checks
''' three things: the form state, the messages that were shown, and the database rows.
''' </summary>
Public Class AtendimentoTests
    Inherits TesteDeTela

    ''' <summary>Double-clicks a row of a grid, as the mouse would (CellClick, then CellDoubleClick).</summary>
    Private Sub DuploClique(grade As DataGridView, linha As Integer)
        ' The same event args are passed to both handlers in order, click first and then
        ' double-click, so the grid sees the sequence a real double-click produces.
        Dim a As New DataGridViewCellEventArgs(0, linha)
        For Each nome In {"OnCellClick", "OnCellDoubleClick"}
            ' OnCellClick and OnCellDoubleClick are protected members of DataGridView, so
            ' reflection with NonPublic and Instance is needed to raise them without a mouse.
            GetType(DataGridView).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grade, {a})
        Next
    End Sub

    <Fact>
    Public Sub Atendimento_RegistraListaAbreEAltera()
        Entrar("admin")
        Run(Sub()
                ' This is the only course recorded, so SelectedIndex 0 below picks DIREITO.
                GravarCurso(0, "DIREITO", "", "", 0, 0, 0, 0, 0, True, False, 0)
                Telas.F_Principal.MenuSistemas_Atendimento2.PerformClick()
                Dim f = Telas.F_Atendimento
                f.tb_Matricula.Text = "2026001"
                ' Setting Text does not move focus, so the LostFocus handler of the matrícula box
                ' has to be raised by hand.
                Evento(f.tb_Matricula, "LostFocus")
                f.tb_Nome.Text = "Maria Silva"
                f.cb_Curso.SelectedIndex = 0
                ' The motive is typed as new free text in mixed case; the assertion below expects
                ' it in the list in upper case after saving.
                f.cb_Motivo.Text = "Dúvida sobre o TCE"
                f.ob_Fone.Checked = True
                f.tb_dtAtendimento.Text = "10/03/2026"
                f.tb_hrAtendimento.Text = "14:30"
                f.tb_RespImediata.Text = "Orientada"
                f.bt_Gravar.PerformClick()
                ' An empty matrícula after saving shows the form was cleared for the next entry.
                Assert.Equal("", f.tb_Matricula.Text)
                Assert.Contains("DÚVIDA SOBRE O TCE", f.cb_Motivo.Items.Cast(Of String)())

                f.bt_buscar.PerformClick()
                Application.DoEvents()
                Dim p = Telas.F_Pesquisar
                Assert.Equal(1, p.DataGridView1.Rows.Count)
                p.ob_pendentes.Checked = True
                DuploClique(p.DataGridView1, 0)
                ' The reloaded name comes back upper-cased, while the immediate response keeps the
                ' case it was typed in.
                Assert.Equal("MARIA SILVA", f.tb_Nome.Text)
                Assert.Equal("DIREITO", f.cb_Curso.Text)
                Assert.Equal("DÚVIDA SOBRE O TCE", f.cb_Motivo.Text)
                Assert.Equal("10/03/2026 14:30", f.tb_dtAtendimento.Text & " " & f.tb_hrAtendimento.Text)
                Assert.True(f.ob_Fone.Checked)
                Assert.Equal("Orientada", f.tb_RespImediata.Text)
                f.tb_RespPosterior.Text = "Retornou com o TCE"
                f.cb_Concluido.Checked = True
                f.bt_Gravar.PerformClick()
            End Sub)
        Assert.True(Disse("Atendimento registrado com sucesso!"))
        Assert.True(Disse("Atendimento alterado com sucesso!"))
        ' One CONCAT packs five checks: a single attendance row (so the second save updated rather
        ' than inserted), conclusion 1, one student row, the means "fone" from ob_Fone, and the
        ' later response.
        Assert.Equal("1 1 1 fone Retornou com o TCE", Sql("SELECT CONCAT(COUNT(*), ' ', MAX(conclusaoAtend), ' ', (SELECT COUNT(*) FROM alunos), ' ', MAX(meioAtd), ' ', MAX(respposterior)) FROM atendimento"))
    End Sub

    <Fact>
    Public Sub Atendimento_RecusaCampoVazioEMotivoNovoSemPermissao()
        Entrar("user")
        Run(Sub()
                GravarCurso(0, "DIREITO", "", "", 0, 0, 0, 0, 0, True, False, 0)
                ' Turning this option off means a "user" login cannot add a motive that is not
                ' already listed.
                Config.User_CadMotivoAtdo = False
                Telas.F_Principal.MenuSistemas_Atendimento2.PerformClick()
                Dim f = Telas.F_Atendimento
                f.tb_Nome.Text = "Maria Silva"
                f.cb_Curso.SelectedIndex = 0
                f.cb_Motivo.Text = "Estágio no exterior"
                f.ob_Presencial.Checked = True
                ' The first save, with no matrícula, is refused by the empty-field check.
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Para registro de um Atendimento é necessário informar"))
                f.tb_Matricula.Text = "2026002"
                ' With the matrícula filled in, the save gets as far as the motive and is refused,
                ' because the motive is new and the option is off.
                f.bt_Gravar.PerformClick()
            End Sub)
        Assert.True(Disse("O cadastro de novos motivos de atendimento não está liberado"))
        ' "0 0 0": no attendance, motive or student row was written by either refused save.
        Assert.Equal("0 0 0", Sql("SELECT CONCAT((SELECT COUNT(*) FROM atendimento), ' ', (SELECT COUNT(*) FROM atendimentomotivo), ' ', (SELECT COUNT(*) FROM alunos))"))
    End Sub

End Class
