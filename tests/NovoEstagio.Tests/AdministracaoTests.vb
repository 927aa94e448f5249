Imports System.Reflection

''' <summary>The screens of the menu Administração, logged in as an administrator.</summary>
Public Class AdministracaoTests
    Inherits TesteDeTela

    ''' <summary>Double-clicks the F_Pesquisar row whose first cell is this key, as the mouse would.</summary>
    Private Sub Escolher(chave As String)
        Dim g = Telas.F_Pesquisar.DataGridView1
        ' First throws if no row's first cell matches the key. The key is compared as text, so a
        ' numeric ID must be passed as a string such as "1".
        Dim linha = g.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString() = chave).Index
        ' OnCellClick and OnCellDoubleClick are protected on DataGridView, so they are called
        ' through reflection. Click comes before double-click, in the order a mouse produces them,
        ' and both use column 0 of the found row.
        For Each nome In {"OnCellClick", "OnCellDoubleClick"}
            GetType(DataGridView).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(0, linha)})
        Next
    End Sub

    <Fact>
    Public Sub Usuarios_CriaAlteraPelaPesquisaERemove()
        Entrar("admin")
        Run(Sub()
                Telas.F_Principal.MenuAdmin_Usuários.PerformClick()
                Dim f = Telas.F_Usuarios
                f.tb_Usuario.Text = "bruno"
                ' Leave on a user name that does not exist yet comes before the password is filled
                ' in, as a person tabbing through the form would do it.
                Evento(f.tb_Usuario, "Leave")
                f.tb_Senha.Text = "x1"
                f.tb_ConfSenha.Text = "x1"
                f.bx_Permissao.SelectedItem = "Usuário"
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Usuário incluso com sucesso!"), String.Join("|", Mensagens))

                ' DoEvents gives pending window work a chance to run before the search grid is
                ' read and after a row is picked.
                f.bt_buscar.PerformClick()
                Application.DoEvents()
                Escolher("bruno")
                Application.DoEvents()
                Assert.Equal("bruno", f.tb_Usuario.Text)
                Evento(f.tb_Usuario, "Leave")
                Assert.Equal("Usuário", f.bx_Permissao.SelectedItem)
                ' New passwords are given without retyping the current one in tb_Senha. The change
                ' must be refused, and the stored password stays x1.
                f.tb_ConfSenha.Text = "y2"
                f.tb_ConfNewSenha.Text = "y2"
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("A senha informada não corresponde"), String.Join("|", Mensagens))
                Assert.Equal("x1", Sql("SELECT senha FROM usuarios WHERE usuario = 'bruno'"))
                ' With the current password x1 and a matching new y2, the change is accepted. The
                ' permission "Administrador" is stored as 'admin', and the user stays active with
                ' ativo 1.
                f.tb_Senha.Text = "x1"
                f.tb_ConfSenha.Text = "y2"
                f.tb_ConfNewSenha.Text = "y2"
                f.bx_Permissao.SelectedItem = "Administrador"
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Usuário alterado com sucesso!"), String.Join("|", Mensagens))
                Assert.Equal("admin|y2|1", Sql("SELECT CONCAT(permissao, '|', senha, '|', ativo) FROM usuarios WHERE usuario = 'bruno'"))

                f.tb_Usuario.Text = "bruno"
                Evento(f.tb_Usuario, "Leave")
                ' After removal, the search lists only ana. The final check shows that bruno's row
                ' is still in usuarios with ativo 0.
                f.bt_Excluir.PerformClick()
                Assert.True(Disse("Usuário removido com sucesso!"), String.Join("|", Mensagens))
                f.bt_buscar.PerformClick()
                Application.DoEvents()
                Assert.Equal({"ana"}, Telas.F_Pesquisar.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))
            End Sub)
        Assert.Equal(0, CInt(Sql("SELECT ativo FROM usuarios WHERE usuario = 'bruno'")))
    End Sub

    <Fact>
    Public Sub Usuarios_CoordenadorIncluiExcluiCursoETodos()
        Entrar("admin")
        Run(Sub()
                GravarCurso(0, "DIREITO", "", "", 0, 0, 0, 0, 0, True, False, 0)
                GravarCurso(0, "ENFERMAGEM", "", "", 0, 0, 0, 0, 0, True, False, 0)
                Telas.F_Principal.MenuAdmin_Usuários.PerformClick()
                Dim f = Telas.F_Usuarios
                f.tb_Usuario.Text = "carla"
                Evento(f.tb_Usuario, "Leave")
                f.ActiveControl = f.tb_Senha
                f.tb_Senha.Text = "c1"
                f.tb_ConfSenha.Text = "c1"
                f.bx_Permissao.SelectedItem = "Coordenador"
                f.TabControl1.SelectedTab = f.TabCoord
                f.ActiveControl = f.cb_todosCursos
                f.cb_todosCursos.Checked = True
                Assert.True(Disse("Necessário gravar o coordenador antes"), String.Join("|", Mensagens))
                f.cb_todosCursos.Checked = False
                f.cb_curso1.SelectedIndex = 0
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Usuário incluso com sucesso!"), String.Join("|", Mensagens))

                f.tb_Usuario.Text = "carla"
                Evento(f.tb_Usuario, "Leave")
                f.ActiveControl = f.tb_Senha
                f.TabControl1.SelectedTab = f.TabCoord
                f.cb_curso1.SelectedIndex = 1
                ' ENFERMAGEM is added to carla's list. The course picked when she was created is
                ' not stored in coordenadores: after ENFERMAGEM is removed below, the table is
                ' empty.
                f.bt_incluir.PerformClick()
                Assert.True(Disse("Curso incluído com sucesso"), String.Join("|", Mensagens))
                Assert.Equal("ENFERMAGEM", f.dgv_cursosCoord.Rows(0).Cells(0).Value)
                ' ENFERMAGEM was the second course created, so its ID is 2. carla's rows in
                ' coordenadores use idusuario 2.
                Assert.Equal("2", CStr(Sql("SELECT idCurso1 FROM coordenadores WHERE idusuario = 2")))
                ' Picking a course that is already in the list turns bt_incluir into Excluir. The
                ' same button then removes the course.
                f.cb_curso1.SelectedIndex = 1
                Assert.Equal("Excluir", f.bt_incluir.Text)
                f.bt_incluir.PerformClick()
                Assert.True(Disse("Curso removido com sucesso"), String.Join("|", Mensagens))
                Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM coordenadores")))

                f.ActiveControl = f.cb_todosCursos
                f.cb_todosCursos.Checked = True
                f.tb_Usuario.Text = "carla"
                Evento(f.tb_Usuario, "Leave")
                Assert.True(f.cb_todosCursos.Checked)
                f.tb_Senha.Text = "c1"
                f.tb_ConfSenha.Text = "c2"
                f.tb_ConfNewSenha.Text = "c2"
                f.ActiveControl = f.bt_Gravar
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Usuário alterado com sucesso!"), String.Join("|", Mensagens))
            End Sub)
        Assert.Equal("1", CStr(Sql("SELECT GROUP_CONCAT(todosCursos) FROM coordenadores WHERE idusuario = 2")))
    End Sub

    <Fact>
    Public Sub Cursos_CriaAlteraEPesquisa()
        Entrar("admin")
        Run(Sub()
                Telas.F_Principal.MenuAdmin_Cursos.PerformClick()
                Dim f = Telas.F_Cursos
                f.cb_Curso.Text = "ENFERMAGEM"
                Evento(f.cb_Curso, "Leave")
                f.tb_Coordenador.Text = "ANA"
                ' "300h" is not a number, so Gravar must be refused with the number message. The
                ' plain "300" that follows is accepted.
                f.tb_HsEstagio.Text = "300h"
                f.rb_Ativo.Checked = True
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("O valor informado não é um número válido"), String.Join("|", Mensagens))
                f.tb_HsEstagio.Text = "300"
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Curso cadastrado com sucesso!"), String.Join("|", Mensagens))
                ' Course items show the ID zero-padded to three digits, then " | " and the name.
                ' For example, ID 1 gives "001 | ENFERMAGEM".
                Assert.Equal("001 | ENFERMAGEM", f.cb_Curso.Items(0))

                f.cb_Curso.SelectedIndex = 0
                Assert.Equal("ANA", f.tb_Coordenador.Text)
                Assert.Equal("300", f.tb_HsEstagio.Text)
                f.tb_Coordenador.Text = "BETO"
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Curso alterado com sucesso!"), String.Join("|", Mensagens))

                f.cb_Curso.Text = "DIREITO"
                Evento(f.cb_Curso, "Leave")
                f.tb_Coordenador.Text = "CARLA"
                ' Ativo is set again because typing a new course name starts a new record. The
                ' second course then appears as "002 | DIREITO".
                f.rb_Ativo.Checked = True
                f.bt_Gravar.PerformClick()
                Assert.Equal({"001 | ENFERMAGEM", "002 | DIREITO"}, f.cb_Curso.Items.Cast(Of String)())
                f.cb_Curso.SelectedIndex = 1
                Assert.Equal("CARLA", f.tb_Coordenador.Text)

                f.bt_buscar.PerformClick()
                Application.DoEvents()
                ' The search grid's first column holds the plain ID. Choosing "1" loads "001 |
                ' ENFERMAGEM" with the changed coordinator BETO.
                Escolher("1")
                Application.DoEvents()
                Assert.Equal("001 | ENFERMAGEM", f.cb_Curso.Text)
                Assert.Equal("BETO", f.tb_Coordenador.Text)

                ' perAutNaoObrigatorio is set directly in the table for course 2. Selecting that
                ' course must then fail with a load message and leave the combo text empty.
                Sql("UPDATE cursos SET perAutNaoObrigatorio = 12 WHERE ID = 2")
                f.cb_Curso.SelectedIndex = 1
                Assert.True(Disse("Não foi possível carregar os dados do curso."), String.Join("|", Mensagens))
                Assert.Equal("", f.cb_Curso.Text)
            End Sub)
        ' CONCAT_WS puts the total course count, 2, in front of course 1's stored fields.
        Assert.Equal("2|ENFERMAGEM|BETO|300|1", Sql("SELECT CONCAT_WS('|', (SELECT COUNT(*) FROM cursos), curso, coordenador, horasEstagio, ativo) FROM cursos WHERE ID = 1"))
    End Sub

    <Fact>
    Public Sub Agentes_CnpjConferidoCriaEAlteraPelaPesquisa()
        Entrar("admin")
        Run(Sub()
                Telas.F_Principal.MenuAdmin_AgentesIntegacao.PerformClick()
                Dim f = Telas.F_Agente
                ' This CNPJ differs from the valid one below only in the last digit. It must be
                ' reported as not validated, and gb_status stays disabled.
                f.tb_CNPJ.Text = "11222333000180"
                Evento(f.tb_CNPJ, "Leave")
                Assert.True(Disse("não pôde ser validado"), String.Join("|", Mensagens))
                Assert.False(f.gb_status.Enabled)
                f.tb_CNPJ.Text = "12"
                Evento(f.tb_CNPJ, "Leave")
                Evento(f.tb_razao, "Enter")
                ' Two invalid values were given, one per Leave, and exactly two validation
                ' messages must exist. Entering tb_razao after the invalid "12" adds no third
                ' message.
                Assert.Equal(2, Mensagens.Where(Function(m) m.Contains("não pôde ser validado")).Count)
                f.tb_CNPJ.Text = "11222333000181"
                Evento(f.tb_CNPJ, "Leave")
                Assert.Equal("11.222.333/0001-81", f.tb_CNPJ.Text)
                Evento(f.tb_razao, "Enter")
                f.tb_razao.Text = "CIEE"
                f.rb_assinado.Checked = True
                f.tb_dtAssinatura.Text = "01/02/2024"
                f.rb_autorizado.Checked = True
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Agente de Itegração cadastrado com sucesso!"), String.Join("|", Mensagens))

                f.bt_buscar.PerformClick()
                Application.DoEvents()
                ' The search grid keys agents by the unformatted CNPJ. Leave and Enter are fired
                ' afterwards so the screen shows the stored data, with the date as dd/MM/yyyy.
                Escolher("11222333000181")
                Application.DoEvents()
                Evento(f.tb_CNPJ, "Leave")
                Evento(f.tb_razao, "Enter")
                Assert.Equal("CIEE", f.tb_razao.Text)
                Assert.Equal("01/02/2024", f.tb_dtAssinatura.Text)
                Assert.True(f.rb_autorizado.Checked)
                f.tb_razao.Text = "CIEE GO"
                f.rb_naoAutorizado.Checked = True
                ' Enter on tb_razao after an edit must keep the typed name "CIEE GO" rather than
                ' reload the stored "CIEE".
                Evento(f.tb_razao, "Enter")
                Assert.Equal("CIEE GO", f.tb_razao.Text)
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Agente de Itegração alterado com sucesso!"), String.Join("|", Mensagens))
            End Sub)
        ' The assinado date is stored as 2024-02-01 and dtVigencia stays null. naoAutorizado is
        ' stored as atvo 0.
        Assert.Equal("CIEE GO|2024-02-01|-|0", Sql("SELECT CONCAT_WS('|', AgenteInt, dtAssinatura, IFNULL(dtVigencia, '-'), atvo) FROM agentes WHERE CNPJ_AgenteInt = '11222333000181'"))
    End Sub

    <Fact>
    Public Sub Apolices_IesAgenteConcedenteEAlteracaoPelaPesquisa()
        ' The flag is set before logging in, and the test saves and then changes policies with it
        ' on.
        Config.alterarApolices = True
        Entrar("admin")
        Run(Sub()
                ' The agent is created with 1900-01-01 for both dates, the same placeholder form
                ' used elsewhere for an empty date.
                GravarAgente("11222333000181", "CIEE", "assinado", CDate("1900-01-01"), CDate("1900-01-01"), "", "", "", "", True, 1)
                GravarSeguradora(0, "PORTO SEGURO")
                Telas.F_Principal.MenuAdmin_ApoliceSeguro.PerformClick()
                Dim f = Telas.F_Apolices
                ' The agent combo has one item per agentes row. The insurer combo lists only PORTO
                ' SEGURO, as "001 | PORTO SEGURO".
                Assert.Equal(CInt(Sql("SELECT COUNT(*) FROM agentes")), f.cb_agente.Items.Count)
                Assert.Equal({"001 | PORTO SEGURO"}, f.cb_razao.Items.Cast(Of String))

                f.ob_apoliceIES.Checked = True
                ' MAPFRE is typed rather than picked from the list. It ends up in seguradoras as
                ' the second insurer, and the IES policy stores idSeguradora 2.
                f.cb_razao.Text = "MAPFRE"
                f.tb_numApolice.Text = "IES-1"
                f.tb_vigenciaDE.Text = "01/01/2024"
                f.bt_Gravar.PerformClick()
                f.ob_apoliceAgente.Checked = True
                f.cb_agente.SelectedItem = "CIEE | 11222333000181"
                f.cb_razao.SelectedIndex = 0
                f.tb_numApolice.Text = "AG-2"
                f.bt_Gravar.PerformClick()
                ' The policy for the concedente company, like the IES one, stores a CNPJ of
                ' fourteen zeros. Only the agent policy keeps the agent's CNPJ.
                f.ob_apoliceConcedente.Checked = True
                f.cb_razao.SelectedIndex = 0
                f.tb_numApolice.Text = "EC-3"
                f.tb_vigenciaATE.Text = "31/12/2025"
                f.bt_Gravar.PerformClick()
                Assert.Equal(3, Mensagens.Where(Function(m) m = "Apólice de Seguro cadastrado com sucesso!").Count)

                f.bt_buscar.PerformClick()
                Application.DoEvents()
                ' ID 2 is the agent policy AG-2. Choosing it must reload the policy type, agent,
                ' insurer and number.
                Escolher("2")
                Application.DoEvents()
                Assert.True(f.ob_apoliceAgente.Checked)
                Assert.Equal("CIEE | 11222333000181", f.cb_agente.Text)
                Assert.Equal("001 | PORTO SEGURO", f.cb_razao.Text)
                Assert.Equal("AG-2", f.tb_numApolice.Text)
                f.tb_numApolice.Text = "AG-22"
                f.tb_vigenciaATE.Text = "30/06/2025"
                f.bt_Gravar.PerformClick()
                Assert.True(Disse("Apólice de Seguro alterado com sucesso!"), String.Join("|", Mensagens))
            End Sub)
        ' Only IES-1 keeps a vigenciaDE. AG-22 keeps the end date set in the change, and EC-3
        ' keeps its own 2025-12-31.
        Assert.Equal("IES-1|própria|00000000000000|2|2024-01-01|-;AG-22|agente int|11222333000181|1|-|2025-06-30;EC-3|emp concedente|00000000000000|1|-|2025-12-31",
                     Sql("SELECT GROUP_CONCAT(CONCAT_WS('|', numApolice, tipoVinculo, CNPJagenteInt, idSeguradora, IFNULL(vigenciaDE, '-'), IFNULL(vigenciaATE, '-')) ORDER BY id SEPARATOR ';') FROM apolices"))
        Assert.Equal("PORTO SEGURO;MAPFRE", Sql("SELECT GROUP_CONCAT(seguradora ORDER BY id SEPARATOR ';') FROM seguradoras"))
    End Sub

    <Fact>
    Public Sub Motivos_RenomeiaDesativaEAtiva()
        Entrar("admin")
        Run(Sub()
                GravarMotivoAtdo(0, "ESTAGIO", True)
                ' DOCUMENTOS is created inactive, so selecting it must check ob_statusInativo.
                ' Activating it stores ativo 1.
                GravarMotivoAtdo(0, "DOCUMENTOS", False)
                Telas.F_Principal.MenuAdmin_MotivoAtdo.PerformClick()
                Dim f = Telas.F_AtendimentoMotivo
                Assert.Equal({"ESTAGIO", "DOCUMENTOS"}, f.cb_motivoOriginal.Items.Cast(Of String))
                f.cb_motivoOriginal.SelectedItem = "ESTAGIO"
                Assert.True(f.ob_statusAtivo.Checked)
                ' The new name is typed in lower case with accents and stored in upper case as
                ' ESTÁGIO OBRIGATÓRIO, with ativo 0.
                f.tb_motivoNovo.Text = "estágio obrigatório"
                f.ob_statusInativo.Checked = True
                f.bt_Gravar.PerformClick()
                f.cb_motivoOriginal.SelectedItem = "DOCUMENTOS"
                Assert.True(f.ob_statusInativo.Checked)
                f.ob_statusAtivo.Checked = True
                f.bt_Gravar.PerformClick()
            End Sub)
        Assert.Equal(2, Mensagens.Where(Function(m) m = "Motivo de atendimento alterado com sucesso!").Count)
        Assert.Equal("ESTÁGIO OBRIGATÓRIO|0;DOCUMENTOS|1", Sql("SELECT GROUP_CONCAT(CONCAT(motivo, '|', ativo) ORDER BY ID SEPARATOR ';') FROM atendimentomotivo"))
    End Sub

    <Fact>
    Public Sub Motivos_ParametroNaoGravadoNaoMudaNemDizSucesso()
        Entrar("admin")
        ' Without this column, the parameter cannot be saved.
        Sql("ALTER TABLE licencas DROP COLUMN User_CadMotivoAtdo")
        Run(Sub()
                Telas.F_Principal.MenuAdmin_MotivoAtdo.PerformClick()
                Dim f = Telas.F_AtendimentoMotivo
                f.ob_novoMotivoNao.Checked = True
                ' The error must name the column, and no success message may appear. The option
                ' then goes back to Sim, and Config.User_CadMotivoAtdo stays True.
                Assert.True(Disse("User_CadMotivoAtdo") And Not Disse("Parâmetro alterado com sucesso!"), String.Join("|", Mensagens))
                Assert.True(f.ob_novoMotivoSim.Checked And Config.User_CadMotivoAtdo)
            End Sub)
    End Sub

    <Fact>
    Public Sub Gravar_RecusadoAoSuporte()
        ' Logged in as suporte, Gravar on a new course must be refused with the support message,
        ' and the cursos table stays empty.
        Entrar("suporte")
        Run(Sub()
                Telas.F_Principal.MenuAdmin_Cursos.PerformClick()
                Dim f = Telas.F_Cursos
                f.cb_Curso.Text = "DIREITO"
                Evento(f.cb_Curso, "Leave")
                f.rb_Ativo.Checked = True
                f.bt_Gravar.PerformClick()
            End Sub)
        Assert.True(Disse("Ação não permitida para o usuário de Suporte"), String.Join("|", Mensagens))
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM cursos")))
    End Sub

End Class
