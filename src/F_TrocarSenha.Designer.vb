<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_TrocarSenha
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
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bt_ConfNovaSenha = New System.Windows.Forms.Button()
        Me.bt_novaSenha = New System.Windows.Forms.Button()
        Me.bt_senha = New System.Windows.Forms.Button()
        Me.tb_ConfNovaSenha = New System.Windows.Forms.TextBox()
        Me.lb_ConfNovaSenha = New System.Windows.Forms.Label()
        Me.tb_novaSenha = New System.Windows.Forms.TextBox()
        Me.tb_senha = New System.Windows.Forms.TextBox()
        Me.lb_novaSenha = New System.Windows.Forms.Label()
        Me.lb_senha = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(197, 6)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 32
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(111, 6)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 31
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt_ConfNovaSenha)
        Me.GroupBox1.Controls.Add(Me.bt_novaSenha)
        Me.GroupBox1.Controls.Add(Me.bt_senha)
        Me.GroupBox1.Controls.Add(Me.tb_ConfNovaSenha)
        Me.GroupBox1.Controls.Add(Me.lb_ConfNovaSenha)
        Me.GroupBox1.Controls.Add(Me.tb_novaSenha)
        Me.GroupBox1.Controls.Add(Me.tb_senha)
        Me.GroupBox1.Controls.Add(Me.lb_novaSenha)
        Me.GroupBox1.Controls.Add(Me.lb_senha)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 217)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'bt_ConfNovaSenha
        '
        Me.bt_ConfNovaSenha.BackColor = System.Drawing.SystemColors.Control
        Me.bt_ConfNovaSenha.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.Olho_24
        Me.bt_ConfNovaSenha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_ConfNovaSenha.FlatAppearance.BorderSize = 0
        Me.bt_ConfNovaSenha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ConfNovaSenha.Location = New System.Drawing.Point(230, 172)
        Me.bt_ConfNovaSenha.Name = "bt_ConfNovaSenha"
        Me.bt_ConfNovaSenha.Size = New System.Drawing.Size(27, 27)
        Me.bt_ConfNovaSenha.TabIndex = 8
        Me.bt_ConfNovaSenha.UseVisualStyleBackColor = False
        '
        'bt_novaSenha
        '
        Me.bt_novaSenha.BackColor = System.Drawing.SystemColors.Control
        Me.bt_novaSenha.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.Olho_24
        Me.bt_novaSenha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_novaSenha.FlatAppearance.BorderSize = 0
        Me.bt_novaSenha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_novaSenha.Location = New System.Drawing.Point(230, 112)
        Me.bt_novaSenha.Name = "bt_novaSenha"
        Me.bt_novaSenha.Size = New System.Drawing.Size(27, 27)
        Me.bt_novaSenha.TabIndex = 7
        Me.bt_novaSenha.UseVisualStyleBackColor = False
        '
        'bt_senha
        '
        Me.bt_senha.BackColor = System.Drawing.SystemColors.Control
        Me.bt_senha.BackgroundImage = Global.NovoEstagio.My.Resources.Resources.Olho_24
        Me.bt_senha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_senha.FlatAppearance.BorderSize = 0
        Me.bt_senha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_senha.Location = New System.Drawing.Point(230, 49)
        Me.bt_senha.Name = "bt_senha"
        Me.bt_senha.Size = New System.Drawing.Size(27, 27)
        Me.bt_senha.TabIndex = 6
        Me.bt_senha.UseVisualStyleBackColor = False
        '
        'tb_ConfNovaSenha
        '
        Me.tb_ConfNovaSenha.Location = New System.Drawing.Point(6, 171)
        Me.tb_ConfNovaSenha.Name = "tb_ConfNovaSenha"
        Me.tb_ConfNovaSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.tb_ConfNovaSenha.Size = New System.Drawing.Size(212, 29)
        Me.tb_ConfNovaSenha.TabIndex = 2
        '
        'lb_ConfNovaSenha
        '
        Me.lb_ConfNovaSenha.AutoSize = True
        Me.lb_ConfNovaSenha.Location = New System.Drawing.Point(6, 148)
        Me.lb_ConfNovaSenha.Name = "lb_ConfNovaSenha"
        Me.lb_ConfNovaSenha.Size = New System.Drawing.Size(187, 20)
        Me.lb_ConfNovaSenha.TabIndex = 4
        Me.lb_ConfNovaSenha.Text = "Confirmar Nova Senha"
        '
        'tb_novaSenha
        '
        Me.tb_novaSenha.Location = New System.Drawing.Point(6, 111)
        Me.tb_novaSenha.Name = "tb_novaSenha"
        Me.tb_novaSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.tb_novaSenha.Size = New System.Drawing.Size(212, 29)
        Me.tb_novaSenha.TabIndex = 1
        '
        'tb_senha
        '
        Me.tb_senha.Location = New System.Drawing.Point(6, 48)
        Me.tb_senha.Name = "tb_senha"
        Me.tb_senha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.tb_senha.Size = New System.Drawing.Size(212, 29)
        Me.tb_senha.TabIndex = 0
        '
        'lb_novaSenha
        '
        Me.lb_novaSenha.AutoSize = True
        Me.lb_novaSenha.Location = New System.Drawing.Point(6, 88)
        Me.lb_novaSenha.Name = "lb_novaSenha"
        Me.lb_novaSenha.Size = New System.Drawing.Size(103, 20)
        Me.lb_novaSenha.TabIndex = 1
        Me.lb_novaSenha.Text = "Nova Senha"
        '
        'lb_senha
        '
        Me.lb_senha.AutoSize = True
        Me.lb_senha.Location = New System.Drawing.Point(6, 25)
        Me.lb_senha.Name = "lb_senha"
        Me.lb_senha.Size = New System.Drawing.Size(56, 20)
        Me.lb_senha.TabIndex = 0
        Me.lb_senha.Text = "Senha"
        '
        'F_TrocarSenha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(273, 305)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Font = New System.Drawing.Font("Mongolian Baiti", 14.25!)
        Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Name = "F_TrocarSenha"
        Me.Text = "Alterar Senha"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lb_senha As Label
    Friend WithEvents tb_ConfNovaSenha As TextBox
    Friend WithEvents lb_ConfNovaSenha As Label
    Friend WithEvents tb_novaSenha As TextBox
    Friend WithEvents tb_senha As TextBox
    Friend WithEvents lb_novaSenha As Label
    Friend WithEvents bt_ConfNovaSenha As Button
    Friend WithEvents bt_novaSenha As Button
    Friend WithEvents bt_senha As Button
End Class
