<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_Config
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gb_usuario = New System.Windows.Forms.GroupBox()
        Me.cb_concedente = New System.Windows.Forms.CheckBox()
        Me.cb_agentes = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ob_nao = New System.Windows.Forms.RadioButton()
        Me.ob_sim = New System.Windows.Forms.RadioButton()
        Me.gb_TCEestagiando = New System.Windows.Forms.GroupBox()
        Me.cb_duploTCEUser = New System.Windows.Forms.CheckBox()
        Me.cb_duploTCEAdmin = New System.Windows.Forms.CheckBox()
        Me.ob_naoAutorizaDuploTCE = New System.Windows.Forms.RadioButton()
        Me.ob_autorizaDuploTCE = New System.Windows.Forms.RadioButton()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.gb_maisQ2anos = New System.Windows.Forms.GroupBox()
        Me.cb_maisQ2anosUser = New System.Windows.Forms.CheckBox()
        Me.cb_maisQ2anosAdmin = New System.Windows.Forms.CheckBox()
        Me.gb_alteraApolice = New System.Windows.Forms.GroupBox()
        Me.ob_naoAlterarApolice = New System.Windows.Forms.RadioButton()
        Me.ob_simAlterarApolice = New System.Windows.Forms.RadioButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_usuario.SuspendLayout()
        Me.gb_TCEestagiando.SuspendLayout()
        Me.gb_maisQ2anos.SuspendLayout()
        Me.gb_alteraApolice.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_210_180
        Me.PictureBox1.Location = New System.Drawing.Point(14, 14)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(175, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'gb_usuario
        '
        Me.gb_usuario.Controls.Add(Me.cb_concedente)
        Me.gb_usuario.Controls.Add(Me.cb_agentes)
        Me.gb_usuario.Controls.Add(Me.Label2)
        Me.gb_usuario.Controls.Add(Me.ob_nao)
        Me.gb_usuario.Controls.Add(Me.ob_sim)
        Me.gb_usuario.Location = New System.Drawing.Point(266, 28)
        Me.gb_usuario.Name = "gb_usuario"
        Me.gb_usuario.Size = New System.Drawing.Size(307, 136)
        Me.gb_usuario.TabIndex = 23
        Me.gb_usuario.TabStop = False
        Me.gb_usuario.Text = "Perfil Usuário pode cadastrar novas apólice de seguros?"
        '
        'cb_concedente
        '
        Me.cb_concedente.AutoSize = True
        Me.cb_concedente.Location = New System.Drawing.Point(101, 99)
        Me.cb_concedente.Name = "cb_concedente"
        Me.cb_concedente.Size = New System.Drawing.Size(189, 24)
        Me.cb_concedente.TabIndex = 4
        Me.cb_concedente.Text = "Empresa Concedente"
        Me.cb_concedente.UseVisualStyleBackColor = True
        '
        'cb_agentes
        '
        Me.cb_agentes.AutoSize = True
        Me.cb_agentes.Location = New System.Drawing.Point(101, 70)
        Me.cb_agentes.Name = "cb_agentes"
        Me.cb_agentes.Size = New System.Drawing.Size(195, 24)
        Me.cb_agentes.TabIndex = 3
        Me.cb_agentes.Text = "Agentes de Integração"
        Me.cb_agentes.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.75!)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(97, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Quais tipos?"
        '
        'ob_nao
        '
        Me.ob_nao.AutoSize = True
        Me.ob_nao.Location = New System.Drawing.Point(8, 99)
        Me.ob_nao.Name = "ob_nao"
        Me.ob_nao.Size = New System.Drawing.Size(57, 24)
        Me.ob_nao.TabIndex = 1
        Me.ob_nao.TabStop = True
        Me.ob_nao.Text = "Não"
        Me.ob_nao.UseVisualStyleBackColor = True
        '
        'ob_sim
        '
        Me.ob_sim.AutoSize = True
        Me.ob_sim.Location = New System.Drawing.Point(8, 70)
        Me.ob_sim.Name = "ob_sim"
        Me.ob_sim.Size = New System.Drawing.Size(56, 24)
        Me.ob_sim.TabIndex = 0
        Me.ob_sim.TabStop = True
        Me.ob_sim.Text = "Sim"
        Me.ob_sim.UseVisualStyleBackColor = True
        '
        'gb_TCEestagiando
        '
        Me.gb_TCEestagiando.Controls.Add(Me.cb_duploTCEUser)
        Me.gb_TCEestagiando.Controls.Add(Me.cb_duploTCEAdmin)
        Me.gb_TCEestagiando.Controls.Add(Me.ob_naoAutorizaDuploTCE)
        Me.gb_TCEestagiando.Controls.Add(Me.ob_autorizaDuploTCE)
        Me.gb_TCEestagiando.Location = New System.Drawing.Point(12, 174)
        Me.gb_TCEestagiando.Name = "gb_TCEestagiando"
        Me.gb_TCEestagiando.Size = New System.Drawing.Size(561, 112)
        Me.gb_TCEestagiando.TabIndex = 24
        Me.gb_TCEestagiando.TabStop = False
        Me.gb_TCEestagiando.Text = "Possibilidade de cadastrar Termo de Compromisso de Estágio para aluno que já esteja" &
    " realizando o máximo de horas permitidas pela Lei do Estágio"
        '
        'cb_duploTCEUser
        '
        Me.cb_duploTCEUser.AutoSize = True
        Me.cb_duploTCEUser.Location = New System.Drawing.Point(317, 74)
        Me.cb_duploTCEUser.Name = "cb_duploTCEUser"
        Me.cb_duploTCEUser.Size = New System.Drawing.Size(232, 24)
        Me.cb_duploTCEUser.TabIndex = 3
        Me.cb_duploTCEUser.Text = "Permitido ao perfil  Usuário"
        Me.cb_duploTCEUser.UseVisualStyleBackColor = True
        '
        'cb_duploTCEAdmin
        '
        Me.cb_duploTCEAdmin.AutoSize = True
        Me.cb_duploTCEAdmin.Location = New System.Drawing.Point(17, 74)
        Me.cb_duploTCEAdmin.Name = "cb_duploTCEAdmin"
        Me.cb_duploTCEAdmin.Size = New System.Drawing.Size(273, 24)
        Me.cb_duploTCEAdmin.TabIndex = 2
        Me.cb_duploTCEAdmin.Text = "Permitido ao perfil Administrador"
        Me.cb_duploTCEAdmin.UseVisualStyleBackColor = True
        '
        'ob_naoAutorizaDuploTCE
        '
        Me.ob_naoAutorizaDuploTCE.AutoSize = True
        Me.ob_naoAutorizaDuploTCE.Location = New System.Drawing.Point(239, 43)
        Me.ob_naoAutorizaDuploTCE.Name = "ob_naoAutorizaDuploTCE"
        Me.ob_naoAutorizaDuploTCE.Size = New System.Drawing.Size(142, 24)
        Me.ob_naoAutorizaDuploTCE.TabIndex = 1
        Me.ob_naoAutorizaDuploTCE.TabStop = True
        Me.ob_naoAutorizaDuploTCE.Text = "Não Autorizado"
        Me.ob_naoAutorizaDuploTCE.UseVisualStyleBackColor = True
        Me.ob_naoAutorizaDuploTCE.Visible = False
        '
        'ob_autorizaDuploTCE
        '
        Me.ob_autorizaDuploTCE.AutoSize = True
        Me.ob_autorizaDuploTCE.Location = New System.Drawing.Point(112, 39)
        Me.ob_autorizaDuploTCE.Name = "ob_autorizaDuploTCE"
        Me.ob_autorizaDuploTCE.Size = New System.Drawing.Size(107, 24)
        Me.ob_autorizaDuploTCE.TabIndex = 0
        Me.ob_autorizaDuploTCE.TabStop = True
        Me.ob_autorizaDuploTCE.Text = "Autorizado"
        Me.ob_autorizaDuploTCE.UseVisualStyleBackColor = True
        Me.ob_autorizaDuploTCE.Visible = False
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(503, 403)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 33
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'gb_maisQ2anos
        '
        Me.gb_maisQ2anos.Controls.Add(Me.cb_maisQ2anosUser)
        Me.gb_maisQ2anos.Controls.Add(Me.cb_maisQ2anosAdmin)
        Me.gb_maisQ2anos.Location = New System.Drawing.Point(14, 292)
        Me.gb_maisQ2anos.Name = "gb_maisQ2anos"
        Me.gb_maisQ2anos.Size = New System.Drawing.Size(559, 100)
        Me.gb_maisQ2anos.TabIndex = 34
        Me.gb_maisQ2anos.TabStop = False
        Me.gb_maisQ2anos.Text = "Possibilidade de cadastrar Termo de Compromisso de estágio com duração superior a" &
    "os 2 anos permitidos pela Lei de Estágio"
        '
        'cb_maisQ2anosUser
        '
        Me.cb_maisQ2anosUser.AutoSize = True
        Me.cb_maisQ2anosUser.Location = New System.Drawing.Point(315, 58)
        Me.cb_maisQ2anosUser.Name = "cb_maisQ2anosUser"
        Me.cb_maisQ2anosUser.Size = New System.Drawing.Size(227, 24)
        Me.cb_maisQ2anosUser.TabIndex = 1
        Me.cb_maisQ2anosUser.Text = "Permitido ao perfil Usuário"
        Me.cb_maisQ2anosUser.UseVisualStyleBackColor = True
        '
        'cb_maisQ2anosAdmin
        '
        Me.cb_maisQ2anosAdmin.AutoSize = True
        Me.cb_maisQ2anosAdmin.Location = New System.Drawing.Point(15, 58)
        Me.cb_maisQ2anosAdmin.Name = "cb_maisQ2anosAdmin"
        Me.cb_maisQ2anosAdmin.Size = New System.Drawing.Size(269, 24)
        Me.cb_maisQ2anosAdmin.TabIndex = 0
        Me.cb_maisQ2anosAdmin.Text = "Permitido ao perfil Adminstrador"
        Me.cb_maisQ2anosAdmin.UseVisualStyleBackColor = True
        '
        'gb_alteraApolice
        '
        Me.gb_alteraApolice.Controls.Add(Me.ob_naoAlterarApolice)
        Me.gb_alteraApolice.Controls.Add(Me.ob_simAlterarApolice)
        Me.gb_alteraApolice.Location = New System.Drawing.Point(14, 398)
        Me.gb_alteraApolice.Name = "gb_alteraApolice"
        Me.gb_alteraApolice.Size = New System.Drawing.Size(468, 75)
        Me.gb_alteraApolice.TabIndex = 35
        Me.gb_alteraApolice.TabStop = False
        Me.gb_alteraApolice.Text = "Possibilidade do perfil Administrador alterar apólice de seguro"
        '
        'ob_naoAlterarApolice
        '
        Me.ob_naoAlterarApolice.AutoSize = True
        Me.ob_naoAlterarApolice.Location = New System.Drawing.Point(260, 45)
        Me.ob_naoAlterarApolice.Name = "ob_naoAlterarApolice"
        Me.ob_naoAlterarApolice.Size = New System.Drawing.Size(119, 24)
        Me.ob_naoAlterarApolice.TabIndex = 1
        Me.ob_naoAlterarApolice.TabStop = True
        Me.ob_naoAlterarApolice.Text = "Não permitir"
        Me.ob_naoAlterarApolice.UseVisualStyleBackColor = True
        '
        'ob_simAlterarApolice
        '
        Me.ob_simAlterarApolice.AutoSize = True
        Me.ob_simAlterarApolice.Location = New System.Drawing.Point(52, 45)
        Me.ob_simAlterarApolice.Name = "ob_simAlterarApolice"
        Me.ob_simAlterarApolice.Size = New System.Drawing.Size(86, 24)
        Me.ob_simAlterarApolice.TabIndex = 0
        Me.ob_simAlterarApolice.TabStop = True
        Me.ob_simAlterarApolice.Text = "Permitir"
        Me.ob_simAlterarApolice.UseVisualStyleBackColor = True
        '
        'F_Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 478)
        Me.Controls.Add(Me.gb_alteraApolice)
        Me.Controls.Add(Me.gb_maisQ2anos)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.gb_TCEestagiando)
        Me.Controls.Add(Me.gb_usuario)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_Config"
        Me.Text = "F_Config"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_usuario.ResumeLayout(False)
        Me.gb_usuario.PerformLayout()
        Me.gb_TCEestagiando.ResumeLayout(False)
        Me.gb_TCEestagiando.PerformLayout()
        Me.gb_maisQ2anos.ResumeLayout(False)
        Me.gb_maisQ2anos.PerformLayout()
        Me.gb_alteraApolice.ResumeLayout(False)
        Me.gb_alteraApolice.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents gb_usuario As GroupBox
    Friend WithEvents cb_concedente As CheckBox
    Friend WithEvents cb_agentes As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ob_nao As RadioButton
    Friend WithEvents ob_sim As RadioButton
    Friend WithEvents gb_TCEestagiando As GroupBox
    Friend WithEvents ob_naoAutorizaDuploTCE As RadioButton
    Friend WithEvents ob_autorizaDuploTCE As RadioButton
    Friend WithEvents cb_duploTCEUser As CheckBox
    Friend WithEvents cb_duploTCEAdmin As CheckBox
    Friend WithEvents bt_Sair As Button
    Friend WithEvents gb_maisQ2anos As GroupBox
    Friend WithEvents cb_maisQ2anosUser As CheckBox
    Friend WithEvents cb_maisQ2anosAdmin As CheckBox
    Friend WithEvents gb_alteraApolice As GroupBox
    Friend WithEvents ob_naoAlterarApolice As RadioButton
    Friend WithEvents ob_simAlterarApolice As RadioButton
End Class
