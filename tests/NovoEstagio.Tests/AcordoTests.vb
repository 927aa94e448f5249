''' <summary>
''' Tests the cooperation-agreement screen F_Acordo, opened from the main menu while logged in as
''' admin. Each test first creates courses with GravarCurso inside Run. It then types a CPF or CNPJ
''' and fires Leave, checking that the number is validated and formatted. Next it fills in an
''' agreement and presses Gravar. Finally it checks the messages gathered in Mensagens and the rows
''' written to empresas and acordos, read back through Sql. GravarAcordoNaTela is the step both
''' saves share in the first test, so only the course differs between the two agreements.
''' </summary>
Public Class AcordoTests
    Inherits TesteDeTela

    ''' <summary>Fills the agreement fields of F_Acordo and presses Gravar.</summary>
    Private Sub GravarAcordoNaTela(f As F_Acordo, curso As Integer)
        f.cb_Curso.SelectedIndex = curso
        f.ob_Proprio.Checked = True
        f.ob_Obrigatorio.Checked = True
        ' The date is typed without leading zeros as 1/2/2026. The final query expects 2026-02-01,
        ' so the day comes first. Leave is fired so the field handles the short form before the
        ' end date is filled in.
        f.tb_dtAssinatura.Text = "1/2/2026"
        Evento(f.tb_dtAssinatura, "Leave")
        f.tb_dtEncerramento.Text = "31/01/2031"
        f.bt_Gravar.PerformClick()
    End Sub

    <Fact>
    Public Sub Acordo_DoisAcordosComAEmpresaListadosNoHistorico()
        Entrar("admin")
        Run(Sub()
                GravarCurso(0, "DIREITO", "", "", 0, 0, 0, 0, 0, True, False, 0)
                GravarCurso(0, "ENFERMAGEM", "", "", 0, 0, 0, 0, 0, True, False, 0)
                Telas.F_Principal.MenuSistemas_AC2.PerformClick()
                Dim f = Telas.F_Acordo
                ' A 14-digit number is taken as a CNPJ. After Leave it is formatted as
                ' 11.222.333/0001-81, and the empresas row is stored with PessoaTipo 'juridica'.
                f.tb_CNPJ.Text = "11222333000181"
                Evento(f.tb_CNPJ, "Leave")
                Assert.Equal("11.222.333/0001-81", f.tb_CNPJ.Text)
                f.tb_razao.Text = "Empresa Modelo Ltda"
                GravarAcordoNaTela(f, 0)
                ' the company is known now: its name comes back from empresas
                f.tb_razao.Clear()
                Evento(f.tb_CNPJ, "Leave")
                Assert.Equal("Empresa Modelo Ltda", f.tb_razao.Text)
                ' A second agreement is saved for the same company, this time with course index 1.
                ' The history search below should therefore list two rows.
                GravarAcordoNaTela(f, 1)
                f.bt_buscar.PerformClick()
                Application.DoEvents()
                Assert.Equal("Histórico de Acordos de Cooperação", Telas.F_Pesquisar.Text)
                Assert.Equal(2, Telas.F_Pesquisar.DataGridView1.Rows.Count)
            End Sub)
        Assert.Equal(2, Mensagens.Where(Function(m) m = "Acordo de Cooperação cadastrado com sucesso!").Count())
        Assert.Equal("juridica", Sql("SELECT PessoaTipo FROM empresas WHERE CNPJ_CPF = '11222333000181'"))
        ' MIN is taken over both acordos rows. Both were saved with the same date, form and type,
        ' so the result shows the stored codes 'proprio' and 'obrigt'.
        Assert.Equal("2026-02-01 proprio obrigt", Sql("SELECT CONCAT(MIN(dtAssinatura), ' ', MIN(formaAssinatura), ' ', MIN(tipoAssinatura)) FROM acordos"))
    End Sub

    <Fact>
    Public Sub Acordo_RecusaCPFInvalidoECampoVazio()
        Entrar("admin")
        Run(Sub()
                GravarCurso(0, "DIREITO", "", "", 0, 0, 0, 0, 0, True, False, 0)
                Telas.F_Principal.MenuSistemas_AC2.PerformClick()
                Dim f = Telas.F_Acordo
                ' These 11 digits differ from the valid CPF below only in the last check digit.
                ' Leave must reject the number and empty the field. Too short a value such as "12"
                ' is emptied the same way.
                f.tb_CNPJ.Text = "11144477736"
                Evento(f.tb_CNPJ, "Leave")
                Assert.Equal("", f.tb_CNPJ.Text)
                f.tb_CNPJ.Text = "12"
                Evento(f.tb_CNPJ, "Leave")
                Assert.Equal("", f.tb_CNPJ.Text)
                f.tb_CNPJ.Text = "11144477735"
                Evento(f.tb_CNPJ, "Leave")
                ' A valid 11-digit number is formatted as a CPF, and the company is stored as
                ' 'fisica'. ValidaCPF_CNPJ also accepts the formatted text.
                Assert.Equal("111.444.777-35", f.tb_CNPJ.Text)
                Assert.True(ValidaCPF_CNPJ(f.tb_CNPJ.Text))
                f.tb_razao.Text = "Fulano de Tal"
                f.cb_Curso.SelectedIndex = 0
                f.ob_Indicacao.Checked = True
                f.tb_dtAssinatura.Text = "01/02/2026"
                f.tb_dtEncerramento.Text = "31/01/2031"
                ' Neither Obrigatório nor Não obrigatório is chosen yet, so Gravar must refuse and
                ' write nothing. COUNT(*) comes back as a Long, hence the comparison with 0L.
                f.bt_Gravar.PerformClick()
                Assert.Equal(0L, Sql("SELECT COUNT(*) FROM acordos"))
                ' Once the type is chosen, the same form saves. The row keeps 'indicacao' from
                ' ob_Indicacao and 'nobrig' from this button.
                f.ob_NaoObrigatorio.Checked = True
                f.bt_Gravar.PerformClick()
            End Sub)
        Assert.True(Disse("O CNPJ ou CPF informado não pôde ser validado."))
        Assert.True(Disse("Para cadastro de um Acordo de Cooperação é necessário informar"))
        Assert.Equal("fisica", Sql("SELECT PessoaTipo FROM empresas WHERE CNPJ_CPF = '11144477735'"))
        Assert.Equal("indicacao nobrig", Sql("SELECT CONCAT(formaAssinatura, ' ', tipoAssinatura) FROM acordos"))
    End Sub

End Class
