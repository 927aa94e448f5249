<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Finalizacao
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb_lancamento = New System.Windows.Forms.GroupBox()
        Me.rb_aproveitamento = New System.Windows.Forms.RadioButton()
        Me.rb_finalizacao = New System.Windows.Forms.RadioButton()
        Me.gb_Aluno = New System.Windows.Forms.GroupBox()
        Me.bt_AlunosProx = New System.Windows.Forms.Button()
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
        Me.tb_Nome = New System.Windows.Forms.TextBox()
        Me.lb_Nome = New System.Windows.Forms.Label()
        Me.tb_Matricula = New System.Windows.Forms.TextBox()
        Me.lb_Matricula = New System.Windows.Forms.Label()
        Me.lb_obs1 = New System.Windows.Forms.Label()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.bt_Excluir = New System.Windows.Forms.Button()
        Me.dgv_finalizacao = New System.Windows.Forms.DataGridView()
        Me.gb_Finalizacao = New System.Windows.Forms.GroupBox()
        Me.lb_idfinalizacao = New System.Windows.Forms.Label()
        Me.lb_idTCE = New System.Windows.Forms.Label()
        Me.cb_termoRealizacao = New System.Windows.Forms.CheckBox()
        Me.cb_RelAluno = New System.Windows.Forms.CheckBox()
        Me.cb_RelSupervisor = New System.Windows.Forms.CheckBox()
        Me.tb_horasRealizadas = New System.Windows.Forms.TextBox()
        Me.lb_horasRealizadas = New System.Windows.Forms.Label()
        Me.lb_finalizacao = New System.Windows.Forms.Label()
        Me.gb_dispensa = New System.Windows.Forms.GroupBox()
        Me.lb_aceite = New System.Windows.Forms.Label()
        Me.dt_aceite = New System.Windows.Forms.DateTimePicker()
        Me.lb_entrega = New System.Windows.Forms.Label()
        Me.dt_entrega = New System.Windows.Forms.DateTimePicker()
        Me.rb_empresario = New System.Windows.Forms.RadioButton()
        Me.rb_servidor = New System.Windows.Forms.RadioButton()
        Me.rb_funcionario = New System.Windows.Forms.RadioButton()
        Me.lb_motivo = New System.Windows.Forms.Label()
        Me.rb_EstagioAnterior = New System.Windows.Forms.RadioButton()
        Me.rb_outro = New System.Windows.Forms.RadioButton()
        Me.gb_aproveitar = New System.Windows.Forms.GroupBox()
        Me.lb_dispensa = New System.Windows.Forms.Label()
        Me.gb_lancamento.SuspendLayout()
        Me.gb_Aluno.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_finalizacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Finalizacao.SuspendLayout()
        Me.gb_dispensa.SuspendLayout()
        Me.gb_aproveitar.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_lancamento
        '
        Me.gb_lancamento.Controls.Add(Me.rb_aproveitamento)
        Me.gb_lancamento.Controls.Add(Me.rb_finalizacao)
        Me.gb_lancamento.Location = New System.Drawing.Point(2, 177)
        Me.gb_lancamento.Name = "gb_lancamento"
        Me.gb_lancamento.Size = New System.Drawing.Size(311, 65)
        Me.gb_lancamento.TabIndex = 0
        Me.gb_lancamento.TabStop = False
        Me.gb_lancamento.Text = "Tipo de lançamento"
        '
        'rb_aproveitamento
        '
        Me.rb_aproveitamento.AutoSize = True
        Me.rb_aproveitamento.Location = New System.Drawing.Point(155, 27)
        Me.rb_aproveitamento.Name = "rb_aproveitamento"
        Me.rb_aproveitamento.Size = New System.Drawing.Size(143, 24)
        Me.rb_aproveitamento.TabIndex = 1
        Me.rb_aproveitamento.TabStop = True
        Me.rb_aproveitamento.Text = "Aproveitamento"
        Me.rb_aproveitamento.UseVisualStyleBackColor = True
        '
        'rb_finalizacao
        '
        Me.rb_finalizacao.AutoSize = True
        Me.rb_finalizacao.Location = New System.Drawing.Point(16, 27)
        Me.rb_finalizacao.Name = "rb_finalizacao"
        Me.rb_finalizacao.Size = New System.Drawing.Size(112, 24)
        Me.rb_finalizacao.TabIndex = 0
        Me.rb_finalizacao.TabStop = True
        Me.rb_finalizacao.Text = "Finalização"
        Me.rb_finalizacao.UseVisualStyleBackColor = True
        '
        'gb_Aluno
        '
        Me.gb_Aluno.Controls.Add(Me.bt_AlunosProx)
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
        Me.gb_Aluno.Controls.Add(Me.tb_Nome)
        Me.gb_Aluno.Controls.Add(Me.lb_Nome)
        Me.gb_Aluno.Controls.Add(Me.tb_Matricula)
        Me.gb_Aluno.Controls.Add(Me.lb_Matricula)
        Me.gb_Aluno.Controls.Add(Me.lb_obs1)
        Me.gb_Aluno.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.5!)
        Me.gb_Aluno.Location = New System.Drawing.Point(204, 3)
        Me.gb_Aluno.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.gb_Aluno.Name = "gb_Aluno"
        Me.gb_Aluno.Padding = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.gb_Aluno.Size = New System.Drawing.Size(615, 167)
        Me.gb_Aluno.TabIndex = 28
        Me.gb_Aluno.TabStop = False
        Me.gb_Aluno.Text = "Dados do Aluno"
        '
        'bt_AlunosProx
        '
        Me.bt_AlunosProx.BackgroundImage = My.Resources.Resources.botao_proximo
        Me.bt_AlunosProx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_AlunosProx.FlatAppearance.BorderSize = 0
        Me.bt_AlunosProx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_AlunosProx.Location = New System.Drawing.Point(519, 22)
        Me.bt_AlunosProx.Name = "bt_AlunosProx"
        Me.bt_AlunosProx.Size = New System.Drawing.Size(86, 32)
        Me.bt_AlunosProx.TabIndex = 30
        Me.bt_AlunosProx.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_AlunosProx.UseVisualStyleBackColor = True
        '
        'tb_Periodo
        '
        Me.tb_Periodo.Location = New System.Drawing.Point(568, 128)
        Me.tb_Periodo.MaxLength = 2
        Me.tb_Periodo.Name = "tb_Periodo"
        Me.tb_Periodo.Size = New System.Drawing.Size(37, 25)
        Me.tb_Periodo.TabIndex = 7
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
        Me.tb_Fone2.TabIndex = 6
        Me.tb_Fone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb_Fone1
        '
        Me.tb_Fone1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tb_Fone1.Location = New System.Drawing.Point(158, 128)
        Me.tb_Fone1.MaxLength = 20
        Me.tb_Fone1.Name = "tb_Fone1"
        Me.tb_Fone1.Size = New System.Drawing.Size(121, 25)
        Me.tb_Fone1.TabIndex = 5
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
        Me.tb_Email.TabIndex = 4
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
        Me.cb_Curso.Location = New System.Drawing.Point(287, 26)
        Me.cb_Curso.Name = "cb_Curso"
        Me.cb_Curso.Size = New System.Drawing.Size(208, 26)
        Me.cb_Curso.TabIndex = 2
        '
        'lb_Curso
        '
        Me.lb_Curso.AutoSize = True
        Me.lb_Curso.Location = New System.Drawing.Point(231, 30)
        Me.lb_Curso.Name = "lb_Curso"
        Me.lb_Curso.Size = New System.Drawing.Size(51, 20)
        Me.lb_Curso.TabIndex = 5
        Me.lb_Curso.Text = "Curso"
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
        Me.tb_Matricula.TabIndex = 0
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
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(749, 178)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 29
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_210_180
        Me.PictureBox1.Location = New System.Drawing.Point(2, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(195, 167)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(668, 178)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 37
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'bt_Excluir
        '
        Me.bt_Excluir.BackgroundImage = My.Resources.Resources.botao_excluir
        Me.bt_Excluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Excluir.FlatAppearance.BorderSize = 0
        Me.bt_Excluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Excluir.Location = New System.Drawing.Point(587, 178)
        Me.bt_Excluir.Name = "bt_Excluir"
        Me.bt_Excluir.Size = New System.Drawing.Size(70, 70)
        Me.bt_Excluir.TabIndex = 38
        Me.bt_Excluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Excluir.UseVisualStyleBackColor = True
        '
        'dgv_finalizacao
        '
        Me.dgv_finalizacao.AllowUserToAddRows = False
        Me.dgv_finalizacao.AllowUserToDeleteRows = False
        Me.dgv_finalizacao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_finalizacao.Location = New System.Drawing.Point(1, 51)
        Me.dgv_finalizacao.Name = "dgv_finalizacao"
        Me.dgv_finalizacao.ReadOnly = True
        Me.dgv_finalizacao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_finalizacao.Size = New System.Drawing.Size(815, 121)
        Me.dgv_finalizacao.TabIndex = 39
        '
        'gb_Finalizacao
        '
        Me.gb_Finalizacao.Controls.Add(Me.lb_idfinalizacao)
        Me.gb_Finalizacao.Controls.Add(Me.lb_idTCE)
        Me.gb_Finalizacao.Controls.Add(Me.cb_termoRealizacao)
        Me.gb_Finalizacao.Controls.Add(Me.cb_RelAluno)
        Me.gb_Finalizacao.Controls.Add(Me.cb_RelSupervisor)
        Me.gb_Finalizacao.Controls.Add(Me.tb_horasRealizadas)
        Me.gb_Finalizacao.Controls.Add(Me.lb_horasRealizadas)
        Me.gb_Finalizacao.Controls.Add(Me.lb_finalizacao)
        Me.gb_Finalizacao.Controls.Add(Me.dgv_finalizacao)
        Me.gb_Finalizacao.Location = New System.Drawing.Point(903, 97)
        Me.gb_Finalizacao.Name = "gb_Finalizacao"
        Me.gb_Finalizacao.Size = New System.Drawing.Size(817, 266)
        Me.gb_Finalizacao.TabIndex = 40
        Me.gb_Finalizacao.TabStop = False
        Me.gb_Finalizacao.Text = "Termos de Finalização"
        '
        'lb_idfinalizacao
        '
        Me.lb_idfinalizacao.AutoSize = True
        Me.lb_idfinalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lb_idfinalizacao.ForeColor = System.Drawing.Color.Red
        Me.lb_idfinalizacao.Location = New System.Drawing.Point(646, 23)
        Me.lb_idfinalizacao.Name = "lb_idfinalizacao"
        Me.lb_idfinalizacao.Size = New System.Drawing.Size(90, 16)
        Me.lb_idfinalizacao.TabIndex = 47
        Me.lb_idfinalizacao.Text = "id_finalizacao"
        '
        'lb_idTCE
        '
        Me.lb_idTCE.AutoSize = True
        Me.lb_idTCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lb_idTCE.ForeColor = System.Drawing.Color.Red
        Me.lb_idTCE.Location = New System.Drawing.Point(544, 23)
        Me.lb_idTCE.Name = "lb_idTCE"
        Me.lb_idTCE.Size = New System.Drawing.Size(53, 16)
        Me.lb_idTCE.TabIndex = 46
        Me.lb_idTCE.Text = "id_TCE"
        '
        'cb_termoRealizacao
        '
        Me.cb_termoRealizacao.AutoSize = True
        Me.cb_termoRealizacao.Location = New System.Drawing.Point(10, 233)
        Me.cb_termoRealizacao.Name = "cb_termoRealizacao"
        Me.cb_termoRealizacao.Size = New System.Drawing.Size(269, 24)
        Me.cb_termoRealizacao.TabIndex = 45
        Me.cb_termoRealizacao.Text = "Termo de Realização de estágio"
        Me.cb_termoRealizacao.UseVisualStyleBackColor = True
        '
        'cb_RelAluno
        '
        Me.cb_RelAluno.AutoSize = True
        Me.cb_RelAluno.Location = New System.Drawing.Point(446, 233)
        Me.cb_RelAluno.Name = "cb_RelAluno"
        Me.cb_RelAluno.Size = New System.Drawing.Size(263, 24)
        Me.cb_RelAluno.TabIndex = 44
        Me.cb_RelAluno.Text = "Relatório de Supervisão (aluno)"
        Me.cb_RelAluno.UseVisualStyleBackColor = True
        '
        'cb_RelSupervisor
        '
        Me.cb_RelSupervisor.AutoSize = True
        Me.cb_RelSupervisor.Location = New System.Drawing.Point(446, 194)
        Me.cb_RelSupervisor.Name = "cb_RelSupervisor"
        Me.cb_RelSupervisor.Size = New System.Drawing.Size(301, 24)
        Me.cb_RelSupervisor.TabIndex = 43
        Me.cb_RelSupervisor.Text = "Relatório de Supervisão (supervisor)"
        Me.cb_RelSupervisor.UseVisualStyleBackColor = True
        '
        'tb_horasRealizadas
        '
        Me.tb_horasRealizadas.Location = New System.Drawing.Point(205, 192)
        Me.tb_horasRealizadas.Name = "tb_horasRealizadas"
        Me.tb_horasRealizadas.Size = New System.Drawing.Size(65, 27)
        Me.tb_horasRealizadas.TabIndex = 42
        Me.tb_horasRealizadas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lb_horasRealizadas
        '
        Me.lb_horasRealizadas.AutoSize = True
        Me.lb_horasRealizadas.Location = New System.Drawing.Point(6, 195)
        Me.lb_horasRealizadas.Name = "lb_horasRealizadas"
        Me.lb_horasRealizadas.Size = New System.Drawing.Size(185, 20)
        Me.lb_horasRealizadas.TabIndex = 41
        Me.lb_horasRealizadas.Text = "Total Horas Realizadas"
        '
        'lb_finalizacao
        '
        Me.lb_finalizacao.AutoSize = True
        Me.lb_finalizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.75!)
        Me.lb_finalizacao.ForeColor = System.Drawing.Color.Blue
        Me.lb_finalizacao.Location = New System.Drawing.Point(2, 33)
        Me.lb_finalizacao.Name = "lb_finalizacao"
        Me.lb_finalizacao.Size = New System.Drawing.Size(462, 18)
        Me.lb_finalizacao.TabIndex = 40
        Me.lb_finalizacao.Text = "Selecione o estágio a serem lançados os documentos de finalização"
        '
        'gb_dispensa
        '
        Me.gb_dispensa.Controls.Add(Me.lb_dispensa)
        Me.gb_dispensa.Controls.Add(Me.lb_aceite)
        Me.gb_dispensa.Controls.Add(Me.dt_aceite)
        Me.gb_dispensa.Controls.Add(Me.lb_entrega)
        Me.gb_dispensa.Controls.Add(Me.dt_entrega)
        Me.gb_dispensa.Controls.Add(Me.rb_empresario)
        Me.gb_dispensa.Controls.Add(Me.rb_servidor)
        Me.gb_dispensa.Controls.Add(Me.rb_funcionario)
        Me.gb_dispensa.Controls.Add(Me.lb_motivo)
        Me.gb_dispensa.Location = New System.Drawing.Point(2, 248)
        Me.gb_dispensa.Name = "gb_dispensa"
        Me.gb_dispensa.Size = New System.Drawing.Size(817, 266)
        Me.gb_dispensa.TabIndex = 41
        Me.gb_dispensa.TabStop = False
        Me.gb_dispensa.Text = "Dispensa de estágio"
        '
        'lb_aceite
        '
        Me.lb_aceite.AutoSize = True
        Me.lb_aceite.Location = New System.Drawing.Point(6, 210)
        Me.lb_aceite.Name = "lb_aceite"
        Me.lb_aceite.Size = New System.Drawing.Size(190, 20)
        Me.lb_aceite.TabIndex = 7
        Me.lb_aceite.Text = "Aceite pelo coordenador"
        '
        'dt_aceite
        '
        Me.dt_aceite.Checked = False
        Me.dt_aceite.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt_aceite.Location = New System.Drawing.Point(216, 205)
        Me.dt_aceite.Name = "dt_aceite"
        Me.dt_aceite.ShowCheckBox = True
        Me.dt_aceite.Size = New System.Drawing.Size(148, 27)
        Me.dt_aceite.TabIndex = 6
        '
        'lb_entrega
        '
        Me.lb_entrega.AutoSize = True
        Me.lb_entrega.Location = New System.Drawing.Point(6, 177)
        Me.lb_entrega.Name = "lb_entrega"
        Me.lb_entrega.Size = New System.Drawing.Size(204, 20)
        Me.lb_entrega.TabIndex = 5
        Me.lb_entrega.Text = "Entrega da documentação"
        '
        'dt_entrega
        '
        Me.dt_entrega.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt_entrega.Location = New System.Drawing.Point(216, 172)
        Me.dt_entrega.Name = "dt_entrega"
        Me.dt_entrega.Size = New System.Drawing.Size(148, 27)
        Me.dt_entrega.TabIndex = 4
        '
        'rb_empresario
        '
        Me.rb_empresario.AutoSize = True
        Me.rb_empresario.Location = New System.Drawing.Point(10, 126)
        Me.rb_empresario.Name = "rb_empresario"
        Me.rb_empresario.Size = New System.Drawing.Size(207, 24)
        Me.rb_empresario.TabIndex = 3
        Me.rb_empresario.TabStop = True
        Me.rb_empresario.Text = "Proprietário de empresa"
        Me.rb_empresario.UseVisualStyleBackColor = True
        '
        'rb_servidor
        '
        Me.rb_servidor.AutoSize = True
        Me.rb_servidor.Location = New System.Drawing.Point(10, 96)
        Me.rb_servidor.Name = "rb_servidor"
        Me.rb_servidor.Size = New System.Drawing.Size(354, 24)
        Me.rb_servidor.TabIndex = 2
        Me.rb_servidor.TabStop = True
        Me.rb_servidor.Text = "Servidor público em área correlata ao curso"
        Me.rb_servidor.UseVisualStyleBackColor = True
        '
        'rb_funcionario
        '
        Me.rb_funcionario.AutoSize = True
        Me.rb_funcionario.Location = New System.Drawing.Point(10, 66)
        Me.rb_funcionario.Name = "rb_funcionario"
        Me.rb_funcionario.Size = New System.Drawing.Size(358, 24)
        Me.rb_funcionario.TabIndex = 1
        Me.rb_funcionario.TabStop = True
        Me.rb_funcionario.Text = "Funcionário CLT em área correlata ao curso"
        Me.rb_funcionario.UseVisualStyleBackColor = True
        '
        'lb_motivo
        '
        Me.lb_motivo.AutoSize = True
        Me.lb_motivo.Location = New System.Drawing.Point(6, 39)
        Me.lb_motivo.Name = "lb_motivo"
        Me.lb_motivo.Size = New System.Drawing.Size(150, 20)
        Me.lb_motivo.TabIndex = 0
        Me.lb_motivo.Text = "Selecione o motivo"
        '
        'rb_EstagioAnterior
        '
        Me.rb_EstagioAnterior.AutoSize = True
        Me.rb_EstagioAnterior.Location = New System.Drawing.Point(12, 13)
        Me.rb_EstagioAnterior.Name = "rb_EstagioAnterior"
        Me.rb_EstagioAnterior.Size = New System.Drawing.Size(201, 22)
        Me.rb_EstagioAnterior.TabIndex = 0
        Me.rb_EstagioAnterior.TabStop = True
        Me.rb_EstagioAnterior.Text = "Aproveitar Estágio Anterior"
        Me.rb_EstagioAnterior.UseVisualStyleBackColor = True
        '
        'rb_outro
        '
        Me.rb_outro.AutoSize = True
        Me.rb_outro.Location = New System.Drawing.Point(12, 39)
        Me.rb_outro.Name = "rb_outro"
        Me.rb_outro.Size = New System.Drawing.Size(64, 22)
        Me.rb_outro.TabIndex = 1
        Me.rb_outro.TabStop = True
        Me.rb_outro.Text = "Outro"
        Me.rb_outro.UseVisualStyleBackColor = True
        '
        'gb_aproveitar
        '
        Me.gb_aproveitar.Controls.Add(Me.rb_EstagioAnterior)
        Me.gb_aproveitar.Controls.Add(Me.rb_outro)
        Me.gb_aproveitar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.75!)
        Me.gb_aproveitar.Location = New System.Drawing.Point(319, 179)
        Me.gb_aproveitar.Name = "gb_aproveitar"
        Me.gb_aproveitar.Size = New System.Drawing.Size(246, 63)
        Me.gb_aproveitar.TabIndex = 42
        Me.gb_aproveitar.TabStop = False
        '
        'lb_dispensa
        '
        Me.lb_dispensa.AutoSize = True
        Me.lb_dispensa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.lb_dispensa.ForeColor = System.Drawing.Color.Red
        Me.lb_dispensa.Location = New System.Drawing.Point(490, 41)
        Me.lb_dispensa.Name = "lb_dispensa"
        Me.lb_dispensa.Size = New System.Drawing.Size(84, 17)
        Me.lb_dispensa.TabIndex = 8
        Me.lb_dispensa.Text = "id dispensa:"
        '
        'F_Finalizacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1123, 516)
        Me.Controls.Add(Me.gb_aproveitar)
        Me.Controls.Add(Me.gb_dispensa)
        Me.Controls.Add(Me.gb_Finalizacao)
        Me.Controls.Add(Me.bt_Excluir)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.gb_Aluno)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gb_lancamento)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_Finalizacao"
        Me.Text = "Documentos de Finalização de Estágio"
        Me.gb_lancamento.ResumeLayout(False)
        Me.gb_lancamento.PerformLayout()
        Me.gb_Aluno.ResumeLayout(False)
        Me.gb_Aluno.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_finalizacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Finalizacao.ResumeLayout(False)
        Me.gb_Finalizacao.PerformLayout()
        Me.gb_dispensa.ResumeLayout(False)
        Me.gb_dispensa.PerformLayout()
        Me.gb_aproveitar.ResumeLayout(False)
        Me.gb_aproveitar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gb_lancamento As GroupBox
    Friend WithEvents rb_aproveitamento As RadioButton
    Friend WithEvents rb_finalizacao As RadioButton
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents gb_Aluno As GroupBox
    Friend WithEvents tb_Periodo As TextBox
    Friend WithEvents lb_Periodo As Label
    Friend WithEvents lb_Fone2 As Label
    Friend WithEvents tb_Fone2 As TextBox
    Friend WithEvents tb_Fone1 As TextBox
    Friend WithEvents lb_Fone1 As Label
    Friend WithEvents tb_Email As TextBox
    Friend WithEvents lb_Email As Label
    Friend WithEvents cb_Curso As ComboBox
    Friend WithEvents lb_Curso As Label
    Friend WithEvents tb_Nome As TextBox
    Friend WithEvents lb_Nome As Label
    Friend WithEvents tb_Matricula As TextBox
    Friend WithEvents lb_Matricula As Label
    Friend WithEvents lb_obs1 As Label
    Friend WithEvents bt_AlunosProx As Button
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents bt_Excluir As Button
    Friend WithEvents dgv_finalizacao As DataGridView
    Friend WithEvents gb_Finalizacao As GroupBox
    Friend WithEvents cb_termoRealizacao As CheckBox
    Friend WithEvents cb_RelAluno As CheckBox
    Friend WithEvents cb_RelSupervisor As CheckBox
    Friend WithEvents tb_horasRealizadas As TextBox
    Friend WithEvents lb_horasRealizadas As Label
    Friend WithEvents lb_finalizacao As Label
    Friend WithEvents gb_dispensa As GroupBox
    Friend WithEvents rb_EstagioAnterior As RadioButton
    Friend WithEvents rb_outro As RadioButton
    Friend WithEvents gb_aproveitar As GroupBox
    Friend WithEvents rb_servidor As RadioButton
    Friend WithEvents rb_funcionario As RadioButton
    Friend WithEvents lb_motivo As Label
    Friend WithEvents lb_aceite As Label
    Friend WithEvents dt_aceite As DateTimePicker
    Friend WithEvents lb_entrega As Label
    Friend WithEvents dt_entrega As DateTimePicker
    Friend WithEvents rb_empresario As RadioButton
    Friend WithEvents lb_idTCE As Label
    Friend WithEvents lb_idfinalizacao As Label
    Friend WithEvents lb_dispensa As Label
End Class
