<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_Atendimento
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lb_Matricula = New System.Windows.Forms.Label()
        Me.tb_Matricula = New System.Windows.Forms.TextBox()
        Me.lb_Nome = New System.Windows.Forms.Label()
        Me.tb_Nome = New System.Windows.Forms.TextBox()
        Me.lb_Curso = New System.Windows.Forms.Label()
        Me.cb_Curso = New System.Windows.Forms.ComboBox()
        Me.lb_Email = New System.Windows.Forms.Label()
        Me.tb_Email = New System.Windows.Forms.TextBox()
        Me.lb_Fone1 = New System.Windows.Forms.Label()
        Me.tb_Fone1 = New System.Windows.Forms.TextBox()
        Me.lb_Fone2 = New System.Windows.Forms.Label()
        Me.tb_Fone2 = New System.Windows.Forms.TextBox()
        Me.lb_dtAtendimento = New System.Windows.Forms.Label()
        Me.tb_dtAtendimento = New System.Windows.Forms.TextBox()
        Me.lb_hrAtendimento = New System.Windows.Forms.Label()
        Me.tb_hrAtendimento = New System.Windows.Forms.TextBox()
        Me.cb_Concluido = New System.Windows.Forms.CheckBox()
        Me.lb_Motivo = New System.Windows.Forms.Label()
        Me.cb_Motivo = New System.Windows.Forms.ComboBox()
        Me.gb_Meio = New System.Windows.Forms.GroupBox()
        Me.ob_Outro = New System.Windows.Forms.RadioButton()
        Me.ob_Email = New System.Windows.Forms.RadioButton()
        Me.ob_Fone = New System.Windows.Forms.RadioButton()
        Me.ob_Presencial = New System.Windows.Forms.RadioButton()
        Me.lb_RespImediata = New System.Windows.Forms.Label()
        Me.tb_RespImediata = New System.Windows.Forms.TextBox()
        Me.lb_RespPosterior = New System.Windows.Forms.Label()
        Me.tb_RespPosterior = New System.Windows.Forms.TextBox()
        Me.lb_RespDemais = New System.Windows.Forms.Label()
        Me.tb_RespDemais = New System.Windows.Forms.TextBox()
        Me.lb_idAtdo = New System.Windows.Forms.Label()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.bt_buscar = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Meio.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.NovoEstagio.My.Resources.Resources.logo_faculdade_210_180
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(175, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'lb_Matricula
        '
        Me.lb_Matricula.AutoSize = True
        Me.lb_Matricula.Location = New System.Drawing.Point(189, 43)
        Me.lb_Matricula.Name = "lb_Matricula"
        Me.lb_Matricula.Size = New System.Drawing.Size(82, 20)
        Me.lb_Matricula.TabIndex = 31
        Me.lb_Matricula.Text = "Matrícula"
        '
        'tb_Matricula
        '
        Me.tb_Matricula.Location = New System.Drawing.Point(187, 65)
        Me.tb_Matricula.Name = "tb_Matricula"
        Me.tb_Matricula.Size = New System.Drawing.Size(161, 27)
        Me.tb_Matricula.TabIndex = 0
        Me.tb_Matricula.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_Nome
        '
        Me.lb_Nome.AutoSize = True
        Me.lb_Nome.Location = New System.Drawing.Point(189, 105)
        Me.lb_Nome.Name = "lb_Nome"
        Me.lb_Nome.Size = New System.Drawing.Size(130, 20)
        Me.lb_Nome.TabIndex = 32
        Me.lb_Nome.Text = "Nome do aluno"
        '
        'tb_Nome
        '
        Me.tb_Nome.Location = New System.Drawing.Point(187, 127)
        Me.tb_Nome.Name = "tb_Nome"
        Me.tb_Nome.Size = New System.Drawing.Size(564, 27)
        Me.tb_Nome.TabIndex = 1
        '
        'lb_Curso
        '
        Me.lb_Curso.AutoSize = True
        Me.lb_Curso.Location = New System.Drawing.Point(8, 168)
        Me.lb_Curso.Name = "lb_Curso"
        Me.lb_Curso.Size = New System.Drawing.Size(54, 20)
        Me.lb_Curso.TabIndex = 33
        Me.lb_Curso.Text = "Curso"
        '
        'cb_Curso
        '
        Me.cb_Curso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Curso.FormattingEnabled = True
        Me.cb_Curso.Location = New System.Drawing.Point(88, 165)
        Me.cb_Curso.Name = "cb_Curso"
        Me.cb_Curso.Size = New System.Drawing.Size(300, 28)
        Me.cb_Curso.TabIndex = 2
        '
        'lb_Email
        '
        Me.lb_Email.AutoSize = True
        Me.lb_Email.Location = New System.Drawing.Point(400, 168)
        Me.lb_Email.Name = "lb_Email"
        Me.lb_Email.Size = New System.Drawing.Size(55, 20)
        Me.lb_Email.TabIndex = 34
        Me.lb_Email.Text = "e-mail"
        '
        'tb_Email
        '
        Me.tb_Email.Location = New System.Drawing.Point(461, 165)
        Me.tb_Email.Name = "tb_Email"
        Me.tb_Email.Size = New System.Drawing.Size(290, 27)
        Me.tb_Email.TabIndex = 3
        '
        'lb_Fone1
        '
        Me.lb_Fone1.AutoSize = True
        Me.lb_Fone1.Location = New System.Drawing.Point(8, 204)
        Me.lb_Fone1.Name = "lb_Fone1"
        Me.lb_Fone1.Size = New System.Drawing.Size(46, 20)
        Me.lb_Fone1.TabIndex = 35
        Me.lb_Fone1.Text = "Fone"
        '
        'tb_Fone1
        '
        Me.tb_Fone1.Location = New System.Drawing.Point(88, 201)
        Me.tb_Fone1.Name = "tb_Fone1"
        Me.tb_Fone1.Size = New System.Drawing.Size(145, 27)
        Me.tb_Fone1.TabIndex = 4
        Me.tb_Fone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_Fone2
        '
        Me.lb_Fone2.AutoSize = True
        Me.lb_Fone2.Location = New System.Drawing.Point(245, 204)
        Me.lb_Fone2.Name = "lb_Fone2"
        Me.lb_Fone2.Size = New System.Drawing.Size(64, 20)
        Me.lb_Fone2.TabIndex = 36
        Me.lb_Fone2.Text = "Celular"
        '
        'tb_Fone2
        '
        Me.tb_Fone2.Location = New System.Drawing.Point(315, 201)
        Me.tb_Fone2.Name = "tb_Fone2"
        Me.tb_Fone2.Size = New System.Drawing.Size(145, 27)
        Me.tb_Fone2.TabIndex = 5
        Me.tb_Fone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_dtAtendimento
        '
        Me.lb_dtAtendimento.AutoSize = True
        Me.lb_dtAtendimento.Location = New System.Drawing.Point(8, 240)
        Me.lb_dtAtendimento.Name = "lb_dtAtendimento"
        Me.lb_dtAtendimento.Size = New System.Drawing.Size(44, 20)
        Me.lb_dtAtendimento.TabIndex = 37
        Me.lb_dtAtendimento.Text = "Data"
        '
        'tb_dtAtendimento
        '
        Me.tb_dtAtendimento.Location = New System.Drawing.Point(88, 237)
        Me.tb_dtAtendimento.Name = "tb_dtAtendimento"
        Me.tb_dtAtendimento.Size = New System.Drawing.Size(120, 27)
        Me.tb_dtAtendimento.TabIndex = 6
        Me.tb_dtAtendimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_hrAtendimento
        '
        Me.lb_hrAtendimento.AutoSize = True
        Me.lb_hrAtendimento.Location = New System.Drawing.Point(245, 240)
        Me.lb_hrAtendimento.Name = "lb_hrAtendimento"
        Me.lb_hrAtendimento.Size = New System.Drawing.Size(45, 20)
        Me.lb_hrAtendimento.TabIndex = 38
        Me.lb_hrAtendimento.Text = "Hora"
        '
        'tb_hrAtendimento
        '
        Me.tb_hrAtendimento.Location = New System.Drawing.Point(315, 237)
        Me.tb_hrAtendimento.Name = "tb_hrAtendimento"
        Me.tb_hrAtendimento.Size = New System.Drawing.Size(80, 27)
        Me.tb_hrAtendimento.TabIndex = 7
        Me.tb_hrAtendimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb_Concluido
        '
        Me.cb_Concluido.AutoSize = True
        Me.cb_Concluido.Location = New System.Drawing.Point(461, 239)
        Me.cb_Concluido.Name = "cb_Concluido"
        Me.cb_Concluido.Size = New System.Drawing.Size(204, 24)
        Me.cb_Concluido.TabIndex = 8
        Me.cb_Concluido.Text = "Atendimento concluído"
        Me.cb_Concluido.UseVisualStyleBackColor = True
        '
        'lb_Motivo
        '
        Me.lb_Motivo.AutoSize = True
        Me.lb_Motivo.Location = New System.Drawing.Point(8, 276)
        Me.lb_Motivo.Name = "lb_Motivo"
        Me.lb_Motivo.Size = New System.Drawing.Size(60, 20)
        Me.lb_Motivo.TabIndex = 39
        Me.lb_Motivo.Text = "Motivo"
        '
        'cb_Motivo
        '
        Me.cb_Motivo.FormattingEnabled = True
        Me.cb_Motivo.Location = New System.Drawing.Point(88, 273)
        Me.cb_Motivo.Name = "cb_Motivo"
        Me.cb_Motivo.Size = New System.Drawing.Size(663, 28)
        Me.cb_Motivo.TabIndex = 9
        '
        'gb_Meio
        '
        Me.gb_Meio.Controls.Add(Me.ob_Outro)
        Me.gb_Meio.Controls.Add(Me.ob_Email)
        Me.gb_Meio.Controls.Add(Me.ob_Fone)
        Me.gb_Meio.Controls.Add(Me.ob_Presencial)
        Me.gb_Meio.Location = New System.Drawing.Point(4, 309)
        Me.gb_Meio.Name = "gb_Meio"
        Me.gb_Meio.Size = New System.Drawing.Size(747, 62)
        Me.gb_Meio.TabIndex = 10
        Me.gb_Meio.TabStop = False
        Me.gb_Meio.Text = "Meio de atendimento"
        '
        'ob_Outro
        '
        Me.ob_Outro.AutoSize = True
        Me.ob_Outro.Location = New System.Drawing.Point(570, 27)
        Me.ob_Outro.Name = "ob_Outro"
        Me.ob_Outro.Size = New System.Drawing.Size(67, 24)
        Me.ob_Outro.TabIndex = 3
        Me.ob_Outro.TabStop = True
        Me.ob_Outro.Text = "Outro"
        Me.ob_Outro.UseVisualStyleBackColor = True
        '
        'ob_Email
        '
        Me.ob_Email.AutoSize = True
        Me.ob_Email.Location = New System.Drawing.Point(390, 27)
        Me.ob_Email.Name = "ob_Email"
        Me.ob_Email.Size = New System.Drawing.Size(73, 24)
        Me.ob_Email.TabIndex = 2
        Me.ob_Email.TabStop = True
        Me.ob_Email.Text = "e-mail"
        Me.ob_Email.UseVisualStyleBackColor = True
        '
        'ob_Fone
        '
        Me.ob_Fone.AutoSize = True
        Me.ob_Fone.Location = New System.Drawing.Point(200, 27)
        Me.ob_Fone.Name = "ob_Fone"
        Me.ob_Fone.Size = New System.Drawing.Size(93, 24)
        Me.ob_Fone.TabIndex = 1
        Me.ob_Fone.TabStop = True
        Me.ob_Fone.Text = "Telefone"
        Me.ob_Fone.UseVisualStyleBackColor = True
        '
        'ob_Presencial
        '
        Me.ob_Presencial.AutoSize = True
        Me.ob_Presencial.Location = New System.Drawing.Point(13, 27)
        Me.ob_Presencial.Name = "ob_Presencial"
        Me.ob_Presencial.Size = New System.Drawing.Size(106, 24)
        Me.ob_Presencial.TabIndex = 0
        Me.ob_Presencial.TabStop = True
        Me.ob_Presencial.Text = "Presencial"
        Me.ob_Presencial.UseVisualStyleBackColor = True
        '
        'lb_RespImediata
        '
        Me.lb_RespImediata.AutoSize = True
        Me.lb_RespImediata.Location = New System.Drawing.Point(8, 377)
        Me.lb_RespImediata.Name = "lb_RespImediata"
        Me.lb_RespImediata.Size = New System.Drawing.Size(136, 20)
        Me.lb_RespImediata.TabIndex = 40
        Me.lb_RespImediata.Text = "Resposta no dia"
        '
        'tb_RespImediata
        '
        Me.tb_RespImediata.Location = New System.Drawing.Point(12, 400)
        Me.tb_RespImediata.Multiline = True
        Me.tb_RespImediata.Name = "tb_RespImediata"
        Me.tb_RespImediata.Size = New System.Drawing.Size(739, 50)
        Me.tb_RespImediata.TabIndex = 11
        '
        'lb_RespPosterior
        '
        Me.lb_RespPosterior.AutoSize = True
        Me.lb_RespPosterior.Location = New System.Drawing.Point(8, 456)
        Me.lb_RespPosterior.Name = "lb_RespPosterior"
        Me.lb_RespPosterior.Size = New System.Drawing.Size(244, 20)
        Me.lb_RespPosterior.TabIndex = 41
        Me.lb_RespPosterior.Text = "Resposta no primeiro retorno"
        '
        'tb_RespPosterior
        '
        Me.tb_RespPosterior.Location = New System.Drawing.Point(12, 479)
        Me.tb_RespPosterior.Multiline = True
        Me.tb_RespPosterior.Name = "tb_RespPosterior"
        Me.tb_RespPosterior.Size = New System.Drawing.Size(739, 50)
        Me.tb_RespPosterior.TabIndex = 12
        '
        'lb_RespDemais
        '
        Me.lb_RespDemais.AutoSize = True
        Me.lb_RespDemais.Location = New System.Drawing.Point(8, 535)
        Me.lb_RespDemais.Name = "lb_RespDemais"
        Me.lb_RespDemais.Size = New System.Drawing.Size(247, 20)
        Me.lb_RespDemais.TabIndex = 42
        Me.lb_RespDemais.Text = "Resposta nos demais retornos"
        '
        'tb_RespDemais
        '
        Me.tb_RespDemais.Location = New System.Drawing.Point(12, 558)
        Me.tb_RespDemais.Multiline = True
        Me.tb_RespDemais.Name = "tb_RespDemais"
        Me.tb_RespDemais.Size = New System.Drawing.Size(739, 50)
        Me.tb_RespDemais.TabIndex = 13
        '
        'lb_idAtdo
        '
        Me.lb_idAtdo.AutoSize = True
        Me.lb_idAtdo.Location = New System.Drawing.Point(370, 68)
        Me.lb_idAtdo.Name = "lb_idAtdo"
        Me.lb_idAtdo.Size = New System.Drawing.Size(18, 20)
        Me.lb_idAtdo.TabIndex = 43
        Me.lb_idAtdo.Text = "0"
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(681, 6)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 16
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(595, 6)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 14
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'bt_buscar
        '
        Me.bt_buscar.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_pesquisar
        Me.bt_buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_buscar.FlatAppearance.BorderSize = 0
        Me.bt_buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_buscar.Location = New System.Drawing.Point(509, 6)
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(70, 70)
        Me.bt_buscar.TabIndex = 15
        Me.bt_buscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_buscar.UseVisualStyleBackColor = True
        '
        'F_Atendimento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 618)
        Me.Controls.Add(Me.bt_buscar)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.lb_idAtdo)
        Me.Controls.Add(Me.tb_RespDemais)
        Me.Controls.Add(Me.lb_RespDemais)
        Me.Controls.Add(Me.tb_RespPosterior)
        Me.Controls.Add(Me.lb_RespPosterior)
        Me.Controls.Add(Me.tb_RespImediata)
        Me.Controls.Add(Me.lb_RespImediata)
        Me.Controls.Add(Me.gb_Meio)
        Me.Controls.Add(Me.cb_Motivo)
        Me.Controls.Add(Me.lb_Motivo)
        Me.Controls.Add(Me.cb_Concluido)
        Me.Controls.Add(Me.tb_hrAtendimento)
        Me.Controls.Add(Me.lb_hrAtendimento)
        Me.Controls.Add(Me.tb_dtAtendimento)
        Me.Controls.Add(Me.lb_dtAtendimento)
        Me.Controls.Add(Me.tb_Fone2)
        Me.Controls.Add(Me.lb_Fone2)
        Me.Controls.Add(Me.tb_Fone1)
        Me.Controls.Add(Me.lb_Fone1)
        Me.Controls.Add(Me.tb_Email)
        Me.Controls.Add(Me.lb_Email)
        Me.Controls.Add(Me.cb_Curso)
        Me.Controls.Add(Me.lb_Curso)
        Me.Controls.Add(Me.tb_Nome)
        Me.Controls.Add(Me.lb_Nome)
        Me.Controls.Add(Me.tb_Matricula)
        Me.Controls.Add(Me.lb_Matricula)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_Atendimento"
        Me.Text = "Atendimento"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Meio.ResumeLayout(False)
        Me.gb_Meio.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lb_Matricula As Label
    Friend WithEvents tb_Matricula As TextBox
    Friend WithEvents lb_Nome As Label
    Friend WithEvents tb_Nome As TextBox
    Friend WithEvents lb_Curso As Label
    Friend WithEvents cb_Curso As ComboBox
    Friend WithEvents lb_Email As Label
    Friend WithEvents tb_Email As TextBox
    Friend WithEvents lb_Fone1 As Label
    Friend WithEvents tb_Fone1 As TextBox
    Friend WithEvents lb_Fone2 As Label
    Friend WithEvents tb_Fone2 As TextBox
    Friend WithEvents lb_dtAtendimento As Label
    Friend WithEvents tb_dtAtendimento As TextBox
    Friend WithEvents lb_hrAtendimento As Label
    Friend WithEvents tb_hrAtendimento As TextBox
    Friend WithEvents cb_Concluido As CheckBox
    Friend WithEvents lb_Motivo As Label
    Friend WithEvents cb_Motivo As ComboBox
    Friend WithEvents gb_Meio As GroupBox
    Friend WithEvents ob_Outro As RadioButton
    Friend WithEvents ob_Email As RadioButton
    Friend WithEvents ob_Fone As RadioButton
    Friend WithEvents ob_Presencial As RadioButton
    Friend WithEvents lb_RespImediata As Label
    Friend WithEvents tb_RespImediata As TextBox
    Friend WithEvents lb_RespPosterior As Label
    Friend WithEvents tb_RespPosterior As TextBox
    Friend WithEvents lb_RespDemais As Label
    Friend WithEvents tb_RespDemais As TextBox
    Friend WithEvents lb_idAtdo As Label
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents bt_buscar As Button
End Class
