Imports System.Reflection

Public Class TceTests
    Inherits TesteDeTela

    ''' <summary>
    ''' All four are 14-digit CNPJ strings. The constructor gives A and B agreements, SemAcordo
    ''' none, and Agente is the integration agent's number.
    ''' </summary>
    Const EmpresaA = "11222333000181", EmpresaB = "44555666000181", SemAcordo = "77888999000181", Agente = "12345678000100"

    ''' <summary>A course (mandatory from the 3rd period; non-mandatory from the 2nd, at most 20 h/week), companies with agreements, an agent, and policies: the school's for host companies, its own (another insurer), and one for the agent.</summary>
    Public Sub New()
        ' The base constructor's Limpar has already run, so this data goes into a freshly created
        ' database.
        Run(Sub()
                GravarCurso(0, "DIREITO", "", "", 300, 3, 2, 0, 20, True, False, 0)
                For Each c In {EmpresaA, EmpresaB, SemAcordo}
                    GravarEmpresa(c, "EMPRESA " & c, "PJ")
                Next
                ' A has agreements in both modalities, "proprio" and "agenteInt", while B has only
                ' "proprio". This is why B is refused through an agent in the Entrada test.
                GravarAcordo(0, EmpresaA, 1, Today.AddYears(-1), Today.AddYears(5), "proprio", "nobrig", 1)
                GravarAcordo(0, EmpresaB, 1, Today.AddYears(-1), Today.AddYears(5), "proprio", "nobrig", 1)
                GravarAcordo(0, EmpresaA, 1, Today.AddYears(-1), Today.AddYears(5), "agenteInt", "nobrig", 1)
                GravarAgente(Agente, "AGENTE X", "", Today.AddYears(-1), Today.AddYears(5), "", "", "", "", True, 1)
                GravarSeguradora(0, "SEGURA SA")
                GravarSeguradora(0, "PROTEGE SA")
                ' The three policies are saved in this order, and the stored Idapolice values
                ' below expect AP-100, AP-200 and AP-300 as ids 1, 2 and 3.
                GravarApolice(0, 1, "AP-100", "emp concedente", "00000000000000", Today.AddYears(-1), Today.AddYears(1), 1)
                GravarApolice(0, 2, "AP-200", "agente int", Agente, Today.AddYears(-1), Today.AddYears(1), 1)
                GravarApolice(0, 2, "AP-300", "própria", "00000000000000", Today.AddYears(-1), Today.AddYears(1), 1)
            End Sub)
    End Sub

    ''' <summary>
    ''' The menu shows the default F_TCEnovo instance, and that same instance is returned for the
    ''' test to fill.
    ''' </summary>
    Private Function Abrir() As F_TCEnovo
        Telas.F_Principal.MenuSistemas_TCE2.PerformClick()
        Return Telas.F_TCEnovo
    End Function

    ''' <summary>
    ''' Setting Text alone runs no validation, so the named focus event is raised afterwards, as
    ''' when the user leaves the field.
    ''' </summary>
    Private Sub Digitar(c As Control, texto As String, Optional depois As String = "Leave")
        c.Text = texto
        Evento(c, depois)
    End Sub

    ''' <summary>Types a term (non-mandatory unless told) into F_TCEnovo (or its twin F_TCE) as a user would, leaving each field; days count from today.</summary>
    Private Sub Preencher(f As Form, ra As String, Optional agente As Boolean = False, Optional cnpj As String = EmpresaA,
                          Optional inicio As Integer = 0, Optional fim As Integer = 180, Optional jornada As String = "", Optional bolsa As String = "800",
                          Optional obrigatorio As Boolean = False)
        ' Find searches nested containers by name, so the same code fills F_TCEnovo and F_TCE.
        ' CObj makes the access late-bound, and (0) throws if a name is missing.
        Dim c = Function(nome As String) CObj(f.Controls.Find(nome, True)(0))
        c(If(obrigatorio, "rb_Obrigatorio", "rb_NaoObrigatorio")).Checked = True
        ' Enter before the RA and LostFocus after it reproduce the user's visit to the field,
        ' which triggers the student lookup.
        Evento(c("tb_Matricula"), "Enter")
        Digitar(c("tb_Matricula"), ra, "LostFocus")
        c("tb_Nome").Focus() ' the real focus leaves the field too, as the program's own Focus calls would move it later
        ' Name and course are filled only when the RA lookup left the name empty; a found student
        ' keeps the stored name. Both statements after the colon belong to Then.
        If c("tb_Nome").Text = "" Then c("tb_Nome").Text = "MARIA" : c("cb_Curso").SelectedIndex = 0
        Digitar(c("tb_Periodo"), "4", "LostFocus")
        ' In this single-line If, everything before Else runs for an agent term; otherwise the
        ' school is chosen as agent.
        If agente Then c("rb_AgenteOutro").Checked = True : c("cb_AgenteInt").SelectedIndex = 0 Else c("rb_AgenteIES").Checked = True
        Digitar(c("tb_CNPJ"), cnpj, "LostFocus")
        c("tb_Super").Text = "JOAO"
        ' Dates are offsets in days from today; the defaults give a term from today to 180 days
        ' ahead.
        Digitar(c("tb_dtInicio"), Format(Today.AddDays(inicio), "dd/MM/yyyy"))
        Digitar(c("tb_dtTermino"), Format(Today.AddDays(fim), "dd/MM/yyyy"))
        ' Either the hours 8:00 to 12:00 are typed, which the form turns into 20 h a week, or a
        ' weekly jornada is typed directly.
        If jornada = "" Then
            Digitar(c("tb_hrInicio"), "8:00")
            Digitar(c("tb_hrTermino"), "12:00")
        Else
            Digitar(c("tb_Jornada"), jornada)
        End If
        Digitar(c("tb_Bolsa"), bolsa)
        ' An insurer is picked only when the form has not already chosen one.
        If c("cb_Companhia").SelectedIndex < 0 Then c("cb_Companhia").SelectedIndex = 0
        c("cb_TCE").Checked = True
        c("rb_Coordenador").Checked = True
    End Sub

    ''' <summary>
    ''' Sql returns Object; the boxed MariaDB count compares with the Long literals in the asserts.
    ''' </summary>
    Private Function Tces() As Long
        Return Sql("SELECT COUNT(*) FROM tces")
    End Function

    Private Sub Gravar(f As Form, trecho As String)
        ' Cleared first, so Disse can match only boxes raised by this click.
        Mensagens.Clear()
        CType(f.Controls.Find("bt_Gravar", True)(0), Button).PerformClick()
        Assert.True(Disse(trecho), String.Join("|", Mensagens))
    End Sub

    ''' <summary>
    ''' Callers append the term id. CONCAT_WS skips NULL values, so a NULL column would shift every
    ''' later field in the expected string.
    ''' </summary>
    Const Linha = "SELECT CONCAT_WS('|', RA, CNPJagenteIntegracao, CNPJconcedente, supervisor, EstagioObrigatorio, DtInicio, HrInicio, HrFim, JornSemanal, ValorBolsa, Idapolice, EntregaTCE, StatusLocalizacao) FROM tces WHERE id = "

    <Fact>
    Public Sub Tce_CadastraPeloMenuEAlteraPeloHistorico()
        Entrar("admin")
        Run(Sub()
                Dim f = Abrir()
                Preencher(f, "2024001")
                ' Hours 8:00 to 12:00 show as 20 h for the term and 500 h still to complete.
                Assert.Equal("Total Horas do TCE:    20 hs", f.lb_TotalHorasDia.Text)
                Assert.Equal("Total de Horas a Integralizar:    500 hs", f.lb_TotalHorasCtt.Text)
                f.bt_Gravar.PerformClick()
            End Sub)
        Assert.True(Disse("cadastrado com sucesso"), String.Join("|", Mensagens))
        ' For the first term, the school as agent is stored as fourteen zeros, the weekly 20 comes
        ' from the hours, and the policy is 1. StatusLocalizacao comes from rb_Coordenador.
        Assert.Equal("2024001|00000000000000|11222333000181|JOAO|0|" & Format(Today, "yyyy-MM-dd") & "|08:00:00|12:00:00|20|800.00|1|1|coordenacao", Sql(Linha & "1"))
        Assert.Equal("MARIA", Sql("SELECT Aluno FROM alunos WHERE RA = '2024001'"))
        ' A mandatory term via the school: the school's own insurer is offered and its policy is the one stored.
        Run(Sub()
                Dim f = Telas.F_TCEnovo
                Preencher(f, "2024004", obrigatorio:=True)
                Assert.Equal("AP-300", f.cb_Apolice.Text)
                f.bt_Gravar.PerformClick()
            End Sub)
        ' The mandatory term stores policy 3 (AP-300), and the count subquery shows that no new
        ' policy row was created.
        Assert.Equal("1|3|3", Sql("SELECT CONCAT_WS('|', EstagioObrigatorio, Idapolice, (SELECT COUNT(*) FROM apolices)) FROM tces WHERE RA = '2024004'"))

        Run(Sub() Telas.F_Principal.MenuArquivo_Logoff.PerformClick())
        Run(Sub() GravarUsuario(0, "bia", "s3nha", "user", True))
        Login("bia", "s3nha")
        Run(Sub()
                Dim f = Abrir()
                ' A second user saves a term 200 to 380 days ahead, clear of the first term. A
                ' typed jornada of 15 leaves both hours at 00:00:00, and the agent's policy 2 is
                ' stored.
                Preencher(f, "2024001", agente:=True, inicio:=200, fim:=380, jornada:="15")
                f.bt_Gravar.PerformClick()
            End Sub)
        Assert.True(Disse("cadastrado com sucesso"), String.Join("|", Mensagens))
        ' The mandatory term took id 2, so this term is row 3.
        Assert.Equal("2024001|12345678000100|11222333000181|JOAO|0|" & Format(Today.AddDays(200), "yyyy-MM-dd") & "|00:00:00|00:00:00|15|800.00|2|1|coordenacao", Sql(Linha & "3"))

        Run(Sub()
                Dim f = Telas.F_TCEnovo
                f.rb_NaoObrigatorio.Checked = True
                Evento(f.tb_Matricula, "Enter")
                Digitar(f.tb_Matricula, "2024001", "LostFocus")
                ' bt_Anteriores opens F_Pesquisar with the student's earlier terms, and DoEvents
                ' lets it load.
                f.bt_Anteriores.PerformClick()
                Application.DoEvents()
                Dim g = Telas.F_Pesquisar.DataGridView1
                Dim args As New DataGridViewCellEventArgs(0, 1)
                ' OnCellClick and OnCellDoubleClick are protected, so reflection raises them as
                ' the mouse would. The double click on row index 1 loads term 3 back into
                ' F_TCEnovo.
                GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {args})
                GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {args})
                ' Only the supervisor changes. Saving a loaded term updates row 3 in place and
                ' reports "alterado" instead of adding a row.
                f.tb_Super.Text = "PEDRO"
                f.bt_Gravar.PerformClick()
            End Sub)
        Assert.True(Disse("alterado com sucesso"), String.Join("|", Mensagens))
        Assert.Equal("2024001|12345678000100|11222333000181|PEDRO|0|" & Format(Today.AddDays(200), "yyyy-MM-dd") & "|00:00:00|00:00:00|15|800.00|2|1|coordenacao", Sql(Linha & "3"))
    End Sub

    <Fact>
    Public Sub Gravar_RecusaTerminoAntesDoInicioJornadaAcimaDoCursoESemBolsa()
        Entrar("admin")
        Run(Sub()
                Dim f = Abrir()
                Preencher(f, "2024001")
                ' An end date one day before the start is refused first; each later step restores
                ' the previous field before breaking the next.
                Digitar(f.tb_dtTermino, Format(Today.AddDays(-1), "dd/MM/yyyy"))
                Gravar(f, "não pode ser anterior à data de início")
                Digitar(f.tb_dtTermino, Format(Today.AddDays(180), "dd/MM/yyyy"))
                ' 25 h exceeds the 20 h weekly maximum given to the course in the constructor.
                Digitar(f.tb_Jornada, "25")
                Gravar(f, "supera a máxima de 20 horas semanais permitida para o estágio deste curso (Art. 10 da Lei 11.788/08)")
                Digitar(f.tb_Jornada, "")
                Digitar(f.tb_Bolsa, "")
                Gravar(f, "Art. 12")
            End Sub)
        ' None of the three refusals wrote a term.
        Assert.Equal(0L, Tces())
    End Sub

    <Fact>
    Public Sub Entrada_RecusaPeriodoAbaixoDoMinimoEEmpresaSemAcordoNaModalidade()
        Entrar("admin")
        Run(Sub()
                Dim f = Abrir()
                f.rb_Obrigatorio.Checked = True
                ' With MatriculaInico set to "2024", an RA of "1" is refused and 2024 is offered
                ' as the suggested value.
                Config.MatriculaInico = "2024"
                Digitar(f.tb_Matricula, "1", "LostFocus")
                Assert.True(Disse("valor sugerido:   2024"))
                Digitar(f.tb_Matricula, "2024001", "LostFocus")
                f.cb_Curso.SelectedIndex = 0
                ' The course makes mandatory terms start at period 3, so 2 is refused and the
                ' field is emptied.
                Digitar(f.tb_Periodo, "2", "LostFocus")
                Assert.True(Disse("estágio obrigatório a partir do 3º período"))
                Assert.Equal("", f.tb_Periodo.Text)
                f.rb_AgenteIES.Checked = True
                Digitar(f.tb_CNPJ, SemAcordo, "LostFocus")
                Assert.True(Disse("Não consta Acordo de Cooperação com esta empresa"))
                ' A company without an agreement keeps the internship group disabled.
                Assert.False(f.gb_Estagio.Enabled)
                Mensagens.Clear()
                f.rb_AgenteOutro.Checked = True
                f.cb_AgenteInt.SelectedIndex = 0
                ' EmpresaB has only the "proprio" agreement, so going through an agent is refused.
                Digitar(f.tb_CNPJ, EmpresaB, "LostFocus")
                Assert.True(Disse("Não consta Acordo de Cooperação com esta empresa"))
                Assert.False(f.gb_Estagio.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub DoisAnos_ContaEstagiosAnterioresSoNaMesmaEmpresa()
        ' Written by SQL before the login: a student with an earlier term at EmpresaA that lasted
        ' 500 days (from 520 to 20 days ago).
        Sql("INSERT INTO alunos (RA, Aluno, idCurso) VALUES ('2024002', 'ANA', 1)")
        Sql("INSERT INTO tces (RA, CNPJconcedente, DtInicio, DtTermino, JornSemanal) VALUES ('2024002', '" & EmpresaA & "', CURDATE() - INTERVAL 520 DAY, CURDATE() - INTERVAL 20 DAY, 20)")
        Entrar("admin")
        Run(Sub()
                Dim f = Abrir()
                ' At EmpresaB the earlier term is not counted, so there is no Art. 11 box and
                ' Gravar stays enabled.
                Preencher(f, "2024002", cnpj:=EmpresaB, fim:=300)
                Assert.False(Disse("Art. 11"))
                Assert.True(f.bt_Gravar.Enabled)
                ' Switching to EmpresaA and leaving the end date again reruns the check. The
                ' earlier 500 days plus this 300-day term make 800 days, over two years, so Gravar
                ' is disabled.
                Digitar(f.tb_CNPJ, EmpresaA, "LostFocus")
                Digitar(f.tb_dtTermino, Format(Today.AddDays(300), "dd/MM/yyyy"))
                Assert.True(Disse("supera os dois anos preconizados pelo Art. 11"))
                Assert.False(f.bt_Gravar.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub Choque_RecusaEstagiosSimultaneosAcimaDoLimiteDoCurso()
        Sql("INSERT INTO alunos (RA, Aluno, idCurso) VALUES ('2024002', 'ANA', 1)")
        For Each cnpj In {EmpresaA, SemAcordo}
            ' Two current terms of 8 h a week each, from 30 days ago to 100 days ahead, at A and
            ' at SemAcordo.
            Sql("INSERT INTO tces (RA, CNPJconcedente, DtInicio, DtTermino, JornSemanal) VALUES ('2024002', '" & cnpj & "', CURDATE() - INTERVAL 30 DAY, CURDATE() + INTERVAL 100 DAY, 8)")
        Next
        Entrar("user", "bia")
        Run(Sub()
                Dim f = Abrir()
                Preencher(f, "2024002", cnpj:=EmpresaB, jornada:="10")
                ' A third term of 10 h at B overlapping both is refused, and the count stays 2.
                Gravar(f, "já possui/possuirár um ou mais estágios vigentes")
                Assert.Equal(2L, Tces())
                ' Starting 101 days ahead, after both terms end, the same term saves and the count
                ' becomes 3.
                Digitar(f.tb_dtInicio, Format(Today.AddDays(101), "dd/MM/yyyy"))
                Gravar(f, "cadastrado com sucesso")
            End Sub)
        Assert.Equal(3L, Tces())
    End Sub

    <Fact>
    Public Sub TceAntigo_GravaComAJornadaDosHorarios()
        Entrar("user", "bia")
        Run(Sub()
                Dim f = Telas.F_TCE
                ' F_TCE is opened by hand inside F_Principal, because no menu item is used to
                ' reach it here.
                f.MdiParent = Telas.F_Principal
                f.Show()
                Preencher(f, "2024003", agente:=True)
                ' Only the absence of a new row is checked for the early end date; no message text
                ' is asserted.
                Digitar(f.tb_dtTermino, Format(Today.AddDays(-1), "dd/MM/yyyy"))
                f.bt_Gravar.PerformClick()
                Assert.Equal(0L, Tces())
                Digitar(f.tb_dtTermino, Format(Today.AddDays(180), "dd/MM/yyyy"))
                Gravar(f, "cadastrado com sucesso")
            End Sub)
        ' The older form also derives 20 h a week from the hours and stores the agent's policy 2.
        Assert.Equal("2024003|12345678000100|11222333000181|JOAO|0|" & Format(Today, "yyyy-MM-dd") & "|08:00:00|12:00:00|20|800.00|2|1|coordenacao", Sql(Linha & "1"))
    End Sub

End Class
