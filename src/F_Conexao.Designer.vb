<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_Conexao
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
        Me.lb_enderecoServidor = New System.Windows.Forms.Label()
        Me.tb_enderecoServidor = New System.Windows.Forms.TextBox()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.lb_licenca = New System.Windows.Forms.Label()
        Me.tb_licenca = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lb_enderecoServidor
        '
        Me.lb_enderecoServidor.AutoSize = True
        Me.lb_enderecoServidor.Location = New System.Drawing.Point(12, 16)
        Me.lb_enderecoServidor.Name = "lb_enderecoServidor"
        Me.lb_enderecoServidor.Size = New System.Drawing.Size(170, 20)
        Me.lb_enderecoServidor.TabIndex = 0
        Me.lb_enderecoServidor.Text = "Endereço do Servidor"
        '
        'tb_enderecoServidor
        '
        Me.tb_enderecoServidor.Enabled = False
        Me.tb_enderecoServidor.Location = New System.Drawing.Point(12, 42)
        Me.tb_enderecoServidor.Multiline = True
        Me.tb_enderecoServidor.Name = "tb_enderecoServidor"
        Me.tb_enderecoServidor.Size = New System.Drawing.Size(607, 130)
        Me.tb_enderecoServidor.TabIndex = 1
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(549, 180)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 35
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(461, 180)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 34
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'lb_licenca
        '
        Me.lb_licenca.AutoSize = True
        Me.lb_licenca.Location = New System.Drawing.Point(12, 192)
        Me.lb_licenca.Name = "lb_licenca"
        Me.lb_licenca.Size = New System.Drawing.Size(155, 20)
        Me.lb_licenca.TabIndex = 36
        Me.lb_licenca.Text = "Número da Licença"
        '
        'tb_licenca
        '
        Me.tb_licenca.Location = New System.Drawing.Point(173, 189)
        Me.tb_licenca.Name = "tb_licenca"
        Me.tb_licenca.Size = New System.Drawing.Size(68, 27)
        Me.tb_licenca.TabIndex = 37
        Me.tb_licenca.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'F_Conexao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 265)
        Me.Controls.Add(Me.tb_licenca)
        Me.Controls.Add(Me.lb_licenca)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.tb_enderecoServidor)
        Me.Controls.Add(Me.lb_enderecoServidor)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_Conexao"
        Me.Text = "Configurar Conexão"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lb_enderecoServidor As Label
    Friend WithEvents tb_enderecoServidor As TextBox
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents lb_licenca As Label
    Friend WithEvents tb_licenca As TextBox
End Class
