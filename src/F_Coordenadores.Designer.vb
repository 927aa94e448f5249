<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Coordenadores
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cb_curso = New System.Windows.Forms.ComboBox()
        Me.lb_curso = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Exportar = New System.Windows.Forms.Button()
        Me.gb_tipo = New System.Windows.Forms.GroupBox()
        Me.rb_aproveitamento = New System.Windows.Forms.RadioButton()
        Me.rb_naoObrigatorio = New System.Windows.Forms.RadioButton()
        Me.rb_Obrigatorio = New System.Windows.Forms.RadioButton()
        Me.rb_todos = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lb_situacao = New System.Windows.Forms.Label()
        Me.cb_realizacao = New System.Windows.Forms.CheckBox()
        Me.cb_aluno = New System.Windows.Forms.CheckBox()
        Me.cb_supervisor = New System.Windows.Forms.CheckBox()
        Me.cb_frequencia = New System.Windows.Forms.CheckBox()
        Me.rb_Concluidos = New System.Windows.Forms.RadioButton()
        Me.rb_Realizando = New System.Windows.Forms.RadioButton()
        Me.rb_FinalTodos = New System.Windows.Forms.RadioButton()
        Me.dgv_temporario = New System.Windows.Forms.DataGridView()
        Me.lb_data = New System.Windows.Forms.Label()
        Me.lb_totalRegistros = New System.Windows.Forms.Label()
        Me.lb_semestre = New System.Windows.Forms.Label()
        Me.tb_semestre = New System.Windows.Forms.TextBox()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_tipo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgv_temporario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cb_curso
        '
        Me.cb_curso.FormattingEnabled = True
        Me.cb_curso.Location = New System.Drawing.Point(8, 210)
        Me.cb_curso.Margin = New System.Windows.Forms.Padding(5)
        Me.cb_curso.Name = "cb_curso"
        Me.cb_curso.Size = New System.Drawing.Size(210, 28)
        Me.cb_curso.TabIndex = 0
        '
        'lb_curso
        '
        Me.lb_curso.AutoSize = True
        Me.lb_curso.Location = New System.Drawing.Point(8, 189)
        Me.lb_curso.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lb_curso.Name = "lb_curso"
        Me.lb_curso.Size = New System.Drawing.Size(54, 20)
        Me.lb_curso.TabIndex = 21
        Me.lb_curso.Text = "Curso"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(231, 9)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(731, 403)
        Me.DataGridView1.TabIndex = 22
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_210_180
        Me.PictureBox1.Location = New System.Drawing.Point(8, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 180)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(148, 353)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 28
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Exportar
        '
        Me.bt_Exportar.BackgroundImage = My.Resources.Resources.botao_exportar
        Me.bt_Exportar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Exportar.FlatAppearance.BorderSize = 0
        Me.bt_Exportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Exportar.Location = New System.Drawing.Point(8, 353)
        Me.bt_Exportar.Name = "bt_Exportar"
        Me.bt_Exportar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Exportar.TabIndex = 27
        Me.bt_Exportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Exportar.UseVisualStyleBackColor = True
        '
        'gb_tipo
        '
        Me.gb_tipo.Controls.Add(Me.rb_aproveitamento)
        Me.gb_tipo.Controls.Add(Me.rb_naoObrigatorio)
        Me.gb_tipo.Controls.Add(Me.rb_Obrigatorio)
        Me.gb_tipo.Controls.Add(Me.rb_todos)
        Me.gb_tipo.Location = New System.Drawing.Point(8, 439)
        Me.gb_tipo.Name = "gb_tipo"
        Me.gb_tipo.Size = New System.Drawing.Size(210, 120)
        Me.gb_tipo.TabIndex = 29
        Me.gb_tipo.TabStop = False
        Me.gb_tipo.Text = "Tipo"
        '
        'rb_aproveitamento
        '
        Me.rb_aproveitamento.AutoSize = True
        Me.rb_aproveitamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rb_aproveitamento.Location = New System.Drawing.Point(6, 93)
        Me.rb_aproveitamento.Name = "rb_aproveitamento"
        Me.rb_aproveitamento.Size = New System.Drawing.Size(128, 20)
        Me.rb_aproveitamento.TabIndex = 3
        Me.rb_aproveitamento.TabStop = True
        Me.rb_aproveitamento.Text = "Aproveitamentos"
        Me.rb_aproveitamento.UseVisualStyleBackColor = True
        '
        'rb_naoObrigatorio
        '
        Me.rb_naoObrigatorio.AutoSize = True
        Me.rb_naoObrigatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rb_naoObrigatorio.Location = New System.Drawing.Point(6, 70)
        Me.rb_naoObrigatorio.Name = "rb_naoObrigatorio"
        Me.rb_naoObrigatorio.Size = New System.Drawing.Size(129, 20)
        Me.rb_naoObrigatorio.TabIndex = 2
        Me.rb_naoObrigatorio.TabStop = True
        Me.rb_naoObrigatorio.Text = "Não Obrigatórios"
        Me.rb_naoObrigatorio.UseVisualStyleBackColor = True
        '
        'rb_Obrigatorio
        '
        Me.rb_Obrigatorio.AutoSize = True
        Me.rb_Obrigatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rb_Obrigatorio.Location = New System.Drawing.Point(6, 47)
        Me.rb_Obrigatorio.Name = "rb_Obrigatorio"
        Me.rb_Obrigatorio.Size = New System.Drawing.Size(100, 20)
        Me.rb_Obrigatorio.TabIndex = 1
        Me.rb_Obrigatorio.TabStop = True
        Me.rb_Obrigatorio.Text = "Obrigatórios"
        Me.rb_Obrigatorio.UseVisualStyleBackColor = True
        '
        'rb_todos
        '
        Me.rb_todos.AutoSize = True
        Me.rb_todos.Checked = True
        Me.rb_todos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rb_todos.Location = New System.Drawing.Point(6, 24)
        Me.rb_todos.Name = "rb_todos"
        Me.rb_todos.Size = New System.Drawing.Size(66, 20)
        Me.rb_todos.TabIndex = 0
        Me.rb_todos.TabStop = True
        Me.rb_todos.Text = "Todos"
        Me.rb_todos.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lb_situacao)
        Me.GroupBox1.Controls.Add(Me.cb_realizacao)
        Me.GroupBox1.Controls.Add(Me.cb_aluno)
        Me.GroupBox1.Controls.Add(Me.cb_supervisor)
        Me.GroupBox1.Controls.Add(Me.cb_frequencia)
        Me.GroupBox1.Controls.Add(Me.rb_Concluidos)
        Me.GroupBox1.Controls.Add(Me.rb_Realizando)
        Me.GroupBox1.Controls.Add(Me.rb_FinalTodos)
        Me.GroupBox1.Location = New System.Drawing.Point(231, 439)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 120)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Situação"
        '
        'lb_situacao
        '
        Me.lb_situacao.AutoSize = True
        Me.lb_situacao.Enabled = False
        Me.lb_situacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lb_situacao.Location = New System.Drawing.Point(2, 53)
        Me.lb_situacao.Name = "lb_situacao"
        Me.lb_situacao.Size = New System.Drawing.Size(191, 16)
        Me.lb_situacao.TabIndex = 7
        Me.lb_situacao.Text = "Fichas a serem entregues:"
        '
        'cb_realizacao
        '
        Me.cb_realizacao.AutoSize = True
        Me.cb_realizacao.Checked = True
        Me.cb_realizacao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_realizacao.Enabled = False
        Me.cb_realizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cb_realizacao.Location = New System.Drawing.Point(6, 94)
        Me.cb_realizacao.Name = "cb_realizacao"
        Me.cb_realizacao.Size = New System.Drawing.Size(152, 20)
        Me.cb_realizacao.TabIndex = 6
        Me.cb_realizacao.Text = "Termo de realização"
        Me.cb_realizacao.UseVisualStyleBackColor = True
        '
        'cb_aluno
        '
        Me.cb_aluno.AutoSize = True
        Me.cb_aluno.Checked = True
        Me.cb_aluno.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_aluno.Enabled = False
        Me.cb_aluno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cb_aluno.Location = New System.Drawing.Point(181, 94)
        Me.cb_aluno.Name = "cb_aluno"
        Me.cb_aluno.Size = New System.Drawing.Size(215, 20)
        Me.cb_aluno.TabIndex = 5
        Me.cb_aluno.Text = "Relatório de supervisão (aluno)"
        Me.cb_aluno.UseVisualStyleBackColor = True
        '
        'cb_supervisor
        '
        Me.cb_supervisor.AutoSize = True
        Me.cb_supervisor.Checked = True
        Me.cb_supervisor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_supervisor.Enabled = False
        Me.cb_supervisor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cb_supervisor.Location = New System.Drawing.Point(181, 71)
        Me.cb_supervisor.Name = "cb_supervisor"
        Me.cb_supervisor.Size = New System.Drawing.Size(236, 20)
        Me.cb_supervisor.TabIndex = 4
        Me.cb_supervisor.Text = "Relatório de supervisão (empresa)"
        Me.cb_supervisor.UseVisualStyleBackColor = True
        '
        'cb_frequencia
        '
        Me.cb_frequencia.AutoSize = True
        Me.cb_frequencia.Checked = True
        Me.cb_frequencia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_frequencia.Enabled = False
        Me.cb_frequencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cb_frequencia.Location = New System.Drawing.Point(6, 70)
        Me.cb_frequencia.Name = "cb_frequencia"
        Me.cb_frequencia.Size = New System.Drawing.Size(148, 20)
        Me.cb_frequencia.TabIndex = 3
        Me.cb_frequencia.Text = "Controle Frequência"
        Me.cb_frequencia.UseVisualStyleBackColor = True
        '
        'rb_Concluidos
        '
        Me.rb_Concluidos.AutoSize = True
        Me.rb_Concluidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rb_Concluidos.Location = New System.Drawing.Point(86, 24)
        Me.rb_Concluidos.Name = "rb_Concluidos"
        Me.rb_Concluidos.Size = New System.Drawing.Size(93, 20)
        Me.rb_Concluidos.TabIndex = 2
        Me.rb_Concluidos.TabStop = True
        Me.rb_Concluidos.Text = "Concluídos"
        Me.rb_Concluidos.UseVisualStyleBackColor = True
        '
        'rb_Realizando
        '
        Me.rb_Realizando.AutoSize = True
        Me.rb_Realizando.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rb_Realizando.Location = New System.Drawing.Point(196, 24)
        Me.rb_Realizando.Name = "rb_Realizando"
        Me.rb_Realizando.Size = New System.Drawing.Size(112, 20)
        Me.rb_Realizando.TabIndex = 1
        Me.rb_Realizando.Text = "Em realização"
        Me.rb_Realizando.UseVisualStyleBackColor = True
        '
        'rb_FinalTodos
        '
        Me.rb_FinalTodos.AutoSize = True
        Me.rb_FinalTodos.Checked = True
        Me.rb_FinalTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.rb_FinalTodos.Location = New System.Drawing.Point(6, 24)
        Me.rb_FinalTodos.Name = "rb_FinalTodos"
        Me.rb_FinalTodos.Size = New System.Drawing.Size(66, 20)
        Me.rb_FinalTodos.TabIndex = 0
        Me.rb_FinalTodos.TabStop = True
        Me.rb_FinalTodos.Text = "Todos"
        Me.rb_FinalTodos.UseVisualStyleBackColor = True
        '
        'dgv_temporario
        '
        Me.dgv_temporario.AllowUserToAddRows = False
        Me.dgv_temporario.AllowUserToDeleteRows = False
        Me.dgv_temporario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_temporario.Location = New System.Drawing.Point(657, 441)
        Me.dgv_temporario.Name = "dgv_temporario"
        Me.dgv_temporario.ReadOnly = True
        Me.dgv_temporario.Size = New System.Drawing.Size(305, 112)
        Me.dgv_temporario.TabIndex = 31
        '
        'lb_data
        '
        Me.lb_data.AutoSize = True
        Me.lb_data.ForeColor = System.Drawing.Color.Red
        Me.lb_data.Location = New System.Drawing.Point(8, 312)
        Me.lb_data.Name = "lb_data"
        Me.lb_data.Size = New System.Drawing.Size(63, 20)
        Me.lb_data.TabIndex = 32
        Me.lb_data.Text = "lb_data"
        '
        'lb_totalRegistros
        '
        Me.lb_totalRegistros.AutoSize = True
        Me.lb_totalRegistros.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lb_totalRegistros.ForeColor = System.Drawing.Color.Blue
        Me.lb_totalRegistros.Location = New System.Drawing.Point(228, 416)
        Me.lb_totalRegistros.Name = "lb_totalRegistros"
        Me.lb_totalRegistros.Size = New System.Drawing.Size(116, 16)
        Me.lb_totalRegistros.TabIndex = 33
        Me.lb_totalRegistros.Text = "Total de registros:"
        '
        'lb_semestre
        '
        Me.lb_semestre.AutoSize = True
        Me.lb_semestre.Location = New System.Drawing.Point(8, 252)
        Me.lb_semestre.Name = "lb_semestre"
        Me.lb_semestre.Size = New System.Drawing.Size(81, 20)
        Me.lb_semestre.TabIndex = 34
        Me.lb_semestre.Text = "Semestre"
        '
        'tb_semestre
        '
        Me.tb_semestre.Enabled = False
        Me.tb_semestre.Location = New System.Drawing.Point(8, 275)
        Me.tb_semestre.Name = "tb_semestre"
        Me.tb_semestre.Size = New System.Drawing.Size(210, 27)
        Me.tb_semestre.TabIndex = 35
        Me.tb_semestre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'F_Coordenadores
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(968, 564)
        Me.Controls.Add(Me.tb_semestre)
        Me.Controls.Add(Me.lb_semestre)
        Me.Controls.Add(Me.lb_totalRegistros)
        Me.Controls.Add(Me.lb_data)
        Me.Controls.Add(Me.dgv_temporario)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gb_tipo)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Exportar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.lb_curso)
        Me.Controls.Add(Me.cb_curso)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_Coordenadores"
        Me.Text = "Acesso Coordenador"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_tipo.ResumeLayout(False)
        Me.gb_tipo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgv_temporario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cb_curso As ComboBox
    Friend WithEvents lb_curso As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Exportar As Button
    Friend WithEvents gb_tipo As GroupBox
    Friend WithEvents rb_naoObrigatorio As RadioButton
    Friend WithEvents rb_Obrigatorio As RadioButton
    Friend WithEvents rb_todos As RadioButton
    Friend WithEvents rb_aproveitamento As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rb_FinalTodos As RadioButton
    Friend WithEvents rb_Concluidos As RadioButton
    Friend WithEvents rb_Realizando As RadioButton
    Friend WithEvents lb_situacao As Label
    Friend WithEvents cb_realizacao As CheckBox
    Friend WithEvents cb_aluno As CheckBox
    Friend WithEvents cb_supervisor As CheckBox
    Friend WithEvents cb_frequencia As CheckBox
    Friend WithEvents dgv_temporario As DataGridView
    Friend WithEvents lb_data As Label
    Friend WithEvents lb_totalRegistros As Label
    Friend WithEvents lb_semestre As Label
    Friend WithEvents tb_semestre As TextBox
End Class
