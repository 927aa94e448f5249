<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_AtendimentoMotivo
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lb_motivoOriginal = New System.Windows.Forms.Label()
        Me.cb_motivoOriginal = New System.Windows.Forms.ComboBox()
        Me.lb_motivoNovo = New System.Windows.Forms.Label()
        Me.tb_motivoNovo = New System.Windows.Forms.TextBox()
        Me.gb_status = New System.Windows.Forms.GroupBox()
        Me.ob_statusInativo = New System.Windows.Forms.RadioButton()
        Me.ob_statusAtivo = New System.Windows.Forms.RadioButton()
        Me.gb_cadastro = New System.Windows.Forms.GroupBox()
        Me.ob_novoMotivoNao = New System.Windows.Forms.RadioButton()
        Me.ob_novoMotivoSim = New System.Windows.Forms.RadioButton()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.lb_idMotivo = New System.Windows.Forms.Label()
        Me.gb_status.SuspendLayout()
        Me.gb_cadastro.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb_motivoOriginal
        '
        Me.lb_motivoOriginal.AutoSize = True
        Me.lb_motivoOriginal.Location = New System.Drawing.Point(13, 18)
        Me.lb_motivoOriginal.Name = "lb_motivoOriginal"
        Me.lb_motivoOriginal.Size = New System.Drawing.Size(188, 20)
        Me.lb_motivoOriginal.TabIndex = 0
        Me.lb_motivoOriginal.Text = "Motivo a ser gerenciado"
        '
        'cb_motivoOriginal
        '
        Me.cb_motivoOriginal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_motivoOriginal.FormattingEnabled = True
        Me.cb_motivoOriginal.Location = New System.Drawing.Point(12, 41)
        Me.cb_motivoOriginal.Name = "cb_motivoOriginal"
        Me.cb_motivoOriginal.Size = New System.Drawing.Size(623, 28)
        Me.cb_motivoOriginal.TabIndex = 1
        '
        'lb_motivoNovo
        '
        Me.lb_motivoNovo.AutoSize = True
        Me.lb_motivoNovo.Location = New System.Drawing.Point(13, 92)
        Me.lb_motivoNovo.Name = "lb_motivoNovo"
        Me.lb_motivoNovo.Size = New System.Drawing.Size(198, 20)
        Me.lb_motivoNovo.TabIndex = 2
        Me.lb_motivoNovo.Text = "Novo texto a ser utilizado"
        '
        'tb_motivoNovo
        '
        Me.tb_motivoNovo.Location = New System.Drawing.Point(12, 115)
        Me.tb_motivoNovo.Name = "tb_motivoNovo"
        Me.tb_motivoNovo.Size = New System.Drawing.Size(623, 27)
        Me.tb_motivoNovo.TabIndex = 3
        '
        'gb_status
        '
        Me.gb_status.Controls.Add(Me.ob_statusInativo)
        Me.gb_status.Controls.Add(Me.ob_statusAtivo)
        Me.gb_status.Location = New System.Drawing.Point(12, 159)
        Me.gb_status.Name = "gb_status"
        Me.gb_status.Size = New System.Drawing.Size(167, 63)
        Me.gb_status.TabIndex = 4
        Me.gb_status.TabStop = False
        Me.gb_status.Text = "Status do motivo"
        '
        'ob_statusInativo
        '
        Me.ob_statusInativo.AutoSize = True
        Me.ob_statusInativo.Location = New System.Drawing.Point(83, 29)
        Me.ob_statusInativo.Name = "ob_statusInativo"
        Me.ob_statusInativo.Size = New System.Drawing.Size(75, 24)
        Me.ob_statusInativo.TabIndex = 1
        Me.ob_statusInativo.TabStop = True
        Me.ob_statusInativo.Text = "Inativo"
        Me.ob_statusInativo.UseVisualStyleBackColor = True
        '
        'ob_statusAtivo
        '
        Me.ob_statusAtivo.AutoSize = True
        Me.ob_statusAtivo.Location = New System.Drawing.Point(13, 29)
        Me.ob_statusAtivo.Name = "ob_statusAtivo"
        Me.ob_statusAtivo.Size = New System.Drawing.Size(64, 24)
        Me.ob_statusAtivo.TabIndex = 0
        Me.ob_statusAtivo.TabStop = True
        Me.ob_statusAtivo.Text = "Ativo"
        Me.ob_statusAtivo.UseVisualStyleBackColor = True
        '
        'gb_cadastro
        '
        Me.gb_cadastro.Controls.Add(Me.ob_novoMotivoNao)
        Me.gb_cadastro.Controls.Add(Me.ob_novoMotivoSim)
        Me.gb_cadastro.Location = New System.Drawing.Point(192, 159)
        Me.gb_cadastro.Name = "gb_cadastro"
        Me.gb_cadastro.Size = New System.Drawing.Size(262, 63)
        Me.gb_cadastro.TabIndex = 5
        Me.gb_cadastro.TabStop = False
        Me.gb_cadastro.Text = "Usuário pode cadastrar motivos"
        '
        'ob_novoMotivoNao
        '
        Me.ob_novoMotivoNao.AutoSize = True
        Me.ob_novoMotivoNao.Location = New System.Drawing.Point(124, 28)
        Me.ob_novoMotivoNao.Name = "ob_novoMotivoNao"
        Me.ob_novoMotivoNao.Size = New System.Drawing.Size(57, 24)
        Me.ob_novoMotivoNao.TabIndex = 1
        Me.ob_novoMotivoNao.TabStop = True
        Me.ob_novoMotivoNao.Text = "Não"
        Me.ob_novoMotivoNao.UseVisualStyleBackColor = True
        '
        'ob_novoMotivoSim
        '
        Me.ob_novoMotivoSim.AutoSize = True
        Me.ob_novoMotivoSim.Location = New System.Drawing.Point(18, 28)
        Me.ob_novoMotivoSim.Name = "ob_novoMotivoSim"
        Me.ob_novoMotivoSim.Size = New System.Drawing.Size(56, 24)
        Me.ob_novoMotivoSim.TabIndex = 0
        Me.ob_novoMotivoSim.TabStop = True
        Me.ob_novoMotivoSim.Text = "Sim"
        Me.ob_novoMotivoSim.UseVisualStyleBackColor = True
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(565, 152)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 37
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(477, 152)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 36
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'lb_idMotivo
        '
        Me.lb_idMotivo.AutoSize = True
        Me.lb_idMotivo.ForeColor = System.Drawing.Color.Red
        Me.lb_idMotivo.Location = New System.Drawing.Point(414, 9)
        Me.lb_idMotivo.Name = "lb_idMotivo"
        Me.lb_idMotivo.Size = New System.Drawing.Size(84, 20)
        Me.lb_idMotivo.TabIndex = 38
        Me.lb_idMotivo.Text = "ID_Motivo"
        '
        'F_AtendimentoMotivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 233)
        Me.Controls.Add(Me.lb_idMotivo)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.gb_cadastro)
        Me.Controls.Add(Me.gb_status)
        Me.Controls.Add(Me.tb_motivoNovo)
        Me.Controls.Add(Me.lb_motivoNovo)
        Me.Controls.Add(Me.cb_motivoOriginal)
        Me.Controls.Add(Me.lb_motivoOriginal)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_AtendimentoMotivo"
        Me.Text = "Gerenciamento de motivos de atendimento"
        Me.gb_status.ResumeLayout(False)
        Me.gb_status.PerformLayout()
        Me.gb_cadastro.ResumeLayout(False)
        Me.gb_cadastro.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lb_motivoOriginal As Label
    Friend WithEvents cb_motivoOriginal As ComboBox
    Friend WithEvents lb_motivoNovo As Label
    Friend WithEvents tb_motivoNovo As TextBox
    Friend WithEvents gb_status As GroupBox
    Friend WithEvents ob_statusInativo As RadioButton
    Friend WithEvents ob_statusAtivo As RadioButton
    Friend WithEvents gb_cadastro As GroupBox
    Friend WithEvents ob_novoMotivoNao As RadioButton
    Friend WithEvents ob_novoMotivoSim As RadioButton
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents lb_idMotivo As Label
End Class
