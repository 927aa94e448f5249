<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_Acordo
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
        Me.lb_CNPJ = New System.Windows.Forms.Label()
        Me.tb_CNPJ = New System.Windows.Forms.TextBox()
        Me.lb_razao = New System.Windows.Forms.Label()
        Me.tb_razao = New System.Windows.Forms.TextBox()
        Me.lb_Curso = New System.Windows.Forms.Label()
        Me.cb_Curso = New System.Windows.Forms.ComboBox()
        Me.gb_forma = New System.Windows.Forms.GroupBox()
        Me.ob_outro = New System.Windows.Forms.RadioButton()
        Me.ob_Agente = New System.Windows.Forms.RadioButton()
        Me.ob_Indicacao = New System.Windows.Forms.RadioButton()
        Me.ob_Proprio = New System.Windows.Forms.RadioButton()
        Me.gb_tipo = New System.Windows.Forms.GroupBox()
        Me.ob_modeloAntigo = New System.Windows.Forms.RadioButton()
        Me.ob_NaoObrigatorio = New System.Windows.Forms.RadioButton()
        Me.ob_Obrigatorio = New System.Windows.Forms.RadioButton()
        Me.gb_vigencia = New System.Windows.Forms.GroupBox()
        Me.tb_dtEncerramento = New System.Windows.Forms.TextBox()
        Me.lb_dtEncerramento = New System.Windows.Forms.Label()
        Me.tb_dtAssinatura = New System.Windows.Forms.TextBox()
        Me.lb_dtAssinatura = New System.Windows.Forms.Label()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.bt_buscar = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_forma.SuspendLayout()
        Me.gb_tipo.SuspendLayout()
        Me.gb_vigencia.SuspendLayout()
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
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'lb_CNPJ
        '
        Me.lb_CNPJ.AutoSize = True
        Me.lb_CNPJ.Location = New System.Drawing.Point(189, 43)
        Me.lb_CNPJ.Name = "lb_CNPJ"
        Me.lb_CNPJ.Size = New System.Drawing.Size(98, 20)
        Me.lb_CNPJ.TabIndex = 22
        Me.lb_CNPJ.Text = "CNPJ / CPF"
        '
        'tb_CNPJ
        '
        Me.tb_CNPJ.Location = New System.Drawing.Point(187, 65)
        Me.tb_CNPJ.MaxLength = 14
        Me.tb_CNPJ.Name = "tb_CNPJ"
        Me.tb_CNPJ.Size = New System.Drawing.Size(181, 27)
        Me.tb_CNPJ.TabIndex = 0
        Me.tb_CNPJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lb_razao
        '
        Me.lb_razao.AutoSize = True
        Me.lb_razao.Location = New System.Drawing.Point(189, 105)
        Me.lb_razao.Name = "lb_razao"
        Me.lb_razao.Size = New System.Drawing.Size(172, 20)
        Me.lb_razao.TabIndex = 23
        Me.lb_razao.Text = "Razão Social / Nome"
        '
        'tb_razao
        '
        Me.tb_razao.Location = New System.Drawing.Point(187, 127)
        Me.tb_razao.Name = "tb_razao"
        Me.tb_razao.Size = New System.Drawing.Size(484, 27)
        Me.tb_razao.TabIndex = 1
        '
        'lb_Curso
        '
        Me.lb_Curso.AutoSize = True
        Me.lb_Curso.Location = New System.Drawing.Point(8, 168)
        Me.lb_Curso.Name = "lb_Curso"
        Me.lb_Curso.Size = New System.Drawing.Size(54, 20)
        Me.lb_Curso.TabIndex = 24
        Me.lb_Curso.Text = "Curso"
        '
        'cb_Curso
        '
        Me.cb_Curso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Curso.FormattingEnabled = True
        Me.cb_Curso.Location = New System.Drawing.Point(187, 165)
        Me.cb_Curso.Name = "cb_Curso"
        Me.cb_Curso.Size = New System.Drawing.Size(484, 28)
        Me.cb_Curso.TabIndex = 2
        '
        'gb_forma
        '
        Me.gb_forma.Controls.Add(Me.ob_outro)
        Me.gb_forma.Controls.Add(Me.ob_Agente)
        Me.gb_forma.Controls.Add(Me.ob_Indicacao)
        Me.gb_forma.Controls.Add(Me.ob_Proprio)
        Me.gb_forma.Location = New System.Drawing.Point(4, 203)
        Me.gb_forma.Name = "gb_forma"
        Me.gb_forma.Size = New System.Drawing.Size(333, 166)
        Me.gb_forma.TabIndex = 3
        Me.gb_forma.TabStop = False
        Me.gb_forma.Text = "Forma de Assinatura"
        '
        'ob_outro
        '
        Me.ob_outro.AutoSize = True
        Me.ob_outro.Location = New System.Drawing.Point(8, 132)
        Me.ob_outro.Name = "ob_outro"
        Me.ob_outro.Size = New System.Drawing.Size(67, 24)
        Me.ob_outro.TabIndex = 3
        Me.ob_outro.TabStop = True
        Me.ob_outro.Text = "Outro"
        Me.ob_outro.UseVisualStyleBackColor = True
        '
        'ob_Agente
        '
        Me.ob_Agente.AutoSize = True
        Me.ob_Agente.Location = New System.Drawing.Point(8, 99)
        Me.ob_Agente.Name = "ob_Agente"
        Me.ob_Agente.Size = New System.Drawing.Size(192, 24)
        Me.ob_Agente.TabIndex = 2
        Me.ob_Agente.TabStop = True
        Me.ob_Agente.Text = "Agente de Integração"
        Me.ob_Agente.UseVisualStyleBackColor = True
        '
        'ob_Indicacao
        '
        Me.ob_Indicacao.AutoSize = True
        Me.ob_Indicacao.Location = New System.Drawing.Point(8, 66)
        Me.ob_Indicacao.Name = "ob_Indicacao"
        Me.ob_Indicacao.Size = New System.Drawing.Size(171, 24)
        Me.ob_Indicacao.TabIndex = 1
        Me.ob_Indicacao.TabStop = True
        Me.ob_Indicacao.Text = "Indicação de aluno"
        Me.ob_Indicacao.UseVisualStyleBackColor = True
        '
        'ob_Proprio
        '
        Me.ob_Proprio.AutoSize = True
        Me.ob_Proprio.Location = New System.Drawing.Point(8, 33)
        Me.ob_Proprio.Name = "ob_Proprio"
        Me.ob_Proprio.Size = New System.Drawing.Size(163, 24)
        Me.ob_Proprio.TabIndex = 0
        Me.ob_Proprio.TabStop = True
        Me.ob_Proprio.Text = "Assinado via IES"
        Me.ob_Proprio.UseVisualStyleBackColor = True
        '
        'gb_tipo
        '
        Me.gb_tipo.Controls.Add(Me.ob_modeloAntigo)
        Me.gb_tipo.Controls.Add(Me.ob_NaoObrigatorio)
        Me.gb_tipo.Controls.Add(Me.ob_Obrigatorio)
        Me.gb_tipo.Location = New System.Drawing.Point(343, 203)
        Me.gb_tipo.Name = "gb_tipo"
        Me.gb_tipo.Size = New System.Drawing.Size(333, 166)
        Me.gb_tipo.TabIndex = 4
        Me.gb_tipo.TabStop = False
        Me.gb_tipo.Text = "Tipo de Contrato"
        '
        'ob_modeloAntigo
        '
        Me.ob_modeloAntigo.AutoSize = True
        Me.ob_modeloAntigo.Location = New System.Drawing.Point(8, 99)
        Me.ob_modeloAntigo.Name = "ob_modeloAntigo"
        Me.ob_modeloAntigo.Size = New System.Drawing.Size(137, 24)
        Me.ob_modeloAntigo.TabIndex = 2
        Me.ob_modeloAntigo.TabStop = True
        Me.ob_modeloAntigo.Text = "Modelo Antigo"
        Me.ob_modeloAntigo.UseVisualStyleBackColor = True
        '
        'ob_NaoObrigatorio
        '
        Me.ob_NaoObrigatorio.AutoSize = True
        Me.ob_NaoObrigatorio.Location = New System.Drawing.Point(8, 66)
        Me.ob_NaoObrigatorio.Name = "ob_NaoObrigatorio"
        Me.ob_NaoObrigatorio.Size = New System.Drawing.Size(215, 24)
        Me.ob_NaoObrigatorio.TabIndex = 1
        Me.ob_NaoObrigatorio.TabStop = True
        Me.ob_NaoObrigatorio.Text = "Estágio não obrigatório"
        Me.ob_NaoObrigatorio.UseVisualStyleBackColor = True
        '
        'ob_Obrigatorio
        '
        Me.ob_Obrigatorio.AutoSize = True
        Me.ob_Obrigatorio.Location = New System.Drawing.Point(8, 33)
        Me.ob_Obrigatorio.Name = "ob_Obrigatorio"
        Me.ob_Obrigatorio.Size = New System.Drawing.Size(183, 24)
        Me.ob_Obrigatorio.TabIndex = 0
        Me.ob_Obrigatorio.TabStop = True
        Me.ob_Obrigatorio.Text = "Estágio obrigatório"
        Me.ob_Obrigatorio.UseVisualStyleBackColor = True
        '
        'gb_vigencia
        '
        Me.gb_vigencia.Controls.Add(Me.tb_dtEncerramento)
        Me.gb_vigencia.Controls.Add(Me.lb_dtEncerramento)
        Me.gb_vigencia.Controls.Add(Me.tb_dtAssinatura)
        Me.gb_vigencia.Controls.Add(Me.lb_dtAssinatura)
        Me.gb_vigencia.Location = New System.Drawing.Point(4, 375)
        Me.gb_vigencia.Name = "gb_vigencia"
        Me.gb_vigencia.Size = New System.Drawing.Size(672, 68)
        Me.gb_vigencia.TabIndex = 5
        Me.gb_vigencia.TabStop = False
        Me.gb_vigencia.Text = "Vigência do Acordo"
        '
        'tb_dtEncerramento
        '
        Me.tb_dtEncerramento.Location = New System.Drawing.Point(527, 29)
        Me.tb_dtEncerramento.Name = "tb_dtEncerramento"
        Me.tb_dtEncerramento.Size = New System.Drawing.Size(120, 27)
        Me.tb_dtEncerramento.TabIndex = 1
        Me.tb_dtEncerramento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_dtEncerramento
        '
        Me.lb_dtEncerramento.AutoSize = True
        Me.lb_dtEncerramento.Location = New System.Drawing.Point(339, 32)
        Me.lb_dtEncerramento.Name = "lb_dtEncerramento"
        Me.lb_dtEncerramento.Size = New System.Drawing.Size(176, 20)
        Me.lb_dtEncerramento.TabIndex = 3
        Me.lb_dtEncerramento.Text = "Data de encerramento"
        '
        'tb_dtAssinatura
        '
        Me.tb_dtAssinatura.Location = New System.Drawing.Point(172, 29)
        Me.tb_dtAssinatura.Name = "tb_dtAssinatura"
        Me.tb_dtAssinatura.Size = New System.Drawing.Size(120, 27)
        Me.tb_dtAssinatura.TabIndex = 0
        Me.tb_dtAssinatura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_dtAssinatura
        '
        Me.lb_dtAssinatura.AutoSize = True
        Me.lb_dtAssinatura.Location = New System.Drawing.Point(8, 32)
        Me.lb_dtAssinatura.Name = "lb_dtAssinatura"
        Me.lb_dtAssinatura.Size = New System.Drawing.Size(151, 20)
        Me.lb_dtAssinatura.TabIndex = 2
        Me.lb_dtAssinatura.Text = "Data de assinatura"
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(601, 6)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 8
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(515, 6)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 6
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'bt_buscar
        '
        Me.bt_buscar.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_pesquisar
        Me.bt_buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_buscar.FlatAppearance.BorderSize = 0
        Me.bt_buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_buscar.Location = New System.Drawing.Point(429, 6)
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(70, 70)
        Me.bt_buscar.TabIndex = 7
        Me.bt_buscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_buscar.UseVisualStyleBackColor = True
        '
        'F_Acordo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 450)
        Me.Controls.Add(Me.bt_buscar)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.gb_vigencia)
        Me.Controls.Add(Me.gb_tipo)
        Me.Controls.Add(Me.gb_forma)
        Me.Controls.Add(Me.cb_Curso)
        Me.Controls.Add(Me.lb_Curso)
        Me.Controls.Add(Me.tb_razao)
        Me.Controls.Add(Me.lb_razao)
        Me.Controls.Add(Me.tb_CNPJ)
        Me.Controls.Add(Me.lb_CNPJ)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_Acordo"
        Me.Text = "Acordos de Cooperação"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_forma.ResumeLayout(False)
        Me.gb_forma.PerformLayout()
        Me.gb_tipo.ResumeLayout(False)
        Me.gb_tipo.PerformLayout()
        Me.gb_vigencia.ResumeLayout(False)
        Me.gb_vigencia.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lb_CNPJ As Label
    Friend WithEvents tb_CNPJ As TextBox
    Friend WithEvents lb_razao As Label
    Friend WithEvents tb_razao As TextBox
    Friend WithEvents lb_Curso As Label
    Friend WithEvents cb_Curso As ComboBox
    Friend WithEvents gb_forma As GroupBox
    Friend WithEvents ob_outro As RadioButton
    Friend WithEvents ob_Agente As RadioButton
    Friend WithEvents ob_Indicacao As RadioButton
    Friend WithEvents ob_Proprio As RadioButton
    Friend WithEvents gb_tipo As GroupBox
    Friend WithEvents ob_modeloAntigo As RadioButton
    Friend WithEvents ob_NaoObrigatorio As RadioButton
    Friend WithEvents ob_Obrigatorio As RadioButton
    Friend WithEvents gb_vigencia As GroupBox
    Friend WithEvents tb_dtEncerramento As TextBox
    Friend WithEvents lb_dtEncerramento As Label
    Friend WithEvents tb_dtAssinatura As TextBox
    Friend WithEvents lb_dtAssinatura As Label
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents bt_buscar As Button
End Class
