<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_Agente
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
        Me.lb_CNPJ = New System.Windows.Forms.Label()
        Me.lb_razao = New System.Windows.Forms.Label()
        Me.tb_CNPJ = New System.Windows.Forms.TextBox()
        Me.tb_razao = New System.Windows.Forms.TextBox()
        Me.gb_status = New System.Windows.Forms.GroupBox()
        Me.tb_dtEncerramento = New System.Windows.Forms.TextBox()
        Me.lb_dtEncerramento = New System.Windows.Forms.Label()
        Me.tb_dtAssinatura = New System.Windows.Forms.TextBox()
        Me.lb_dtAssinatura = New System.Windows.Forms.Label()
        Me.rb_faseInicial = New System.Windows.Forms.RadioButton()
        Me.rb_negociado = New System.Windows.Forms.RadioButton()
        Me.rb_assinado = New System.Windows.Forms.RadioButton()
        Me.gb_representante = New System.Windows.Forms.GroupBox()
        Me.tb_celularContato = New System.Windows.Forms.TextBox()
        Me.lb_celularContato = New System.Windows.Forms.Label()
        Me.tb_foneComercial = New System.Windows.Forms.TextBox()
        Me.lb_foneContato = New System.Windows.Forms.Label()
        Me.tb_emailContato = New System.Windows.Forms.TextBox()
        Me.lb_emailContato = New System.Windows.Forms.Label()
        Me.tb_nomeContato = New System.Windows.Forms.TextBox()
        Me.lb_nomeContato = New System.Windows.Forms.Label()
        Me.gb_liberacao = New System.Windows.Forms.GroupBox()
        Me.rb_naoAutorizado = New System.Windows.Forms.RadioButton()
        Me.rb_autorizado = New System.Windows.Forms.RadioButton()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt_buscar = New System.Windows.Forms.Button()
        Me.gb_status.SuspendLayout()
        Me.gb_representante.SuspendLayout()
        Me.gb_liberacao.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb_CNPJ
        '
        Me.lb_CNPJ.AutoSize = True
        Me.lb_CNPJ.Location = New System.Drawing.Point(189, 43)
        Me.lb_CNPJ.Name = "lb_CNPJ"
        Me.lb_CNPJ.Size = New System.Drawing.Size(53, 20)
        Me.lb_CNPJ.TabIndex = 22
        Me.lb_CNPJ.Text = "CNPJ"
        '
        'lb_razao
        '
        Me.lb_razao.AutoSize = True
        Me.lb_razao.Location = New System.Drawing.Point(189, 105)
        Me.lb_razao.Name = "lb_razao"
        Me.lb_razao.Size = New System.Drawing.Size(108, 20)
        Me.lb_razao.TabIndex = 23
        Me.lb_razao.Text = "Razão Social"
        '
        'tb_CNPJ
        '
        Me.tb_CNPJ.Location = New System.Drawing.Point(187, 65)
        Me.tb_CNPJ.MaxLength = 14
        Me.tb_CNPJ.Name = "tb_CNPJ"
        Me.tb_CNPJ.Size = New System.Drawing.Size(161, 27)
        Me.tb_CNPJ.TabIndex = 24
        Me.tb_CNPJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb_razao
        '
        Me.tb_razao.Location = New System.Drawing.Point(187, 127)
        Me.tb_razao.Name = "tb_razao"
        Me.tb_razao.Size = New System.Drawing.Size(484, 27)
        Me.tb_razao.TabIndex = 25
        '
        'gb_status
        '
        Me.gb_status.Controls.Add(Me.tb_dtEncerramento)
        Me.gb_status.Controls.Add(Me.lb_dtEncerramento)
        Me.gb_status.Controls.Add(Me.tb_dtAssinatura)
        Me.gb_status.Controls.Add(Me.lb_dtAssinatura)
        Me.gb_status.Controls.Add(Me.rb_faseInicial)
        Me.gb_status.Controls.Add(Me.rb_negociado)
        Me.gb_status.Controls.Add(Me.rb_assinado)
        Me.gb_status.Location = New System.Drawing.Point(4, 162)
        Me.gb_status.Name = "gb_status"
        Me.gb_status.Size = New System.Drawing.Size(263, 269)
        Me.gb_status.TabIndex = 26
        Me.gb_status.TabStop = False
        Me.gb_status.Text = "Status da Assinatura"
        '
        'tb_dtEncerramento
        '
        Me.tb_dtEncerramento.HideSelection = False
        Me.tb_dtEncerramento.Location = New System.Drawing.Point(13, 231)
        Me.tb_dtEncerramento.Name = "tb_dtEncerramento"
        Me.tb_dtEncerramento.Size = New System.Drawing.Size(99, 27)
        Me.tb_dtEncerramento.TabIndex = 6
        Me.tb_dtEncerramento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_dtEncerramento
        '
        Me.lb_dtEncerramento.AutoSize = True
        Me.lb_dtEncerramento.Location = New System.Drawing.Point(8, 207)
        Me.lb_dtEncerramento.Name = "lb_dtEncerramento"
        Me.lb_dtEncerramento.Size = New System.Drawing.Size(176, 20)
        Me.lb_dtEncerramento.TabIndex = 5
        Me.lb_dtEncerramento.Text = "Data de encerramento"
        '
        'tb_dtAssinatura
        '
        Me.tb_dtAssinatura.Enabled = False
        Me.tb_dtAssinatura.Location = New System.Drawing.Point(13, 174)
        Me.tb_dtAssinatura.Name = "tb_dtAssinatura"
        Me.tb_dtAssinatura.Size = New System.Drawing.Size(99, 27)
        Me.tb_dtAssinatura.TabIndex = 4
        Me.tb_dtAssinatura.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_dtAssinatura
        '
        Me.lb_dtAssinatura.AutoSize = True
        Me.lb_dtAssinatura.Location = New System.Drawing.Point(8, 150)
        Me.lb_dtAssinatura.Name = "lb_dtAssinatura"
        Me.lb_dtAssinatura.Size = New System.Drawing.Size(151, 20)
        Me.lb_dtAssinatura.TabIndex = 3
        Me.lb_dtAssinatura.Text = "Data de assinatura"
        '
        'rb_faseInicial
        '
        Me.rb_faseInicial.AutoSize = True
        Me.rb_faseInicial.Location = New System.Drawing.Point(8, 99)
        Me.rb_faseInicial.Name = "rb_faseInicial"
        Me.rb_faseInicial.Size = New System.Drawing.Size(193, 24)
        Me.rb_faseInicial.TabIndex = 2
        Me.rb_faseInicial.TabStop = True
        Me.rb_faseInicial.Text = "Fase Inicial de Acordo"
        Me.rb_faseInicial.UseVisualStyleBackColor = True
        '
        'rb_negociado
        '
        Me.rb_negociado.AutoSize = True
        Me.rb_negociado.Location = New System.Drawing.Point(8, 66)
        Me.rb_negociado.Name = "rb_negociado"
        Me.rb_negociado.Size = New System.Drawing.Size(247, 24)
        Me.rb_negociado.TabIndex = 1
        Me.rb_negociado.TabStop = True
        Me.rb_negociado.Text = "Negociado mas não assinado"
        Me.rb_negociado.UseVisualStyleBackColor = True
        '
        'rb_assinado
        '
        Me.rb_assinado.AutoSize = True
        Me.rb_assinado.Location = New System.Drawing.Point(8, 33)
        Me.rb_assinado.Name = "rb_assinado"
        Me.rb_assinado.Size = New System.Drawing.Size(96, 24)
        Me.rb_assinado.TabIndex = 0
        Me.rb_assinado.TabStop = True
        Me.rb_assinado.Text = "Assinado"
        Me.rb_assinado.UseVisualStyleBackColor = True
        '
        'gb_representante
        '
        Me.gb_representante.Controls.Add(Me.tb_celularContato)
        Me.gb_representante.Controls.Add(Me.lb_celularContato)
        Me.gb_representante.Controls.Add(Me.tb_foneComercial)
        Me.gb_representante.Controls.Add(Me.lb_foneContato)
        Me.gb_representante.Controls.Add(Me.tb_emailContato)
        Me.gb_representante.Controls.Add(Me.lb_emailContato)
        Me.gb_representante.Controls.Add(Me.tb_nomeContato)
        Me.gb_representante.Controls.Add(Me.lb_nomeContato)
        Me.gb_representante.Location = New System.Drawing.Point(273, 162)
        Me.gb_representante.Name = "gb_representante"
        Me.gb_representante.Size = New System.Drawing.Size(403, 204)
        Me.gb_representante.TabIndex = 27
        Me.gb_representante.TabStop = False
        Me.gb_representante.Text = "Representante do Agente de Integração"
        '
        'tb_celularContato
        '
        Me.tb_celularContato.Location = New System.Drawing.Point(247, 160)
        Me.tb_celularContato.Name = "tb_celularContato"
        Me.tb_celularContato.Size = New System.Drawing.Size(145, 27)
        Me.tb_celularContato.TabIndex = 7
        Me.tb_celularContato.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_celularContato
        '
        Me.lb_celularContato.AutoSize = True
        Me.lb_celularContato.Location = New System.Drawing.Point(243, 137)
        Me.lb_celularContato.Name = "lb_celularContato"
        Me.lb_celularContato.Size = New System.Drawing.Size(121, 20)
        Me.lb_celularContato.TabIndex = 6
        Me.lb_celularContato.Text = "Fone (pessoal)"
        '
        'tb_foneComercial
        '
        Me.tb_foneComercial.Location = New System.Drawing.Point(13, 160)
        Me.tb_foneComercial.Name = "tb_foneComercial"
        Me.tb_foneComercial.Size = New System.Drawing.Size(145, 27)
        Me.tb_foneComercial.TabIndex = 5
        Me.tb_foneComercial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lb_foneContato
        '
        Me.lb_foneContato.AutoSize = True
        Me.lb_foneContato.Location = New System.Drawing.Point(9, 137)
        Me.lb_foneContato.Name = "lb_foneContato"
        Me.lb_foneContato.Size = New System.Drawing.Size(136, 20)
        Me.lb_foneContato.TabIndex = 4
        Me.lb_foneContato.Text = "Fone (comercial)"
        '
        'tb_emailContato
        '
        Me.tb_emailContato.Location = New System.Drawing.Point(13, 107)
        Me.tb_emailContato.Name = "tb_emailContato"
        Me.tb_emailContato.Size = New System.Drawing.Size(379, 27)
        Me.tb_emailContato.TabIndex = 3
        '
        'lb_emailContato
        '
        Me.lb_emailContato.AutoSize = True
        Me.lb_emailContato.Location = New System.Drawing.Point(9, 84)
        Me.lb_emailContato.Name = "lb_emailContato"
        Me.lb_emailContato.Size = New System.Drawing.Size(55, 20)
        Me.lb_emailContato.TabIndex = 2
        Me.lb_emailContato.Text = "e-mail"
        '
        'tb_nomeContato
        '
        Me.tb_nomeContato.Location = New System.Drawing.Point(13, 54)
        Me.tb_nomeContato.Name = "tb_nomeContato"
        Me.tb_nomeContato.Size = New System.Drawing.Size(379, 27)
        Me.tb_nomeContato.TabIndex = 1
        '
        'lb_nomeContato
        '
        Me.lb_nomeContato.AutoSize = True
        Me.lb_nomeContato.Location = New System.Drawing.Point(9, 31)
        Me.lb_nomeContato.Name = "lb_nomeContato"
        Me.lb_nomeContato.Size = New System.Drawing.Size(53, 20)
        Me.lb_nomeContato.TabIndex = 0
        Me.lb_nomeContato.Text = "Nome"
        '
        'gb_liberacao
        '
        Me.gb_liberacao.Controls.Add(Me.rb_naoAutorizado)
        Me.gb_liberacao.Controls.Add(Me.rb_autorizado)
        Me.gb_liberacao.Location = New System.Drawing.Point(273, 366)
        Me.gb_liberacao.Name = "gb_liberacao"
        Me.gb_liberacao.Size = New System.Drawing.Size(403, 65)
        Me.gb_liberacao.TabIndex = 28
        Me.gb_liberacao.TabStop = False
        Me.gb_liberacao.Text = "Realização de estágios por este Agente"
        '
        'rb_naoAutorizado
        '
        Me.rb_naoAutorizado.AutoSize = True
        Me.rb_naoAutorizado.Location = New System.Drawing.Point(215, 30)
        Me.rb_naoAutorizado.Name = "rb_naoAutorizado"
        Me.rb_naoAutorizado.Size = New System.Drawing.Size(142, 24)
        Me.rb_naoAutorizado.TabIndex = 1
        Me.rb_naoAutorizado.TabStop = True
        Me.rb_naoAutorizado.Text = "Não Autorizado"
        Me.rb_naoAutorizado.UseVisualStyleBackColor = True
        '
        'rb_autorizado
        '
        Me.rb_autorizado.AutoSize = True
        Me.rb_autorizado.Location = New System.Drawing.Point(29, 30)
        Me.rb_autorizado.Name = "rb_autorizado"
        Me.rb_autorizado.Size = New System.Drawing.Size(107, 24)
        Me.rb_autorizado.TabIndex = 0
        Me.rb_autorizado.TabStop = True
        Me.rb_autorizado.Text = "Autorizado"
        Me.rb_autorizado.UseVisualStyleBackColor = True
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
        Me.bt_Sair.TabIndex = 30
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
        Me.bt_Gravar.TabIndex = 29
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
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
        'bt_buscar
        '
        Me.bt_buscar.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_pesquisar
        Me.bt_buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_buscar.FlatAppearance.BorderSize = 0
        Me.bt_buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_buscar.Location = New System.Drawing.Point(429, 6)
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(70, 70)
        Me.bt_buscar.TabIndex = 34
        Me.bt_buscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_buscar.UseVisualStyleBackColor = True
        '
        'F_Agente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 438)
        Me.Controls.Add(Me.bt_buscar)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.gb_liberacao)
        Me.Controls.Add(Me.gb_representante)
        Me.Controls.Add(Me.gb_status)
        Me.Controls.Add(Me.tb_razao)
        Me.Controls.Add(Me.tb_CNPJ)
        Me.Controls.Add(Me.lb_razao)
        Me.Controls.Add(Me.lb_CNPJ)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_Agente"
        Me.Text = "Agentes de Integração"
        Me.gb_status.ResumeLayout(False)
        Me.gb_status.PerformLayout()
        Me.gb_representante.ResumeLayout(False)
        Me.gb_representante.PerformLayout()
        Me.gb_liberacao.ResumeLayout(False)
        Me.gb_liberacao.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lb_CNPJ As Label
    Friend WithEvents lb_razao As Label
    Friend WithEvents tb_CNPJ As TextBox
    Friend WithEvents tb_razao As TextBox
    Friend WithEvents gb_status As GroupBox
    Friend WithEvents tb_dtAssinatura As TextBox
    Friend WithEvents lb_dtAssinatura As Label
    Friend WithEvents rb_faseInicial As RadioButton
    Friend WithEvents rb_negociado As RadioButton
    Friend WithEvents rb_assinado As RadioButton
    Friend WithEvents tb_dtEncerramento As TextBox
    Friend WithEvents lb_dtEncerramento As Label
    Friend WithEvents gb_representante As GroupBox
    Friend WithEvents tb_celularContato As TextBox
    Friend WithEvents lb_celularContato As Label
    Friend WithEvents tb_foneComercial As TextBox
    Friend WithEvents lb_foneContato As Label
    Friend WithEvents tb_emailContato As TextBox
    Friend WithEvents lb_emailContato As Label
    Friend WithEvents tb_nomeContato As TextBox
    Friend WithEvents lb_nomeContato As Label
    Friend WithEvents gb_liberacao As GroupBox
    Friend WithEvents rb_naoAutorizado As RadioButton
    Friend WithEvents rb_autorizado As RadioButton
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents bt_buscar As Button
End Class
