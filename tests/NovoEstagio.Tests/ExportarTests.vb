Imports System.IO

''' <summary>
''' The constructor seeds the same data for every test and leaves the export screen open as admin,
''' so each test starts on F_Exportar.
''' </summary>
Public Class ExportarTests
    Inherits TesteDeTela

    ''' <summary>
    ''' These identifiers are reused by the seeding calls and by the expected rows.
    ''' </summary>
    Const EmpresaA = "11222333000181", EmpresaB = "44555666000181", Agente = "12345678000100"

    ''' <summary>Two courses, a student of each, service visits, agreements and terms of both, and the user "ana" (id 1) who recorded them.</summary>
    Public Sub New()
        Run(Sub()
                ' The courses are recorded in this order; the students below refer to them as 1
                ' and 2, and the export rows show Maria under DIREITO and Pedro under MEDICINA.
                GravarCurso(0, "DIREITO", "", "", 300, 3, 2, 0, 20, True, False, 0)
                GravarCurso(0, "MEDICINA", "", "", 300, 3, 2, 0, 20, True, False, 0)
                GravarAluno("novo", "2019001", "Maria", 1, "", "", "")
                GravarAluno("novo", "2019002", "Pedro", 2, "", "", "")
                GravarMotivoAtdo(0, "DÚVIDA", True)
                ' Maria's visit is in person and concluded; Pedro's is by e-mail and not
                ' concluded, which the filtered export shows as NÃO.
                GravarAtdo(0, "2019001", Today, Now, 1, "ok", "", "", "presencial", True, 1)
                GravarAtdo(0, "2019002", Today, Now, 1, "ver", "", "", "email", False, 1)
                GravarEmpresa(EmpresaA, "EMPRESA A", "juridica")
                GravarEmpresa(EmpresaB, "EMPRESA B", "juridica")
                GravarAcordo(0, EmpresaA, 1, Today.AddYears(-1), Today.AddYears(5), "proprio", "obrigt", 1)
                ' EmpresaB's course-2 agreement ended a year ago; the other two, both for course
                ' 1, run five more years, one of them through an agent.
                GravarAcordo(0, EmpresaB, 2, Today.AddYears(-3), Today.AddYears(-1), "indicacao", "nobrig", 1)
                GravarAcordo(0, EmpresaB, 1, Today.AddYears(-1), Today.AddYears(5), "agenteInt", "nobrig", 1)
                GravarAgente(Agente, "AGENTE X", "", Today.AddYears(-1), Today.AddYears(5), "", "", "", "", True, 1)
                GravarTCE(0, "2019001", 4, "00000000000000", EmpresaA, "JOAO", "", "", "", True, Today.AddDays(-30), Today.AddDays(100), "08:00", "12:00", "13:00", "17:00", 20, 800, 0, True, False, False, False, False, "IES", "sala estagio", 1)
                ' Pedro's term went through the agent and ended ten days ago; Maria's runs now,
                ' directly with EmpresaA.
                GravarTCE(0, "2019002", 4, Agente, EmpresaB, "JOSE", "", "", "", False, Today.AddDays(-200), Today.AddDays(-10), "08:00", "12:00", "13:00", "17:00", 20, 900, 0, True, False, False, False, False, "IES", "sala estagio", 1)
            End Sub)
        Entrar("admin")
        ' The screen is opened once here; each test sets its options in later Run calls.
        Run(Sub() Telas.F_Principal.MenuAdmin_ExportarExcel.PerformClick())
    End Sub

    ''' <summary>Presses Exportar and gives the lines of the sheet the Excel stand-in saved.</summary>
    Private Function Exportar() As String()
        ' Clearing first lets Single find exactly this export's save notice; none or two would
        ' throw.
        Mensagens.Clear()
        Run(Sub() Telas.F_Exportar.bt_Exportar.PerformClick())
        Dim aviso = Mensagens.Single(Function(m) m.StartsWith("Planilha salva em "))
        ' The saved file's path is the text after the fixed prefix.
        Dim arquivo = aviso.Substring("Planilha salva em ".Length)
        Dim linhas = File.ReadAllLines(arquivo)
        ' The file is deleted once read, so no exported sheet is left behind.
        File.Delete(arquivo)
        Return linhas
    End Function

    <Fact>
    Public Sub Exportar_SemTabelaRecusa()
        Run(Sub() Telas.F_Exportar.bt_Exportar.PerformClick())
        ' With no table chosen, the refusal is the only message.
        Assert.Equal({"Necessário informar a tabela a ser exportada!"}, Mensagens)
    End Sub

    <Fact>
    Public Sub Exportar_Atendimentos()
        Run(Sub() Telas.F_Exportar.rb_Atendimento.Checked = True)
        Dim todos = Exportar()
        ' A header plus one line per visit gives 3.
        Assert.Equal(3, todos.Length)
        ' Fields are double-quoted and separated by semicolons.
        Assert.StartsWith("""ORD"";""RA"";""ALUNO"";""CURSO""", todos(0))
        Assert.Contains("""2019001"";""MARIA"";""DIREITO""", todos(1))
        Run(Sub()
                Dim f = Telas.F_Exportar
                f.rb_Atendimento.Checked = True
                f.rb_03_gb01.Checked = True
                ' These two filter choices leave only Pedro's visit, whose row shows the e-mail
                ' means, NÃO for concluded and ana as the user who recorded it.
                f.rb_02_gb02.Checked = True
            End Sub)
        Dim linhas = Exportar()
        Assert.Equal(2, linhas.Length)
        Assert.Contains("""2019002"";""PEDRO"";""MEDICINA""", linhas(1))
        Assert.Contains("""email"";""NÃO"";""ana""", linhas(1))
    End Sub

    <Fact>
    Public Sub Exportar_Acordos()
        Run(Sub() Telas.F_Exportar.rb_Acordos.Checked = True)
        Dim todos = Exportar()
        Assert.Equal(3, todos.Length)
        Assert.StartsWith("""ORD"";""CNPJ"";""Tipo"";""RAZÃO SOCIAL""", todos(0))
        Run(Sub()
                Dim f = Telas.F_Exportar
                f.rb_Acordos.Checked = True
                f.rb_01_gb01.Checked = True
                f.cb_Curso.SelectedItem = "DIREITO"
                f.cb_agentes.Checked = False
            End Sub)
        Dim linhas = Exportar()
        Assert.Equal(3, linhas.Length)
        ' Every data row names DIREITO, and even with cb_agentes cleared the agent agreement is
        ' still listed.
        Assert.All(linhas.Skip(1), Sub(l) Assert.Contains("""DIREITO""", l))
        Assert.Contains("""Agente de Integração""", linhas(2))
        ' The six-month window, chosen under active ones, is dropped with the situation set to all.
        Run(Sub()
                Dim f = Telas.F_Exportar
                f.rb_Acordos.Checked = True
                f.rb_01_gb01.Checked = True
                f.rb_01_gb02.Checked = True
                f.rb_03_gb01.Checked = True
            End Sub)
        ' The result is a header plus two rows, as in the first export.
        Assert.Equal(3, Exportar().Length)
    End Sub

    <Fact>
    Public Sub Exportar_TCEs()
        Run(Sub() Telas.F_Exportar.rb_TCE.Checked = True)
        Dim todos = Exportar()
        Assert.Equal(3, todos.Length)
        Assert.StartsWith("""ORD"";""RA"";""ALUNO"";""CURSO""", todos(0))
        ' The first term's agent column reads FACULDADE MODELO, and the second's reads AGENTE X.
        Assert.Contains("""FACULDADE MODELO"";""EMPRESA A""", todos(1))
        Assert.Contains("""AGENTE X"";""EMPRESA B""", todos(2))
        Run(Sub()
                Dim f = Telas.F_Exportar
                f.rb_TCE.Checked = True
                f.cb_Curso.SelectedItem = "MEDICINA"
            End Sub)
        Dim linhas = Exportar()
        Assert.Equal(2, linhas.Length)
        ' ORD is 2 although this is the only row, so it is not a running count.
        Assert.StartsWith("""2"";""2019002""", linhas(1))
        Run(Sub()
                Dim f = Telas.F_Exportar
                f.rb_TCE.Checked = True
                f.cb_agentes.Checked = True
            End Sub)
        ' Checking cb_agentes still leaves a header and one term.
        Assert.Equal(2, Exportar().Length)
    End Sub

End Class
