Imports System.Reflection

''' <summary>
''' Each test builds on the constructor's course, student and two terms. It then works F_Finalizacao
''' or F_Coordenadores inside Run and checks the tces_finalizacao, tces_aproveitamento and
''' tces_dispensa rows by SQL.
''' </summary>
Public Class FinalizacaoTests
    Inherits TesteDeTela

    ''' <summary>
    ''' The RA and company are shared by the seeding and by the queries.
    ''' </summary>
    Const Ra = "2019001", Empresa = "11222333000181"
    ''' <summary>Today's semester: January to June is /1, July to December /2.</summary>
    Private ReadOnly Semestre As String = Year(Today) & If(Month(Today) < 7, "/1", "/2")

    ''' <summary>A course (mandatory from the 3rd period, aproveitamento from the 2nd semester, dispensa allowed), a student with a term of the 4th and one of the 2nd semester.</summary>
    Public Sub New()
        Run(Sub()
                GravarCurso(0, "DIREITO", "", "", 300, 3, 2, 0, 20, True, True, 2)
                GravarAluno("novo", Ra, "Maria", 1, "maria@x.br", "", "")
                GravarEmpresa(Empresa, "EMPRESA X", "juridica")
                ' The seeded terms get ids 1 and 2 in this order. Term 1 is the 4th-period term of
                ' 2019, flagged True; term 2 is the 2nd-period term of 2018, flagged False. The
                ' SQL checks below refer to them by these ids.
                GravarTCE(0, Ra, 4, "00000000000000", Empresa, "JOAO", "", "", "", True, #8/1/2019#, #12/1/2019#, "08:00", "12:00", "13:00", "17:00", 20, 800, 0, True, False, False, False, False, "IES", "sala estagio", 1)
                GravarTCE(0, Ra, 2, "00000000000000", Empresa, "JOAO", "", "", "", False, #2/1/2018#, #6/1/2018#, "08:00", "12:00", "13:00", "17:00", 20, 800, 0, True, False, False, False, False, "IES", "sala estagio", 1)
            End Sub)
    End Sub

    ''' <summary>Types the student's RA and period into F_Finalizacao, as a user coming back would, and presses Próximo.</summary>
    Private Function Aluno(Optional periodo As String = "4") As F_Finalizacao
        Dim f = Telas.F_Finalizacao
        ' Setting Text raises no focus events, so Enter and LostFocus are raised around the
        ' typing, as moving through the field would.
        Evento(f.tb_Matricula, "Enter")
        f.tb_Matricula.Text = Ra
        Evento(f.tb_Matricula, "LostFocus")
        f.tb_Periodo.Text = periodo
        ' The period box is handled on Leave rather than LostFocus.
        Evento(f.tb_Periodo, "Leave")
        f.bt_AlunosProx.PerformClick()
        Return f
    End Function

    ''' <summary>Clicks a row of the grid of terms.</summary>
    Private Sub Clicar(f As F_Finalizacao, linha As Integer)
        ' OnCellClick is protected, so it is invoked by reflection, always on column 0.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.dgv_finalizacao, {New DataGridViewCellEventArgs(0, linha)})
    End Sub

    <Fact>
    Public Sub Finalizacao_LancaFinalizacaoAproveitamentoEDispensa()
        Entrar("admin")
        Run(Sub()
                Telas.F_Principal.MenuSistemas_Finalizacao.PerformClick()
                Dim f = Aluno()
                Assert.Equal("MARIA", f.tb_Nome.Text)
                f.rb_finalizacao.Checked = True
                ' Both terms are listed; row 0 is term 1, as the stored idTce shows.
                Assert.Equal(2, f.dgv_finalizacao.Rows.Count)
                Clicar(f, 0)
                f.tb_horasRealizadas.Text = "300"
                f.cb_termoRealizacao.Checked = True
                f.bt_Gravar.PerformClick()
                ' The first row written has id 1, term 1, period 4 and 300 hours, and only
                ' termoRealizacao is set.
                Assert.Equal("1|1|2019001|4|300|1|0|0", Sql("SELECT CONCAT_WS('|', id, idTce, ra, periodo, totalHoras, termoRealizacao, relatorioSupervisor, relatorioAluno) FROM tces_finalizacao"))

                ' Reopening the student and clicking row 0 loads the saved finalization back into
                ' the fields.
                f = Aluno()
                f.rb_finalizacao.Checked = True
                Clicar(f, 0)
                Assert.Equal("300", f.tb_horasRealizadas.Text)
                Assert.True(f.cb_termoRealizacao.Checked)
                f.tb_horasRealizadas.Text = "320"
                f.cb_RelAluno.Checked = True
                f.bt_Gravar.PerformClick()
                ' COUNT 1 shows the second save updated the same row: 320 hours, relatorioAluno
                ' now 1, term still 1.
                Assert.Equal("1|1|320|1|0|1", Sql("SELECT CONCAT_WS('|', COUNT(*), idTce, totalHoras, termoRealizacao, relatorioSupervisor, relatorioAluno) FROM tces_finalizacao"))

                f.rb_aproveitamento.Checked = True
                f.rb_EstagioAnterior.Checked = True
                ' With the previous-stage option, row 1 is term 2, which is recorded as used in
                ' today's semester.
                Clicar(f, 1)
                f.bt_Gravar.PerformClick()
                ' A run in March 2026, for example, expects "2|2026/1".
                Assert.Equal("2|" & Semestre, Sql("SELECT CONCAT_WS('|', idTce, semestre) FROM tces_aproveitamento"))

                f.rb_outro.Checked = True
                f.rb_servidor.Checked = True
                f.dt_entrega.Value = #12/10/2019#
                f.bt_Gravar.PerformClick()
                ' No acceptance date was set, so IFNULL gives an empty field; in March 2026 the
                ' expected text is "2019001|servidor|2019-12-10||2026/1".
                Assert.Equal("2019001|servidor|2019-12-10||" & Semestre, Sql("SELECT CONCAT_WS('|', matricula, motivo, dtEntrega, IFNULL(dtAceite, ''), semestre) FROM tces_dispensa"))

                ' Reopening the student loads the dispensa: servidor, the delivery date, and
                ' acceptance unchecked.
                f = Aluno()
                f.rb_aproveitamento.Checked = True
                f.rb_outro.Checked = True
                Assert.True(f.rb_servidor.Checked)
                Assert.Equal(#12/10/2019#, f.dt_entrega.Value.Date)
                Assert.False(f.dt_aceite.Checked)
                f.rb_empresario.Checked = True
                f.dt_aceite.Checked = True
                f.dt_aceite.Value = #12/12/2019#
                f.bt_Gravar.PerformClick()
                ' COUNT 1 shows the change to empresario with an acceptance date updated the
                ' existing dispensa.
                Assert.Equal("1|empresario|2019-12-12", Sql("SELECT CONCAT_WS('|', COUNT(*), motivo, dtAceite) FROM tces_dispensa"))

                ' The term used this semester is listed for finalization too.
                f = Aluno()
                f.rb_finalizacao.Checked = True
                ' The third row is the term used for aproveitamento this semester.
                Assert.Equal(3, f.dgv_finalizacao.Rows.Count)
                Assert.Equal("aproveitamento", f.dgv_finalizacao.Rows(2).Cells("TIPO DE ESTÁGIO").Value)
            End Sub)
        Assert.True(Disse("finalização do estágio cadastrada") AndAlso Disse("finalização do estágio alterada") AndAlso
                    Disse("Aproveitamento cadastrado") AndAlso Disse("Dispensa cadastrada") AndAlso Disse("Dispensa alterada"), String.Join("|", Mensagens))
    End Sub

    <Fact>
    Public Sub Finalizacao_RegrasDoCursoEDosCampos()
        Entrar("admin")
        Run(Sub()
                Telas.F_Principal.MenuSistemas_Finalizacao.PerformClick()
                Dim f = Aluno("2")
                ' At period 2 under the course as seeded, aproveitamento is disabled; after the
                ' course is saved again with 0 as its last argument, period 4 enables
                ' aproveitamento but not the previous-stage option.
                Assert.False(f.rb_aproveitamento.Enabled)
                GravarCurso(1, "DIREITO", "", "", 300, 3, 2, 0, 20, True, True, 0)
                f = Aluno()
                Assert.True(f.rb_aproveitamento.Enabled)
                Assert.False(f.rb_EstagioAnterior.Enabled)
                f.rb_aproveitamento.Checked = True
                f.rb_outro.Checked = True
                f.bt_Gravar.PerformClick()
                ' A dispensa with no motive chosen is refused and writes no row.
                Assert.True(Disse("Necessário informar ao menos um motivo"))
                Assert.Equal(0L, Sql("SELECT COUNT(*) FROM tces_dispensa"))
                f.rb_finalizacao.Checked = True
                Clicar(f, 0)
                f.tb_horasRealizadas.Text = "3a"
                Evento(f.tb_horasRealizadas, "Leave")
                ' Leaving the field with "3a" clears it.
                Assert.Equal("", f.tb_horasRealizadas.Text)
                ' Typed and saved without leaving the field: refused as typed, the save goes on.
                f.tb_horasRealizadas.Text = "3b"
                f.bt_Gravar.PerformClick()
                Assert.Equal(1L, Sql("SELECT COUNT(*) FROM tces_finalizacao"))
                Evento(f.tb_Matricula, "Enter")
                Evento(f.tb_Matricula, "LostFocus")
                ' A period containing a letter makes Próximo refuse.
                f.tb_Periodo.Text = "4b"
                f.bt_AlunosProx.PerformClick()
                Assert.True(Disse("Necessário informar, no mínimo"))
            End Sub)
        Assert.True(Disse("O valor informado não é um número válido"))
    End Sub

    <Fact>
    Public Sub Finalizacao_SuporteRecusado()
        Entrar("suporte")
        Run(Sub()
                Telas.F_Principal.MenuSistemas_Finalizacao.PerformClick()
                Dim f = Aluno()
                Assert.False(f.gb_lancamento.Enabled)
                ' For the support login, the entry group and the save button are disabled and the
                ' refusal is shown.
                Assert.False(f.bt_Gravar.Enabled)
            End Sub)
        Assert.True(Disse("Ação não permitida para o usuário de Suporte"))
    End Sub

    <Fact>
    Public Sub Coordenador_TermosDoCursoComHorasEFiltros()
        Run(Sub()
                GravarCurso(0, "MEDICINA", "", "", 300, 3, 2, 0, 20, True, False, 0)
                GravarAluno("novo", "2019002", "Pedro", 2, "", "", "")
                GravarTCE(0, "2019002", 4, "00000000000000", Empresa, "JOSE", "", "", "", True, #8/1/2019#, #12/1/2019#, "08:00", "12:00", "13:00", "17:00", 20, 800, 0, True, False, False, False, False, "IES", "sala estagio", 1)
                ' Maria's 5th-period term is not mandatory and has 0 in the argument where the
                ' other terms have 20. Pedro's term is in MEDICINA, outside the coordinator's
                ' course.
                GravarTCE(0, Ra, 5, "00000000000000", Empresa, "JOAO", "", "", "", False, #9/2/2019#, #11/30/2019#, "08:00", "12:00", "13:00", "17:00", 0, 600, 0, True, False, False, False, False, "IES", "sala estagio", 1)
                ' The finalization gives term 1 330 hours done and sets all three of its flags to
                ' True.
                GravarFinalizacao(0, 1, Ra, 4, 330, True, True, True)
                ' Linking the coordinator to course 1 only is why the course list below holds one
                ' item.
                GravarCursosCoord(0, 1, False, 1, 0, 0)
                ' The 2019 terms move to this year, the 2018 one to last year: the semester's cut keeps the same ones.
                Sql("UPDATE tces SET DtInicio = DtInicio + INTERVAL " & (Year(Today) - 2019) & " YEAR, DtTermino = DtTermino + INTERVAL " & (Year(Today) - 2019) & " YEAR")
            End Sub)
        Entrar("coord", "carla")
        Run(Sub()
                Telas.F_Principal.MenuCoord_Controle.PerformClick()
                Dim f = Telas.F_Coordenadores
                Assert.Equal(Semestre, f.tb_semestre.Text)
                Assert.Equal(1, f.cb_curso.Items.Count)
                f.cb_curso.SelectedIndex = 0
                ' Two terms count here: Maria's 4th- and 5th-period terms; the shifted 2018 term
                ' and Pedro's MEDICINA term are left out.
                Assert.Equal("Total de registros: 2", f.lb_totalRegistros.Text)
                Dim linha = Function(i As Integer) String.Join("|", {"RA", "SEMESTRE", "TIPO DE ESTÁGIO", "HORAS PREVISTAS", "HORAS REALIZADAS"}.Select(Function(col) f.DataGridView1.Rows(i).Cells(col).Value.ToString()))
                f.rb_Obrigatorio.Checked = True
                Assert.Equal("Total de registros: 1", f.lb_totalRegistros.Text)
                ' Term 1 shows 340 hours planned and the 330 from its finalization.
                Assert.Equal("2019001|4°|obrigatório|340|330", linha(0))
                f.rb_naoObrigatorio.Checked = True
                Assert.Equal("Total de registros: 1", f.lb_totalRegistros.Text)
                ' The 5th-period term has no finalization, so its hours done are blank.
                Assert.Equal("2019001|5°|não obrigatório|480|", linha(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub Coordenador_SituacaoFichasEErro()
        Run(Sub()
                ' These become terms 3, 4 and 5: the 6th-period one ended yesterday, while the 7th
                ' and 8th are in progress.
                GravarTCE(0, Ra, 6, "00000000000000", Empresa, "JOAO", "", "", "", True, Today.AddDays(-60), Today.AddDays(-1), "08:00", "12:00", "13:00", "17:00", 20, 800, 0, True, False, False, False, False, "IES", "sala estagio", 1)
                GravarTCE(0, Ra, 7, "00000000000000", Empresa, "JOAO", "", "", "", True, Today.AddDays(-30), Today.AddDays(60), "08:00", "12:00", "13:00", "17:00", 20, 800, 0, True, False, False, False, False, "IES", "sala estagio", 1)
                GravarTCE(0, Ra, 8, "00000000000000", Empresa, "JOAO", "", "", "", True, Today.AddDays(-30), Today.AddDays(60), "08:00", "12:00", "13:00", "17:00", 20, 800, 0, True, False, False, False, False, "IES", "sala estagio", 1)
                ' Term 4, the 7th-period one, has a finalization with only the first form checked.
                GravarFinalizacao(0, 4, Ra, 7, 100, True, False, False)
                GravarCursosCoord(0, 1, False, 1, 0, 0)
            End Sub)
        Entrar("coord", "carla")
        Run(Sub()
                Telas.F_Principal.MenuCoord_Controle.PerformClick()
                Dim f = Telas.F_Coordenadores
                f.cb_curso.SelectedIndex = 0
                Assert.Equal("Total de registros: 3", f.lb_totalRegistros.Text)
                ' The semesters are sorted so the result does not depend on the grid's row order.
                Dim semestres = Function() String.Join("|", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("SEMESTRE").Value.ToString()).OrderBy(Function(x) x))
                f.rb_Concluidos.Checked = True
                Assert.Equal("6°", semestres())
                ' In progress, still owing one of the forms checked.
                f.rb_Realizando.Checked = True
                Assert.Equal("7°|8°", semestres())
                f.cb_supervisor.Checked = False
                f.cb_aluno.Checked = False
                ' With both report boxes cleared, the 7° term, which has a finalization row, drops
                ' out and only 8° remains.
                Assert.Equal("8°", semestres())
                ' A failing query is told and leaves the grid empty.
                Sql("RENAME TABLE tces_finalizacao TO tces_finalizacao_x")
                f.rb_FinalTodos.Checked = True
                Assert.Equal("Total de registros: 0", f.lb_totalRegistros.Text)
            End Sub)
        Assert.True(Disse("tces_finalizacao"), String.Join("|", Mensagens))
    End Sub

End Class
