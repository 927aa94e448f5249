Partial Class F_TCE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb_Aluno = New System.Windows.Forms.GroupBox()
        Me.tb_Periodo = New System.Windows.Forms.TextBox()
        Me.lb_Periodo = New System.Windows.Forms.Label()
        Me.lb_Fone2 = New System.Windows.Forms.Label()
        Me.tb_Fone2 = New System.Windows.Forms.TextBox()
        Me.tb_Fone1 = New System.Windows.Forms.TextBox()
        Me.lb_Fone1 = New System.Windows.Forms.Label()
        Me.tb_Email = New System.Windows.Forms.TextBox()
        Me.lb_Email = New System.Windows.Forms.Label()
        Me.cb_Curso = New System.Windows.Forms.ComboBox()
        Me.lb_Curso = New System.Windows.Forms.Label()
        Me.bt_Anteriores = New System.Windows.Forms.Button()
        Me.tb_Nome = New System.Windows.Forms.TextBox()
        Me.lb_Nome = New System.Windows.Forms.Label()
        Me.tb_Matricula = New System.Windows.Forms.TextBox()
        Me.lb_Matricula = New System.Windows.Forms.Label()
        Me.lb_obs1 = New System.Windows.Forms.Label()
        Me.gb_Agente = New System.Windows.Forms.GroupBox()
        Me.cb_AgenteInt = New System.Windows.Forms.ComboBox()
        Me.rb_AgenteOutro = New System.Windows.Forms.RadioButton()
        Me.rb_AgenteIES = New System.Windows.Forms.RadioButton()
        Me.gb_Concedente = New System.Windows.Forms.GroupBox()
        Me.lb_vigenciaAte = New System.Windows.Forms.Label()
        Me.lb_assinadoEm = New System.Windows.Forms.Label()
        Me.bt_acordo = New System.Windows.Forms.Button()
        Me.tb_Conselho = New System.Windows.Forms.TextBox()
        Me.lb_Conselho = New System.Windows.Forms.Label()
        Me.lb_FoneSuper2 = New System.Windows.Forms.Label()
        Me.tb_FoneSuper2 = New System.Windows.Forms.TextBox()
        Me.tb_FoneSuper1 = New System.Windows.Forms.TextBox()
        Me.lb_FoneSuper1 = New System.Windows.Forms.Label()
        Me.tb_Super = New System.Windows.Forms.TextBox()
        Me.lb_Super = New System.Windows.Forms.Label()
        Me.tb_Razao = New System.Windows.Forms.TextBox()
        Me.lb_Razao = New System.Windows.Forms.Label()
        Me.tb_CNPJ = New System.Windows.Forms.TextBox()
        Me.lb_CNPJ = New System.Windows.Forms.Label()
        Me.gb_Estagio = New System.Windows.Forms.GroupBox()
        Me.tb_Bolsa = New System.Windows.Forms.TextBox()
        Me.lb_Bolsa = New System.Windows.Forms.Label()
        Me.gb_Jornada = New System.Windows.Forms.GroupBox()
        Me.tb_Jornada = New System.Windows.Forms.TextBox()
        Me.lb_Jornada = New System.Windows.Forms.Label()
        Me.lb_TotalHorasCtt = New System.Windows.Forms.Label()
        Me.lb_TotalHorasDia = New System.Windows.Forms.Label()
        Me.tb_hrIntervalTermino = New System.Windows.Forms.TextBox()
        Me.lb_hrIntervalTermino = New System.Windows.Forms.Label()
        Me.tb_hrIntervalInicio = New System.Windows.Forms.TextBox()
        Me.lb_hrIntervalInicio = New System.Windows.Forms.Label()
        Me.tb_hrTermino = New System.Windows.Forms.TextBox()
        Me.lb_hrTermino = New System.Windows.Forms.Label()
        Me.tb_hrInicio = New System.Windows.Forms.TextBox()
        Me.lb_hrInicio = New System.Windows.Forms.Label()
        Me.tb_dtTermino = New System.Windows.Forms.TextBox()
        Me.dt_Termino = New System.Windows.Forms.Label()
        Me.tb_dtInicio = New System.Windows.Forms.TextBox()
        Me.lb_dtInicio = New System.Windows.Forms.Label()
        Me.lb_obs2 = New System.Windows.Forms.Label()
        Me.lb_obs3 = New System.Windows.Forms.Label()
        Me.rb_NaoObrigatorio = New System.Windows.Forms.RadioButton()
        Me.rb_Obrigatorio = New System.Windows.Forms.RadioButton()
        Me.gb_Seguradora = New System.Windows.Forms.GroupBox()
        Me.cb_Apolice = New System.Windows.Forms.ComboBox()
        Me.cb_Companhia = New System.Windows.Forms.ComboBox()
        Me.lb_Apolice = New System.Windows.Forms.Label()
        Me.lb_Companhia = New System.Windows.Forms.Label()
        Me.gb_Documentos = New System.Windows.Forms.GroupBox()
        Me.cb_Aproveitamento = New System.Windows.Forms.CheckBox()
        Me.cb_Relatorio = New System.Windows.Forms.CheckBox()
        Me.cb_Aditivo = New System.Windows.Forms.CheckBox()
        Me.cb_PlanAtividades = New System.Windows.Forms.CheckBox()
        Me.cb_TCE = New System.Windows.Forms.CheckBox()
        Me.gb_Localizacao = New System.Windows.Forms.GroupBox()
        Me.cb_ArquivadoStEstagio = New System.Windows.Forms.CheckBox()
        Me.cb_ArquivadoSecretaria = New System.Windows.Forms.CheckBox()
        Me.rb_Arquivado = New System.Windows.Forms.RadioButton()
        Me.rb_devolvido = New System.Windows.Forms.RadioButton()
        Me.rb_Aluno = New System.Windows.Forms.RadioButton()
        Me.rb_Coordenador = New System.Windows.Forms.RadioButton()
        Me.gb_TipoEstagio = New System.Windows.Forms.GroupBox()
        Me.lb_idTCE = New System.Windows.Forms.Label()
        Me.lb_idSeguradora = New System.Windows.Forms.Label()
        Me.lb_idApolice = New System.Windows.Forms.Label()
        Me.lb_idCurso = New System.Windows.Forms.Label()
        Me.bt_limpar = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gb_Aluno.SuspendLayout()
        Me.gb_Agente.SuspendLayout()
        Me.gb_Concedente.SuspendLayout()
        Me.gb_Estagio.SuspendLayout()
        Me.gb_Jornada.SuspendLayout()
        Me.gb_Seguradora.SuspendLayout()
        Me.gb_Documentos.SuspendLayout()
        Me.gb_Localizacao.SuspendLayout()
        Me.gb_TipoEstagio.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb_Aluno
        '
        Me.gb_Aluno.Controls.Add(Me.tb_Periodo)
        Me.gb_Aluno.Controls.Add(Me.lb_Periodo)
        Me.gb_Aluno.Controls.Add(Me.lb_Fone2)
        Me.gb_Aluno.Controls.Add(Me.tb_Fone2)
        Me.gb_Aluno.Controls.Add(Me.tb_Fone1)
        Me.gb_Aluno.Controls.Add(Me.lb_Fone1)
        Me.gb_Aluno.Controls.Add(Me.tb_Email)
        Me.gb_Aluno.Controls.Add(Me.lb_Email)
        Me.gb_Aluno.Controls.Add(Me.cb_Curso)
        Me.gb_Aluno.Controls.Add(Me.lb_Curso)
        Me.gb_Aluno.Controls.Add(Me.bt_Anteriores)
        Me.gb_Aluno.Controls.Add(Me.tb_Nome)
        Me.gb_Aluno.Controls.Add(Me.lb_Nome)
        Me.gb_Aluno.Controls.Add(Me.tb_Matricula)
        Me.gb_Aluno.Controls.Add(Me.lb_Matricula)
        Me.gb_Aluno.Controls.Add(Me.lb_obs1)
        Me.gb_Aluno.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.gb_Aluno.Location = New System.Drawing.Point(5, 102)
        Me.gb_Aluno.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.gb_Aluno.Name = "gb_Aluno"
        Me.gb_Aluno.Padding = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.gb_Aluno.Size = New System.Drawing.Size(615, 167)
        Me.gb_Aluno.TabIndex = 1
        Me.gb_Aluno.TabStop = False
        Me.gb_Aluno.Text = "Dados do Aluno"
        '
        'tb_Periodo
        '
        Me.tb_Periodo.Location = New System.Drawing.Point(568, 128)
        Me.tb_Periodo.MaxLength = 2
        Me.tb_Periodo.Name = "tb_Periodo"
        Me.tb_Periodo.Size = New System.Drawing.Size(37, 25)
        Me.tb_Periodo.TabIndex = 15
        Me.tb_Periodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_Periodo
        '
        Me.lb_Periodo.AutoSize = True
        Me.lb_Periodo.Location = New System.Drawing.Point(498, 131)
        Me.lb_Periodo.Name = "lb_Periodo"
        Me.lb_Periodo.Size = New System.Drawing.Size(63, 20)
        Me.lb_Periodo.TabIndex = 14
        Me.lb_Periodo.Text = "Período"
        '
        'lb_Fone2
        '
        Me.lb_Fone2.AutoSize = True
        Me.lb_Fone2.Location = New System.Drawing.Point(296, 132)
        Me.lb_Fone2.Name = "lb_Fone2"
        Me.lb_Fone2.Size = New System.Drawing.Size(46, 20)
        Me.lb_Fone2.TabIndex = 13
        Me.lb_Fone2.Text = "Fone"
        '
        'tb_Fone2
        '
        Me.tb_Fone2.Location = New System.Drawing.Point(346, 128)
        Me.tb_Fone2.MaxLength = 20
        Me.tb_Fone2.Name = "tb_Fone2"
        Me.tb_Fone2.Size = New System.Drawing.Size(121, 25)
        Me.tb_Fone2.TabIndex = 12
        Me.tb_Fone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb_Fone1
        '
        Me.tb_Fone1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tb_Fone1.Location = New System.Drawing.Point(158, 128)
        Me.tb_Fone1.MaxLength = 20
        Me.tb_Fone1.Name = "tb_Fone1"
        Me.tb_Fone1.Size = New System.Drawing.Size(121, 25)
        Me.tb_Fone1.TabIndex = 11
        Me.tb_Fone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_Fone1
        '
        Me.lb_Fone1.AutoSize = True
        Me.lb_Fone1.Location = New System.Drawing.Point(7, 131)
        Me.lb_Fone1.Name = "lb_Fone1"
        Me.lb_Fone1.Size = New System.Drawing.Size(46, 20)
        Me.lb_Fone1.TabIndex = 9
        Me.lb_Fone1.Text = "Fone"
        '
        'tb_Email
        '
        Me.tb_Email.Location = New System.Drawing.Point(85, 94)
        Me.tb_Email.MaxLength = 200
        Me.tb_Email.Name = "tb_Email"
        Me.tb_Email.Size = New System.Drawing.Size(520, 25)
        Me.tb_Email.TabIndex = 8
        '
        'lb_Email
        '
        Me.lb_Email.AutoSize = True
        Me.lb_Email.Location = New System.Drawing.Point(7, 97)
        Me.lb_Email.Name = "lb_Email"
        Me.lb_Email.Size = New System.Drawing.Size(53, 20)
        Me.lb_Email.TabIndex = 7
        Me.lb_Email.Text = "E-mail"
        '
        'cb_Curso
        '
        Me.cb_Curso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Curso.FormattingEnabled = True
        Me.cb_Curso.Location = New System.Drawing.Point(397, 25)
        Me.cb_Curso.Name = "cb_Curso"
        Me.cb_Curso.Size = New System.Drawing.Size(208, 26)
        Me.cb_Curso.TabIndex = 6
        '
        'lb_Curso
        '
        Me.lb_Curso.AutoSize = True
        Me.lb_Curso.Location = New System.Drawing.Point(341, 29)
        Me.lb_Curso.Name = "lb_Curso"
        Me.lb_Curso.Size = New System.Drawing.Size(51, 20)
        Me.lb_Curso.TabIndex = 5
        Me.lb_Curso.Text = "Curso"
        '
        'bt_Anteriores
        '
        Me.bt_Anteriores.Enabled = False
        Me.bt_Anteriores.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.bt_Anteriores.Location = New System.Drawing.Point(224, 25)
        Me.bt_Anteriores.Name = "bt_Anteriores"
        Me.bt_Anteriores.Size = New System.Drawing.Size(94, 27)
        Me.bt_Anteriores.TabIndex = 4
        Me.bt_Anteriores.Text = "Ver Histórico"
        Me.bt_Anteriores.UseVisualStyleBackColor = True
        '
        'tb_Nome
        '
        Me.tb_Nome.Location = New System.Drawing.Point(85, 60)
        Me.tb_Nome.MaxLength = 150
        Me.tb_Nome.Name = "tb_Nome"
        Me.tb_Nome.Size = New System.Drawing.Size(520, 25)
        Me.tb_Nome.TabIndex = 3
        '
        'lb_Nome
        '
        Me.lb_Nome.AutoSize = True
        Me.lb_Nome.Location = New System.Drawing.Point(7, 63)
        Me.lb_Nome.Name = "lb_Nome"
        Me.lb_Nome.Size = New System.Drawing.Size(51, 20)
        Me.lb_Nome.TabIndex = 2
        Me.lb_Nome.Text = "Nome"
        '
        'tb_Matricula
        '
        Me.tb_Matricula.Location = New System.Drawing.Point(85, 26)
        Me.tb_Matricula.Name = "tb_Matricula"
        Me.tb_Matricula.Size = New System.Drawing.Size(133, 25)
        Me.tb_Matricula.TabIndex = 1
        '
        'lb_Matricula
        '
        Me.lb_Matricula.AutoSize = True
        Me.lb_Matricula.Location = New System.Drawing.Point(7, 29)
        Me.lb_Matricula.Name = "lb_Matricula"
        Me.lb_Matricula.Size = New System.Drawing.Size(73, 20)
        Me.lb_Matricula.TabIndex = 0
        Me.lb_Matricula.Text = "Matrícula"
        '
        'lb_obs1
        '
        Me.lb_obs1.AutoSize = True
        Me.lb_obs1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!)
        Me.lb_obs1.ForeColor = System.Drawing.Color.Red
        Me.lb_obs1.Location = New System.Drawing.Point(51, 134)
        Me.lb_obs1.Name = "lb_obs1"
        Me.lb_obs1.Size = New System.Drawing.Size(83, 16)
        Me.lb_obs1.TabIndex = 10
        Me.lb_obs1.Text = "(xx) xxxx-xxxx"
        '
        'gb_Agente
        '
        Me.gb_Agente.Controls.Add(Me.cb_AgenteInt)
        Me.gb_Agente.Controls.Add(Me.rb_AgenteOutro)
        Me.gb_Agente.Controls.Add(Me.rb_AgenteIES)
        Me.gb_Agente.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.gb_Agente.Location = New System.Drawing.Point(5, 270)
        Me.gb_Agente.Name = "gb_Agente"
        Me.gb_Agente.Size = New System.Drawing.Size(615, 92)
        Me.gb_Agente.TabIndex = 2
        Me.gb_Agente.TabStop = False
        Me.gb_Agente.Text = "Agente de Integração"
        '
        'cb_AgenteInt
        '
        Me.cb_AgenteInt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_AgenteInt.FormattingEnabled = True
        Me.cb_AgenteInt.Location = New System.Drawing.Point(7, 55)
        Me.cb_AgenteInt.Name = "cb_AgenteInt"
        Me.cb_AgenteInt.Size = New System.Drawing.Size(598, 26)
        Me.cb_AgenteInt.TabIndex = 2
        '
        'rb_AgenteOutro
        '
        Me.rb_AgenteOutro.AutoSize = True
        Me.rb_AgenteOutro.Location = New System.Drawing.Point(210, 26)
        Me.rb_AgenteOutro.Name = "rb_AgenteOutro"
        Me.rb_AgenteOutro.Size = New System.Drawing.Size(67, 24)
        Me.rb_AgenteOutro.TabIndex = 1
        Me.rb_AgenteOutro.TabStop = True
        Me.rb_AgenteOutro.Text = "Outro"
        Me.rb_AgenteOutro.UseVisualStyleBackColor = True
        '
        'rb_AgenteIES
        '
        Me.rb_AgenteIES.AutoSize = True
        Me.rb_AgenteIES.Location = New System.Drawing.Point(7, 26)
        Me.rb_AgenteIES.Name = "rb_AgenteIES"
        Me.rb_AgenteIES.Size = New System.Drawing.Size(175, 24)
        Me.rb_AgenteIES.TabIndex = 0
        Me.rb_AgenteIES.TabStop = True
        Me.rb_AgenteIES.Text = "Instituição de Ensino"
        Me.rb_AgenteIES.UseVisualStyleBackColor = True
        '
        'gb_Concedente
        '
        Me.gb_Concedente.Controls.Add(Me.lb_vigenciaAte)
        Me.gb_Concedente.Controls.Add(Me.lb_assinadoEm)
        Me.gb_Concedente.Controls.Add(Me.bt_acordo)
        Me.gb_Concedente.Controls.Add(Me.tb_Conselho)
        Me.gb_Concedente.Controls.Add(Me.lb_Conselho)
        Me.gb_Concedente.Controls.Add(Me.lb_FoneSuper2)
        Me.gb_Concedente.Controls.Add(Me.tb_FoneSuper2)
        Me.gb_Concedente.Controls.Add(Me.tb_FoneSuper1)
        Me.gb_Concedente.Controls.Add(Me.lb_FoneSuper1)
        Me.gb_Concedente.Controls.Add(Me.tb_Super)
        Me.gb_Concedente.Controls.Add(Me.lb_Super)
        Me.gb_Concedente.Controls.Add(Me.tb_Razao)
        Me.gb_Concedente.Controls.Add(Me.lb_Razao)
        Me.gb_Concedente.Controls.Add(Me.tb_CNPJ)
        Me.gb_Concedente.Controls.Add(Me.lb_CNPJ)
        Me.gb_Concedente.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.gb_Concedente.Location = New System.Drawing.Point(5, 364)
        Me.gb_Concedente.Name = "gb_Concedente"
        Me.gb_Concedente.Size = New System.Drawing.Size(615, 162)
        Me.gb_Concedente.TabIndex = 3
        Me.gb_Concedente.TabStop = False
        Me.gb_Concedente.Text = "Dados da Concedente"
        '
        'lb_vigenciaAte
        '
        Me.lb_vigenciaAte.AutoSize = True
        Me.lb_vigenciaAte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lb_vigenciaAte.ForeColor = System.Drawing.Color.Red
        Me.lb_vigenciaAte.Location = New System.Drawing.Point(261, 37)
        Me.lb_vigenciaAte.Name = "lb_vigenciaAte"
        Me.lb_vigenciaAte.Size = New System.Drawing.Size(80, 15)
        Me.lb_vigenciaAte.TabIndex = 23
        Me.lb_vigenciaAte.Text = "Vigência até: "
        '
        'lb_assinadoEm
        '
        Me.lb_assinadoEm.AutoSize = True
        Me.lb_assinadoEm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lb_assinadoEm.ForeColor = System.Drawing.Color.Red
        Me.lb_assinadoEm.Location = New System.Drawing.Point(261, 17)
        Me.lb_assinadoEm.Name = "lb_assinadoEm"
        Me.lb_assinadoEm.Size = New System.Drawing.Size(84, 15)
        Me.lb_assinadoEm.TabIndex = 22
        Me.lb_assinadoEm.Text = "Assinado em: "
        '
        'bt_acordo
        '
        Me.bt_acordo.Enabled = False
        Me.bt_acordo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.bt_acordo.Location = New System.Drawing.Point(514, 22)
        Me.bt_acordo.Name = "bt_acordo"
        Me.bt_acordo.Size = New System.Drawing.Size(94, 27)
        Me.bt_acordo.TabIndex = 16
        Me.bt_acordo.Text = "Abrir Acordo"
        Me.bt_acordo.UseVisualStyleBackColor = True
        '
        'tb_Conselho
        '
        Me.tb_Conselho.Location = New System.Drawing.Point(478, 128)
        Me.tb_Conselho.Name = "tb_Conselho"
        Me.tb_Conselho.Size = New System.Drawing.Size(130, 25)
        Me.tb_Conselho.TabIndex = 21
        Me.tb_Conselho.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_Conselho
        '
        Me.lb_Conselho.AutoSize = True
        Me.lb_Conselho.Location = New System.Drawing.Point(369, 131)
        Me.lb_Conselho.Name = "lb_Conselho"
        Me.lb_Conselho.Size = New System.Drawing.Size(110, 20)
        Me.lb_Conselho.TabIndex = 20
        Me.lb_Conselho.Text = "Nº e Conselho"
        '
        'lb_FoneSuper2
        '
        Me.lb_FoneSuper2.AutoSize = True
        Me.lb_FoneSuper2.Location = New System.Drawing.Point(187, 131)
        Me.lb_FoneSuper2.Name = "lb_FoneSuper2"
        Me.lb_FoneSuper2.Size = New System.Drawing.Size(46, 20)
        Me.lb_FoneSuper2.TabIndex = 19
        Me.lb_FoneSuper2.Text = "Fone"
        '
        'tb_FoneSuper2
        '
        Me.tb_FoneSuper2.Location = New System.Drawing.Point(234, 128)
        Me.tb_FoneSuper2.Name = "tb_FoneSuper2"
        Me.tb_FoneSuper2.Size = New System.Drawing.Size(121, 25)
        Me.tb_FoneSuper2.TabIndex = 18
        Me.tb_FoneSuper2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb_FoneSuper1
        '
        Me.tb_FoneSuper1.Location = New System.Drawing.Point(50, 128)
        Me.tb_FoneSuper1.Name = "tb_FoneSuper1"
        Me.tb_FoneSuper1.Size = New System.Drawing.Size(121, 25)
        Me.tb_FoneSuper1.TabIndex = 17
        Me.tb_FoneSuper1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_FoneSuper1
        '
        Me.lb_FoneSuper1.AutoSize = True
        Me.lb_FoneSuper1.Location = New System.Drawing.Point(6, 131)
        Me.lb_FoneSuper1.Name = "lb_FoneSuper1"
        Me.lb_FoneSuper1.Size = New System.Drawing.Size(46, 20)
        Me.lb_FoneSuper1.TabIndex = 16
        Me.lb_FoneSuper1.Text = "Fone"
        '
        'tb_Super
        '
        Me.tb_Super.Location = New System.Drawing.Point(110, 94)
        Me.tb_Super.Name = "tb_Super"
        Me.tb_Super.Size = New System.Drawing.Size(498, 25)
        Me.tb_Super.TabIndex = 5
        '
        'lb_Super
        '
        Me.lb_Super.AutoSize = True
        Me.lb_Super.Location = New System.Drawing.Point(7, 97)
        Me.lb_Super.Name = "lb_Super"
        Me.lb_Super.Size = New System.Drawing.Size(84, 20)
        Me.lb_Super.TabIndex = 4
        Me.lb_Super.Text = "Supervisor"
        '
        'tb_Razao
        '
        Me.tb_Razao.Enabled = False
        Me.tb_Razao.Location = New System.Drawing.Point(110, 60)
        Me.tb_Razao.Name = "tb_Razao"
        Me.tb_Razao.Size = New System.Drawing.Size(498, 25)
        Me.tb_Razao.TabIndex = 3
        '
        'lb_Razao
        '
        Me.lb_Razao.AutoSize = True
        Me.lb_Razao.Location = New System.Drawing.Point(7, 63)
        Me.lb_Razao.Name = "lb_Razao"
        Me.lb_Razao.Size = New System.Drawing.Size(103, 20)
        Me.lb_Razao.TabIndex = 2
        Me.lb_Razao.Text = "Razão Social"
        '
        'tb_CNPJ
        '
        Me.tb_CNPJ.Location = New System.Drawing.Point(110, 26)
        Me.tb_CNPJ.MaxLength = 14
        Me.tb_CNPJ.Name = "tb_CNPJ"
        Me.tb_CNPJ.Size = New System.Drawing.Size(144, 25)
        Me.tb_CNPJ.TabIndex = 1
        '
        'lb_CNPJ
        '
        Me.lb_CNPJ.AutoSize = True
        Me.lb_CNPJ.Location = New System.Drawing.Point(7, 29)
        Me.lb_CNPJ.Name = "lb_CNPJ"
        Me.lb_CNPJ.Size = New System.Drawing.Size(49, 20)
        Me.lb_CNPJ.TabIndex = 0
        Me.lb_CNPJ.Text = "CNPJ"
        '
        'gb_Estagio
        '
        Me.gb_Estagio.Controls.Add(Me.tb_Bolsa)
        Me.gb_Estagio.Controls.Add(Me.lb_Bolsa)
        Me.gb_Estagio.Controls.Add(Me.gb_Jornada)
        Me.gb_Estagio.Controls.Add(Me.lb_TotalHorasCtt)
        Me.gb_Estagio.Controls.Add(Me.lb_TotalHorasDia)
        Me.gb_Estagio.Controls.Add(Me.tb_hrIntervalTermino)
        Me.gb_Estagio.Controls.Add(Me.lb_hrIntervalTermino)
        Me.gb_Estagio.Controls.Add(Me.tb_hrIntervalInicio)
        Me.gb_Estagio.Controls.Add(Me.lb_hrIntervalInicio)
        Me.gb_Estagio.Controls.Add(Me.tb_hrTermino)
        Me.gb_Estagio.Controls.Add(Me.lb_hrTermino)
        Me.gb_Estagio.Controls.Add(Me.tb_hrInicio)
        Me.gb_Estagio.Controls.Add(Me.lb_hrInicio)
        Me.gb_Estagio.Controls.Add(Me.tb_dtTermino)
        Me.gb_Estagio.Controls.Add(Me.dt_Termino)
        Me.gb_Estagio.Controls.Add(Me.tb_dtInicio)
        Me.gb_Estagio.Controls.Add(Me.lb_dtInicio)
        Me.gb_Estagio.Controls.Add(Me.lb_obs2)
        Me.gb_Estagio.Controls.Add(Me.lb_obs3)
        Me.gb_Estagio.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.gb_Estagio.Location = New System.Drawing.Point(628, 102)
        Me.gb_Estagio.Name = "gb_Estagio"
        Me.gb_Estagio.Size = New System.Drawing.Size(615, 184)
        Me.gb_Estagio.TabIndex = 4
        Me.gb_Estagio.TabStop = False
        Me.gb_Estagio.Text = "Dados do Estágio"
        '
        'tb_Bolsa
        '
        Me.tb_Bolsa.Location = New System.Drawing.Point(466, 40)
        Me.tb_Bolsa.Name = "tb_Bolsa"
        Me.tb_Bolsa.Size = New System.Drawing.Size(100, 25)
        Me.tb_Bolsa.TabIndex = 21
        Me.tb_Bolsa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lb_Bolsa
        '
        Me.lb_Bolsa.AutoSize = True
        Me.lb_Bolsa.Location = New System.Drawing.Point(454, 18)
        Me.lb_Bolsa.Name = "lb_Bolsa"
        Me.lb_Bolsa.Size = New System.Drawing.Size(133, 20)
        Me.lb_Bolsa.TabIndex = 20
        Me.lb_Bolsa.Text = "Bolsa Auxílio (R$)"
        '
        'gb_Jornada
        '
        Me.gb_Jornada.Controls.Add(Me.tb_Jornada)
        Me.gb_Jornada.Controls.Add(Me.lb_Jornada)
        Me.gb_Jornada.Location = New System.Drawing.Point(355, 76)
        Me.gb_Jornada.Name = "gb_Jornada"
        Me.gb_Jornada.Size = New System.Drawing.Size(232, 75)
        Me.gb_Jornada.TabIndex = 19
        Me.gb_Jornada.TabStop = False
        Me.gb_Jornada.Text = "OU"
        '
        'tb_Jornada
        '
        Me.tb_Jornada.Location = New System.Drawing.Point(77, 42)
        Me.tb_Jornada.Name = "tb_Jornada"
        Me.tb_Jornada.Size = New System.Drawing.Size(60, 25)
        Me.tb_Jornada.TabIndex = 1
        Me.tb_Jornada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_Jornada
        '
        Me.lb_Jornada.AutoSize = True
        Me.lb_Jornada.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.lb_Jornada.Location = New System.Drawing.Point(7, 19)
        Me.lb_Jornada.Name = "lb_Jornada"
        Me.lb_Jornada.Size = New System.Drawing.Size(209, 20)
        Me.lb_Jornada.TabIndex = 0
        Me.lb_Jornada.Text = "Jornada de estágio semanal"
        '
        'lb_TotalHorasCtt
        '
        Me.lb_TotalHorasCtt.AutoSize = True
        Me.lb_TotalHorasCtt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_TotalHorasCtt.ForeColor = System.Drawing.Color.Red
        Me.lb_TotalHorasCtt.Location = New System.Drawing.Point(287, 157)
        Me.lb_TotalHorasCtt.Name = "lb_TotalHorasCtt"
        Me.lb_TotalHorasCtt.Size = New System.Drawing.Size(327, 20)
        Me.lb_TotalHorasCtt.TabIndex = 18
        Me.lb_TotalHorasCtt.Text = "Total de Horas a Integralizar:    0000 hs"
        '
        'lb_TotalHorasDia
        '
        Me.lb_TotalHorasDia.AutoSize = True
        Me.lb_TotalHorasDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_TotalHorasDia.ForeColor = System.Drawing.Color.Red
        Me.lb_TotalHorasDia.Location = New System.Drawing.Point(7, 157)
        Me.lb_TotalHorasDia.Name = "lb_TotalHorasDia"
        Me.lb_TotalHorasDia.Size = New System.Drawing.Size(270, 20)
        Me.lb_TotalHorasDia.TabIndex = 17
        Me.lb_TotalHorasDia.Text = "Total Horas do TCE:    00.000 hs"
        '
        'tb_hrIntervalTermino
        '
        Me.tb_hrIntervalTermino.Location = New System.Drawing.Point(270, 116)
        Me.tb_hrIntervalTermino.Name = "tb_hrIntervalTermino"
        Me.tb_hrIntervalTermino.Size = New System.Drawing.Size(47, 25)
        Me.tb_hrIntervalTermino.TabIndex = 14
        Me.tb_hrIntervalTermino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_hrIntervalTermino
        '
        Me.lb_hrIntervalTermino.AutoSize = True
        Me.lb_hrIntervalTermino.Location = New System.Drawing.Point(154, 118)
        Me.lb_hrIntervalTermino.Name = "lb_hrIntervalTermino"
        Me.lb_hrIntervalTermino.Size = New System.Drawing.Size(95, 20)
        Me.lb_hrIntervalTermino.TabIndex = 13
        Me.lb_hrIntervalTermino.Text = "Intervalo fim"
        '
        'tb_hrIntervalInicio
        '
        Me.tb_hrIntervalInicio.Location = New System.Drawing.Point(270, 81)
        Me.tb_hrIntervalInicio.Name = "tb_hrIntervalInicio"
        Me.tb_hrIntervalInicio.Size = New System.Drawing.Size(47, 25)
        Me.tb_hrIntervalInicio.TabIndex = 12
        Me.tb_hrIntervalInicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_hrIntervalInicio
        '
        Me.lb_hrIntervalInicio.AutoSize = True
        Me.lb_hrIntervalInicio.Location = New System.Drawing.Point(154, 84)
        Me.lb_hrIntervalInicio.Name = "lb_hrIntervalInicio"
        Me.lb_hrIntervalInicio.Size = New System.Drawing.Size(109, 20)
        Me.lb_hrIntervalInicio.TabIndex = 11
        Me.lb_hrIntervalInicio.Text = "Intervalo início"
        '
        'tb_hrTermino
        '
        Me.tb_hrTermino.Location = New System.Drawing.Point(101, 116)
        Me.tb_hrTermino.Name = "tb_hrTermino"
        Me.tb_hrTermino.Size = New System.Drawing.Size(47, 25)
        Me.tb_hrTermino.TabIndex = 10
        Me.tb_hrTermino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_hrTermino
        '
        Me.lb_hrTermino.AutoSize = True
        Me.lb_hrTermino.Location = New System.Drawing.Point(7, 118)
        Me.lb_hrTermino.Name = "lb_hrTermino"
        Me.lb_hrTermino.Size = New System.Drawing.Size(69, 20)
        Me.lb_hrTermino.TabIndex = 9
        Me.lb_hrTermino.Text = "Hora fim"
        '
        'tb_hrInicio
        '
        Me.tb_hrInicio.Location = New System.Drawing.Point(101, 81)
        Me.tb_hrInicio.Name = "tb_hrInicio"
        Me.tb_hrInicio.Size = New System.Drawing.Size(47, 25)
        Me.tb_hrInicio.TabIndex = 8
        Me.tb_hrInicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_hrInicio
        '
        Me.lb_hrInicio.AutoSize = True
        Me.lb_hrInicio.Location = New System.Drawing.Point(7, 84)
        Me.lb_hrInicio.Name = "lb_hrInicio"
        Me.lb_hrInicio.Size = New System.Drawing.Size(83, 20)
        Me.lb_hrInicio.TabIndex = 7
        Me.lb_hrInicio.Text = "Hora início"
        '
        'tb_dtTermino
        '
        Me.tb_dtTermino.Location = New System.Drawing.Point(331, 40)
        Me.tb_dtTermino.Name = "tb_dtTermino"
        Me.tb_dtTermino.Size = New System.Drawing.Size(82, 25)
        Me.tb_dtTermino.TabIndex = 6
        Me.tb_dtTermino.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dt_Termino
        '
        Me.dt_Termino.AutoSize = True
        Me.dt_Termino.Location = New System.Drawing.Point(212, 43)
        Me.dt_Termino.Name = "dt_Termino"
        Me.dt_Termino.Size = New System.Drawing.Size(109, 20)
        Me.dt_Termino.TabIndex = 5
        Me.dt_Termino.Text = "Dt de Término"
        '
        'tb_dtInicio
        '
        Me.tb_dtInicio.Location = New System.Drawing.Point(103, 40)
        Me.tb_dtInicio.Name = "tb_dtInicio"
        Me.tb_dtInicio.Size = New System.Drawing.Size(82, 25)
        Me.tb_dtInicio.TabIndex = 4
        Me.tb_dtInicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_dtInicio
        '
        Me.lb_dtInicio.AutoSize = True
        Me.lb_dtInicio.Location = New System.Drawing.Point(7, 43)
        Me.lb_dtInicio.Name = "lb_dtInicio"
        Me.lb_dtInicio.Size = New System.Drawing.Size(89, 20)
        Me.lb_dtInicio.TabIndex = 3
        Me.lb_dtInicio.Text = "Dt de Início"
        '
        'lb_obs2
        '
        Me.lb_obs2.AutoSize = True
        Me.lb_obs2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!)
        Me.lb_obs2.ForeColor = System.Drawing.Color.Red
        Me.lb_obs2.Location = New System.Drawing.Point(165, 100)
        Me.lb_obs2.Name = "lb_obs2"
        Me.lb_obs2.Size = New System.Drawing.Size(100, 15)
        Me.lb_obs2.TabIndex = 15
        Me.lb_obs2.Text = "quando aplicável"
        '
        'lb_obs3
        '
        Me.lb_obs3.AutoSize = True
        Me.lb_obs3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!)
        Me.lb_obs3.ForeColor = System.Drawing.Color.Red
        Me.lb_obs3.Location = New System.Drawing.Point(165, 134)
        Me.lb_obs3.Name = "lb_obs3"
        Me.lb_obs3.Size = New System.Drawing.Size(100, 15)
        Me.lb_obs3.TabIndex = 16
        Me.lb_obs3.Text = "quando aplicável"
        '
        'rb_NaoObrigatorio
        '
        Me.rb_NaoObrigatorio.AutoSize = True
        Me.rb_NaoObrigatorio.Location = New System.Drawing.Point(126, 34)
        Me.rb_NaoObrigatorio.Name = "rb_NaoObrigatorio"
        Me.rb_NaoObrigatorio.Size = New System.Drawing.Size(145, 24)
        Me.rb_NaoObrigatorio.TabIndex = 2
        Me.rb_NaoObrigatorio.TabStop = True
        Me.rb_NaoObrigatorio.Text = "Não Obrigatório"
        Me.rb_NaoObrigatorio.UseVisualStyleBackColor = True
        '
        'rb_Obrigatorio
        '
        Me.rb_Obrigatorio.AutoSize = True
        Me.rb_Obrigatorio.Location = New System.Drawing.Point(6, 34)
        Me.rb_Obrigatorio.Name = "rb_Obrigatorio"
        Me.rb_Obrigatorio.Size = New System.Drawing.Size(110, 24)
        Me.rb_Obrigatorio.TabIndex = 1
        Me.rb_Obrigatorio.TabStop = True
        Me.rb_Obrigatorio.Text = "Obrigatório"
        Me.rb_Obrigatorio.UseVisualStyleBackColor = True
        '
        'gb_Seguradora
        '
        Me.gb_Seguradora.Controls.Add(Me.cb_Apolice)
        Me.gb_Seguradora.Controls.Add(Me.cb_Companhia)
        Me.gb_Seguradora.Controls.Add(Me.lb_Apolice)
        Me.gb_Seguradora.Controls.Add(Me.lb_Companhia)
        Me.gb_Seguradora.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.gb_Seguradora.Location = New System.Drawing.Point(628, 288)
        Me.gb_Seguradora.Name = "gb_Seguradora"
        Me.gb_Seguradora.Size = New System.Drawing.Size(615, 79)
        Me.gb_Seguradora.TabIndex = 5
        Me.gb_Seguradora.TabStop = False
        Me.gb_Seguradora.Text = "Dados Seguro Contra Acidentes Pessoais"
        '
        'cb_Apolice
        '
        Me.cb_Apolice.BackColor = System.Drawing.SystemColors.Window
        Me.cb_Apolice.FormattingEnabled = True
        Me.cb_Apolice.Location = New System.Drawing.Point(391, 44)
        Me.cb_Apolice.Name = "cb_Apolice"
        Me.cb_Apolice.Size = New System.Drawing.Size(218, 26)
        Me.cb_Apolice.TabIndex = 3
        '
        'cb_Companhia
        '
        Me.cb_Companhia.FormattingEnabled = True
        Me.cb_Companhia.Location = New System.Drawing.Point(6, 44)
        Me.cb_Companhia.Name = "cb_Companhia"
        Me.cb_Companhia.Size = New System.Drawing.Size(379, 26)
        Me.cb_Companhia.TabIndex = 2
        '
        'lb_Apolice
        '
        Me.lb_Apolice.AutoSize = True
        Me.lb_Apolice.Location = New System.Drawing.Point(392, 23)
        Me.lb_Apolice.Name = "lb_Apolice"
        Me.lb_Apolice.Size = New System.Drawing.Size(104, 20)
        Me.lb_Apolice.TabIndex = 1
        Me.lb_Apolice.Text = "Nº da Apólice"
        '
        'lb_Companhia
        '
        Me.lb_Companhia.AutoSize = True
        Me.lb_Companhia.Location = New System.Drawing.Point(7, 22)
        Me.lb_Companhia.Name = "lb_Companhia"
        Me.lb_Companhia.Size = New System.Drawing.Size(173, 20)
        Me.lb_Companhia.TabIndex = 0
        Me.lb_Companhia.Text = "Companhia de seguros"
        '
        'gb_Documentos
        '
        Me.gb_Documentos.Controls.Add(Me.cb_Aproveitamento)
        Me.gb_Documentos.Controls.Add(Me.cb_Relatorio)
        Me.gb_Documentos.Controls.Add(Me.cb_Aditivo)
        Me.gb_Documentos.Controls.Add(Me.cb_PlanAtividades)
        Me.gb_Documentos.Controls.Add(Me.cb_TCE)
        Me.gb_Documentos.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.gb_Documentos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.gb_Documentos.Location = New System.Drawing.Point(628, 369)
        Me.gb_Documentos.Name = "gb_Documentos"
        Me.gb_Documentos.Size = New System.Drawing.Size(615, 67)
        Me.gb_Documentos.TabIndex = 6
        Me.gb_Documentos.TabStop = False
        Me.gb_Documentos.Text = "Documentos Entregues"
        '
        'cb_Aproveitamento
        '
        Me.cb_Aproveitamento.AutoSize = True
        Me.cb_Aproveitamento.Location = New System.Drawing.Point(370, 20)
        Me.cb_Aproveitamento.Name = "cb_Aproveitamento"
        Me.cb_Aproveitamento.Size = New System.Drawing.Size(243, 24)
        Me.cb_Aproveitamento.TabIndex = 4
        Me.cb_Aproveitamento.Text = "Solicitação de Aproveitamento"
        Me.cb_Aproveitamento.UseVisualStyleBackColor = True
        '
        'cb_Relatorio
        '
        Me.cb_Relatorio.AutoSize = True
        Me.cb_Relatorio.Location = New System.Drawing.Point(226, 41)
        Me.cb_Relatorio.Name = "cb_Relatorio"
        Me.cb_Relatorio.Size = New System.Drawing.Size(92, 24)
        Me.cb_Relatorio.TabIndex = 3
        Me.cb_Relatorio.Text = "Relatório"
        Me.cb_Relatorio.UseVisualStyleBackColor = True
        '
        'cb_Aditivo
        '
        Me.cb_Aditivo.AutoSize = True
        Me.cb_Aditivo.Location = New System.Drawing.Point(226, 20)
        Me.cb_Aditivo.Name = "cb_Aditivo"
        Me.cb_Aditivo.Size = New System.Drawing.Size(124, 24)
        Me.cb_Aditivo.TabIndex = 2
        Me.cb_Aditivo.Text = "Termo Aditivo"
        Me.cb_Aditivo.UseVisualStyleBackColor = True
        '
        'cb_PlanAtividades
        '
        Me.cb_PlanAtividades.AutoSize = True
        Me.cb_PlanAtividades.Location = New System.Drawing.Point(7, 41)
        Me.cb_PlanAtividades.Name = "cb_PlanAtividades"
        Me.cb_PlanAtividades.Size = New System.Drawing.Size(167, 24)
        Me.cb_PlanAtividades.TabIndex = 1
        Me.cb_PlanAtividades.Text = "Plano de Atividades"
        Me.cb_PlanAtividades.UseVisualStyleBackColor = True
        '
        'cb_TCE
        '
        Me.cb_TCE.AutoSize = True
        Me.cb_TCE.Location = New System.Drawing.Point(7, 20)
        Me.cb_TCE.Name = "cb_TCE"
        Me.cb_TCE.Size = New System.Drawing.Size(196, 24)
        Me.cb_TCE.TabIndex = 0
        Me.cb_TCE.Text = "Termo de Compromisso"
        Me.cb_TCE.UseVisualStyleBackColor = True
        '
        'gb_Localizacao
        '
        Me.gb_Localizacao.Controls.Add(Me.cb_ArquivadoStEstagio)
        Me.gb_Localizacao.Controls.Add(Me.cb_ArquivadoSecretaria)
        Me.gb_Localizacao.Controls.Add(Me.rb_Arquivado)
        Me.gb_Localizacao.Controls.Add(Me.rb_devolvido)
        Me.gb_Localizacao.Controls.Add(Me.rb_Aluno)
        Me.gb_Localizacao.Controls.Add(Me.rb_Coordenador)
        Me.gb_Localizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.gb_Localizacao.Location = New System.Drawing.Point(628, 438)
        Me.gb_Localizacao.Name = "gb_Localizacao"
        Me.gb_Localizacao.Size = New System.Drawing.Size(615, 88)
        Me.gb_Localizacao.TabIndex = 4
        Me.gb_Localizacao.TabStop = False
        Me.gb_Localizacao.Text = "Localização do Documento"
        '
        'cb_ArquivadoStEstagio
        '
        Me.cb_ArquivadoStEstagio.AutoSize = True
        Me.cb_ArquivadoStEstagio.Location = New System.Drawing.Point(357, 62)
        Me.cb_ArquivadoStEstagio.Name = "cb_ArquivadoStEstagio"
        Me.cb_ArquivadoStEstagio.Size = New System.Drawing.Size(244, 24)
        Me.cb_ArquivadoStEstagio.TabIndex = 5
        Me.cb_ArquivadoStEstagio.Text = "Arquivado no Setor de Estágio"
        Me.cb_ArquivadoStEstagio.UseVisualStyleBackColor = True
        '
        'cb_ArquivadoSecretaria
        '
        Me.cb_ArquivadoSecretaria.AutoSize = True
        Me.cb_ArquivadoSecretaria.Location = New System.Drawing.Point(357, 41)
        Me.cb_ArquivadoSecretaria.Name = "cb_ArquivadoSecretaria"
        Me.cb_ArquivadoSecretaria.Size = New System.Drawing.Size(198, 24)
        Me.cb_ArquivadoSecretaria.TabIndex = 4
        Me.cb_ArquivadoSecretaria.Text = "Arquivado na Secretaria"
        Me.cb_ArquivadoSecretaria.UseVisualStyleBackColor = True
        '
        'rb_Arquivado
        '
        Me.rb_Arquivado.AutoSize = True
        Me.rb_Arquivado.Location = New System.Drawing.Point(334, 20)
        Me.rb_Arquivado.Name = "rb_Arquivado"
        Me.rb_Arquivado.Size = New System.Drawing.Size(279, 24)
        Me.rb_Arquivado.TabIndex = 3
        Me.rb_Arquivado.TabStop = True
        Me.rb_Arquivado.Text = "Arquivado na IES (estágio validado)"
        Me.rb_Arquivado.UseVisualStyleBackColor = True
        '
        'rb_devolvido
        '
        Me.rb_devolvido.AutoSize = True
        Me.rb_devolvido.Location = New System.Drawing.Point(7, 62)
        Me.rb_devolvido.Name = "rb_devolvido"
        Me.rb_devolvido.Size = New System.Drawing.Size(304, 24)
        Me.rb_devolvido.TabIndex = 2
        Me.rb_devolvido.TabStop = True
        Me.rb_devolvido.Text = "Devolvido ao aluno (estágio não aceito)"
        Me.rb_devolvido.UseVisualStyleBackColor = True
        '
        'rb_Aluno
        '
        Me.rb_Aluno.AutoSize = True
        Me.rb_Aluno.Location = New System.Drawing.Point(7, 41)
        Me.rb_Aluno.Name = "rb_Aluno"
        Me.rb_Aluno.Size = New System.Drawing.Size(294, 24)
        Me.rb_Aluno.TabIndex = 1
        Me.rb_Aluno.TabStop = True
        Me.rb_Aluno.Text = "Com aluno para coleta de assinaturas"
        Me.rb_Aluno.UseVisualStyleBackColor = True
        '
        'rb_Coordenador
        '
        Me.rb_Coordenador.AutoSize = True
        Me.rb_Coordenador.Location = New System.Drawing.Point(7, 20)
        Me.rb_Coordenador.Name = "rb_Coordenador"
        Me.rb_Coordenador.Size = New System.Drawing.Size(314, 24)
        Me.rb_Coordenador.TabIndex = 0
        Me.rb_Coordenador.TabStop = True
        Me.rb_Coordenador.Text = "Enviado para assinatura do coordenador"
        Me.rb_Coordenador.UseVisualStyleBackColor = True
        '
        'gb_TipoEstagio
        '
        Me.gb_TipoEstagio.Controls.Add(Me.rb_Obrigatorio)
        Me.gb_TipoEstagio.Controls.Add(Me.rb_NaoObrigatorio)
        Me.gb_TipoEstagio.Location = New System.Drawing.Point(350, 21)
        Me.gb_TipoEstagio.Name = "gb_TipoEstagio"
        Me.gb_TipoEstagio.Size = New System.Drawing.Size(270, 73)
        Me.gb_TipoEstagio.TabIndex = 23
        Me.gb_TipoEstagio.TabStop = False
        Me.gb_TipoEstagio.Text = "Estágio tipo"
        '
        'lb_idTCE
        '
        Me.lb_idTCE.AutoSize = True
        Me.lb_idTCE.ForeColor = System.Drawing.Color.Red
        Me.lb_idTCE.Location = New System.Drawing.Point(252, 43)
        Me.lb_idTCE.Name = "lb_idTCE"
        Me.lb_idTCE.Size = New System.Drawing.Size(77, 20)
        Me.lb_idTCE.TabIndex = 24
        Me.lb_idTCE.Text = "lb_idTCE"
        '
        'lb_idSeguradora
        '
        Me.lb_idSeguradora.AutoSize = True
        Me.lb_idSeguradora.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lb_idSeguradora.ForeColor = System.Drawing.Color.Red
        Me.lb_idSeguradora.Location = New System.Drawing.Point(872, 12)
        Me.lb_idSeguradora.Name = "lb_idSeguradora"
        Me.lb_idSeguradora.Size = New System.Drawing.Size(157, 16)
        Me.lb_idSeguradora.TabIndex = 4
        Me.lb_idSeguradora.Text = "id_seguradora (remover)"
        '
        'lb_idApolice
        '
        Me.lb_idApolice.AutoSize = True
        Me.lb_idApolice.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lb_idApolice.ForeColor = System.Drawing.Color.Red
        Me.lb_idApolice.Location = New System.Drawing.Point(872, 29)
        Me.lb_idApolice.Name = "lb_idApolice"
        Me.lb_idApolice.Size = New System.Drawing.Size(132, 16)
        Me.lb_idApolice.TabIndex = 25
        Me.lb_idApolice.Text = "id_apolice (remover)"
        '
        'lb_idCurso
        '
        Me.lb_idCurso.AutoSize = True
        Me.lb_idCurso.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lb_idCurso.ForeColor = System.Drawing.Color.Red
        Me.lb_idCurso.Location = New System.Drawing.Point(872, 46)
        Me.lb_idCurso.Name = "lb_idCurso"
        Me.lb_idCurso.Size = New System.Drawing.Size(120, 16)
        Me.lb_idCurso.TabIndex = 26
        Me.lb_idCurso.Text = "id_curso (remover)"
        '
        'bt_limpar
        '
        Me.bt_limpar.BackgroundImage = My.Resources.Resources.botao_limpar
        Me.bt_limpar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_limpar.FlatAppearance.BorderSize = 0
        Me.bt_limpar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_limpar.Location = New System.Drawing.Point(1086, 12)
        Me.bt_limpar.Name = "bt_limpar"
        Me.bt_limpar.Size = New System.Drawing.Size(70, 70)
        Me.bt_limpar.TabIndex = 27
        Me.bt_limpar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_limpar.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(1169, 12)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 22
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_210_90
        Me.PictureBox1.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 90)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'F_TCE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1250, 531)
        Me.Controls.Add(Me.bt_limpar)
        Me.Controls.Add(Me.lb_idCurso)
        Me.Controls.Add(Me.lb_idApolice)
        Me.Controls.Add(Me.lb_idSeguradora)
        Me.Controls.Add(Me.lb_idTCE)
        Me.Controls.Add(Me.gb_TipoEstagio)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.gb_Localizacao)
        Me.Controls.Add(Me.gb_Documentos)
        Me.Controls.Add(Me.gb_Seguradora)
        Me.Controls.Add(Me.gb_Estagio)
        Me.Controls.Add(Me.gb_Concedente)
        Me.Controls.Add(Me.gb_Agente)
        Me.Controls.Add(Me.gb_Aluno)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "F_TCE"
        Me.Text = "Termo de Compromisso de Estágio"
        Me.gb_Aluno.ResumeLayout(False)
        Me.gb_Aluno.PerformLayout()
        Me.gb_Agente.ResumeLayout(False)
        Me.gb_Agente.PerformLayout()
        Me.gb_Concedente.ResumeLayout(False)
        Me.gb_Concedente.PerformLayout()
        Me.gb_Estagio.ResumeLayout(False)
        Me.gb_Estagio.PerformLayout()
        Me.gb_Jornada.ResumeLayout(False)
        Me.gb_Jornada.PerformLayout()
        Me.gb_Seguradora.ResumeLayout(False)
        Me.gb_Seguradora.PerformLayout()
        Me.gb_Documentos.ResumeLayout(False)
        Me.gb_Documentos.PerformLayout()
        Me.gb_Localizacao.ResumeLayout(False)
        Me.gb_Localizacao.PerformLayout()
        Me.gb_TipoEstagio.ResumeLayout(False)
        Me.gb_TipoEstagio.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
