<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Cursos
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
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lb_Curso = New System.Windows.Forms.Label()
        Me.cb_Curso = New System.Windows.Forms.ComboBox()
        Me.lb_Coordenador = New System.Windows.Forms.Label()
        Me.tb_Coordenador = New System.Windows.Forms.TextBox()
        Me.lb_Portaria = New System.Windows.Forms.Label()
        Me.tb_Portaria = New System.Windows.Forms.TextBox()
        Me.tb_HsEstagio = New System.Windows.Forms.TextBox()
        Me.lb_Status = New System.Windows.Forms.Label()
        Me.rb_Ativo = New System.Windows.Forms.RadioButton()
        Me.rb_Inativo = New System.Windows.Forms.RadioButton()
        Me.tb_JornadaNaoObrigatorio = New System.Windows.Forms.TextBox()
        Me.tb_JornadaObrigatorio = New System.Windows.Forms.TextBox()
        Me.num_NaoObrigatorio = New System.Windows.Forms.NumericUpDown()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.num_Obrigatorio = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.bt_buscar = New System.Windows.Forms.Button()
        Me.cb_aproveitamento = New System.Windows.Forms.CheckBox()
        Me.cb_dispensa = New System.Windows.Forms.CheckBox()
        Me.tb_aproveitamento = New System.Windows.Forms.TextBox()
        CType(Me.num_NaoObrigatorio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_Obrigatorio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb_Curso
        '
        Me.lb_Curso.AutoSize = True
        Me.lb_Curso.Location = New System.Drawing.Point(8, 232)
        Me.lb_Curso.Name = "lb_Curso"
        Me.lb_Curso.Size = New System.Drawing.Size(54, 20)
        Me.lb_Curso.TabIndex = 23
        Me.lb_Curso.Text = "Curso"
        '
        'cb_Curso
        '
        Me.cb_Curso.FormattingEnabled = True
        Me.cb_Curso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cb_Curso.Location = New System.Drawing.Point(119, 229)
        Me.cb_Curso.Name = "cb_Curso"
        Me.cb_Curso.Size = New System.Drawing.Size(335, 28)
        Me.cb_Curso.TabIndex = 24
        '
        'lb_Coordenador
        '
        Me.lb_Coordenador.AutoSize = True
        Me.lb_Coordenador.Location = New System.Drawing.Point(8, 273)
        Me.lb_Coordenador.Name = "lb_Coordenador"
        Me.lb_Coordenador.Size = New System.Drawing.Size(105, 20)
        Me.lb_Coordenador.TabIndex = 25
        Me.lb_Coordenador.Text = "Coordenador"
        '
        'tb_Coordenador
        '
        Me.tb_Coordenador.Location = New System.Drawing.Point(119, 270)
        Me.tb_Coordenador.Name = "tb_Coordenador"
        Me.tb_Coordenador.Size = New System.Drawing.Size(335, 27)
        Me.tb_Coordenador.TabIndex = 26
        '
        'lb_Portaria
        '
        Me.lb_Portaria.AutoSize = True
        Me.lb_Portaria.Location = New System.Drawing.Point(8, 314)
        Me.lb_Portaria.Name = "lb_Portaria"
        Me.lb_Portaria.Size = New System.Drawing.Size(110, 20)
        Me.lb_Portaria.TabIndex = 27
        Me.lb_Portaria.Text = "Portaria MEC"
        '
        'tb_Portaria
        '
        Me.tb_Portaria.Location = New System.Drawing.Point(119, 311)
        Me.tb_Portaria.Name = "tb_Portaria"
        Me.tb_Portaria.Size = New System.Drawing.Size(335, 27)
        Me.tb_Portaria.TabIndex = 28
        '
        'tb_HsEstagio
        '
        Me.tb_HsEstagio.Location = New System.Drawing.Point(362, 437)
        Me.tb_HsEstagio.Name = "tb_HsEstagio"
        Me.tb_HsEstagio.Size = New System.Drawing.Size(89, 27)
        Me.tb_HsEstagio.TabIndex = 30
        '
        'lb_Status
        '
        Me.lb_Status.AutoSize = True
        Me.lb_Status.Location = New System.Drawing.Point(8, 487)
        Me.lb_Status.Name = "lb_Status"
        Me.lb_Status.Size = New System.Drawing.Size(130, 20)
        Me.lb_Status.TabIndex = 32
        Me.lb_Status.Text = "Status do Curso"
        '
        'rb_Ativo
        '
        Me.rb_Ativo.AutoSize = True
        Me.rb_Ativo.Location = New System.Drawing.Point(161, 485)
        Me.rb_Ativo.Name = "rb_Ativo"
        Me.rb_Ativo.Size = New System.Drawing.Size(64, 24)
        Me.rb_Ativo.TabIndex = 33
        Me.rb_Ativo.TabStop = True
        Me.rb_Ativo.Text = "Ativo"
        Me.rb_Ativo.UseVisualStyleBackColor = True
        '
        'rb_Inativo
        '
        Me.rb_Inativo.AutoSize = True
        Me.rb_Inativo.Location = New System.Drawing.Point(244, 485)
        Me.rb_Inativo.Name = "rb_Inativo"
        Me.rb_Inativo.Size = New System.Drawing.Size(75, 24)
        Me.rb_Inativo.TabIndex = 34
        Me.rb_Inativo.TabStop = True
        Me.rb_Inativo.Text = "Inativo"
        Me.rb_Inativo.UseVisualStyleBackColor = True
        '
        'tb_JornadaNaoObrigatorio
        '
        Me.tb_JornadaNaoObrigatorio.Location = New System.Drawing.Point(241, 408)
        Me.tb_JornadaNaoObrigatorio.Name = "tb_JornadaNaoObrigatorio"
        Me.tb_JornadaNaoObrigatorio.Size = New System.Drawing.Size(119, 27)
        Me.tb_JornadaNaoObrigatorio.TabIndex = 36
        Me.tb_JornadaNaoObrigatorio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb_JornadaObrigatorio
        '
        Me.tb_JornadaObrigatorio.Location = New System.Drawing.Point(241, 437)
        Me.tb_JornadaObrigatorio.Name = "tb_JornadaObrigatorio"
        Me.tb_JornadaObrigatorio.Size = New System.Drawing.Size(119, 27)
        Me.tb_JornadaObrigatorio.TabIndex = 37
        Me.tb_JornadaObrigatorio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'num_NaoObrigatorio
        '
        Me.num_NaoObrigatorio.Location = New System.Drawing.Point(135, 408)
        Me.num_NaoObrigatorio.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.num_NaoObrigatorio.Name = "num_NaoObrigatorio"
        Me.num_NaoObrigatorio.Size = New System.Drawing.Size(104, 27)
        Me.num_NaoObrigatorio.TabIndex = 38
        Me.num_NaoObrigatorio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(168, 12)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 21
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(8, 12)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 19
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_210_180
        Me.PictureBox1.Location = New System.Drawing.Point(244, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 180)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Tabela_Cursos
        Me.PictureBox2.Location = New System.Drawing.Point(12, 361)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(442, 105)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 35
        Me.PictureBox2.TabStop = False
        '
        'num_Obrigatorio
        '
        Me.num_Obrigatorio.Location = New System.Drawing.Point(135, 437)
        Me.num_Obrigatorio.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.num_Obrigatorio.Name = "num_Obrigatorio"
        Me.num_Obrigatorio.Size = New System.Drawing.Size(104, 27)
        Me.num_Obrigatorio.TabIndex = 39
        Me.num_Obrigatorio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label1.Location = New System.Drawing.Point(16, 412)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 18)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Não Obrigatório"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label2.Location = New System.Drawing.Point(17, 441)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 18)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Obrigatório"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label3.Location = New System.Drawing.Point(139, 365)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 40)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Estágio a partir do período"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label4.Location = New System.Drawing.Point(246, 364)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 40)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Jornada semanal máxima"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label5.Location = New System.Drawing.Point(366, 365)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 40)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Máximo hrs semanais"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_buscar
        '
        Me.bt_buscar.BackgroundImage = My.Resources.Resources.botao_pesquisar
        Me.bt_buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_buscar.FlatAppearance.BorderSize = 0
        Me.bt_buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_buscar.Location = New System.Drawing.Point(88, 12)
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(70, 70)
        Me.bt_buscar.TabIndex = 45
        Me.bt_buscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_buscar.UseVisualStyleBackColor = True
        '
        'cb_aproveitamento
        '
        Me.cb_aproveitamento.AutoSize = True
        Me.cb_aproveitamento.Location = New System.Drawing.Point(12, 517)
        Me.cb_aproveitamento.Name = "cb_aproveitamento"
        Me.cb_aproveitamento.Size = New System.Drawing.Size(273, 44)
        Me.cb_aproveitamento.TabIndex = 46
        Me.cb_aproveitamento.Text = "Permite Aproveitamento de está-" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "gios a partir do            período"
        Me.cb_aproveitamento.UseVisualStyleBackColor = True
        '
        'cb_dispensa
        '
        Me.cb_dispensa.AutoSize = True
        Me.cb_dispensa.Location = New System.Drawing.Point(294, 526)
        Me.cb_dispensa.Name = "cb_dispensa"
        Me.cb_dispensa.Size = New System.Drawing.Size(162, 24)
        Me.cb_dispensa.TabIndex = 47
        Me.cb_dispensa.Text = "Permite Dispensa"
        Me.cb_dispensa.UseVisualStyleBackColor = True
        '
        'tb_aproveitamento
        '
        Me.tb_aproveitamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.tb_aproveitamento.Location = New System.Drawing.Point(151, 538)
        Me.tb_aproveitamento.Name = "tb_aproveitamento"
        Me.tb_aproveitamento.Size = New System.Drawing.Size(46, 24)
        Me.tb_aproveitamento.TabIndex = 48
        '
        'F_Cursos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 578)
        Me.Controls.Add(Me.tb_aproveitamento)
        Me.Controls.Add(Me.cb_dispensa)
        Me.Controls.Add(Me.cb_aproveitamento)
        Me.Controls.Add(Me.bt_buscar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.num_Obrigatorio)
        Me.Controls.Add(Me.num_NaoObrigatorio)
        Me.Controls.Add(Me.tb_JornadaObrigatorio)
        Me.Controls.Add(Me.tb_JornadaNaoObrigatorio)
        Me.Controls.Add(Me.rb_Inativo)
        Me.Controls.Add(Me.rb_Ativo)
        Me.Controls.Add(Me.lb_Status)
        Me.Controls.Add(Me.tb_HsEstagio)
        Me.Controls.Add(Me.tb_Portaria)
        Me.Controls.Add(Me.lb_Portaria)
        Me.Controls.Add(Me.tb_Coordenador)
        Me.Controls.Add(Me.lb_Coordenador)
        Me.Controls.Add(Me.cb_Curso)
        Me.Controls.Add(Me.lb_Curso)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "F_Cursos"
        Me.Text = "Cadastro de Curso"
        CType(Me.num_NaoObrigatorio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_Obrigatorio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lb_Curso As Label
    Friend WithEvents cb_Curso As ComboBox
    Friend WithEvents lb_Coordenador As Label
    Friend WithEvents tb_Coordenador As TextBox
    Friend WithEvents lb_Portaria As Label
    Friend WithEvents tb_Portaria As TextBox
    Friend WithEvents tb_HsEstagio As TextBox
    Friend WithEvents lb_Status As Label
    Friend WithEvents rb_Ativo As RadioButton
    Friend WithEvents rb_Inativo As RadioButton
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents tb_JornadaNaoObrigatorio As TextBox
    Friend WithEvents tb_JornadaObrigatorio As TextBox
    Friend WithEvents num_NaoObrigatorio As NumericUpDown
    Friend WithEvents num_Obrigatorio As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents bt_buscar As Button
    Friend WithEvents cb_aproveitamento As CheckBox
    Friend WithEvents cb_dispensa As CheckBox
    Friend WithEvents tb_aproveitamento As TextBox
End Class
