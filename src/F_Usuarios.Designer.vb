<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Usuarios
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
        Me.lb_Usuario = New System.Windows.Forms.Label()
        Me.tb_Usuario = New System.Windows.Forms.TextBox()
        Me.lb_Senha = New System.Windows.Forms.Label()
        Me.tb_Senha = New System.Windows.Forms.TextBox()
        Me.tb_ConfSenha = New System.Windows.Forms.TextBox()
        Me.lb_ConfSenha = New System.Windows.Forms.Label()
        Me.tb_ConfNewSenha = New System.Windows.Forms.TextBox()
        Me.lb_ConfNewSenha = New System.Windows.Forms.Label()
        Me.lb_Permissao = New System.Windows.Forms.Label()
        Me.bx_Permissao = New System.Windows.Forms.ListBox()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Excluir = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.bt_ConfNewSenha = New System.Windows.Forms.Button()
        Me.bt_ConfSenha = New System.Windows.Forms.Button()
        Me.bt_Senha = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt_buscar = New System.Windows.Forms.Button()
        Me.gb_coord = New System.Windows.Forms.GroupBox()
        Me.lb_idCurso2 = New System.Windows.Forms.Label()
        Me.lb_idCurso3 = New System.Windows.Forms.Label()
        Me.cb_curso3 = New System.Windows.Forms.ComboBox()
        Me.cb_curso2 = New System.Windows.Forms.ComboBox()
        Me.lb_idCurso1 = New System.Windows.Forms.Label()
        Me.cb_curso1 = New System.Windows.Forms.ComboBox()
        Me.cb_todosCursos = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabUser = New System.Windows.Forms.TabPage()
        Me.TabCoord = New System.Windows.Forms.TabPage()
        Me.bt_incluir = New System.Windows.Forms.Button()
        Me.dgv_cursosCoord = New System.Windows.Forms.DataGridView()
        Me.lb_idUser = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_coord.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabUser.SuspendLayout()
        Me.TabCoord.SuspendLayout()
        CType(Me.dgv_cursosCoord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb_Usuario
        '
        Me.lb_Usuario.AutoSize = True
        Me.lb_Usuario.Location = New System.Drawing.Point(3, 18)
        Me.lb_Usuario.Name = "lb_Usuario"
        Me.lb_Usuario.Size = New System.Drawing.Size(67, 20)
        Me.lb_Usuario.TabIndex = 1
        Me.lb_Usuario.Text = "Usuário"
        '
        'tb_Usuario
        '
        Me.tb_Usuario.Location = New System.Drawing.Point(145, 15)
        Me.tb_Usuario.Name = "tb_Usuario"
        Me.tb_Usuario.Size = New System.Drawing.Size(183, 27)
        Me.tb_Usuario.TabIndex = 2
        '
        'lb_Senha
        '
        Me.lb_Senha.AutoSize = True
        Me.lb_Senha.Location = New System.Drawing.Point(3, 58)
        Me.lb_Senha.Name = "lb_Senha"
        Me.lb_Senha.Size = New System.Drawing.Size(56, 20)
        Me.lb_Senha.TabIndex = 3
        Me.lb_Senha.Text = "Senha"
        '
        'tb_Senha
        '
        Me.tb_Senha.Location = New System.Drawing.Point(145, 55)
        Me.tb_Senha.Name = "tb_Senha"
        Me.tb_Senha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.tb_Senha.Size = New System.Drawing.Size(183, 27)
        Me.tb_Senha.TabIndex = 4
        '
        'tb_ConfSenha
        '
        Me.tb_ConfSenha.Location = New System.Drawing.Point(145, 95)
        Me.tb_ConfSenha.Name = "tb_ConfSenha"
        Me.tb_ConfSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.tb_ConfSenha.Size = New System.Drawing.Size(183, 27)
        Me.tb_ConfSenha.TabIndex = 7
        '
        'lb_ConfSenha
        '
        Me.lb_ConfSenha.AutoSize = True
        Me.lb_ConfSenha.Location = New System.Drawing.Point(3, 98)
        Me.lb_ConfSenha.Name = "lb_ConfSenha"
        Me.lb_ConfSenha.Size = New System.Drawing.Size(133, 20)
        Me.lb_ConfSenha.TabIndex = 6
        Me.lb_ConfSenha.Text = "Confirmar senha"
        '
        'tb_ConfNewSenha
        '
        Me.tb_ConfNewSenha.Location = New System.Drawing.Point(145, 135)
        Me.tb_ConfNewSenha.Name = "tb_ConfNewSenha"
        Me.tb_ConfNewSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.tb_ConfNewSenha.Size = New System.Drawing.Size(183, 27)
        Me.tb_ConfNewSenha.TabIndex = 9
        '
        'lb_ConfNewSenha
        '
        Me.lb_ConfNewSenha.AutoSize = True
        Me.lb_ConfNewSenha.Location = New System.Drawing.Point(3, 138)
        Me.lb_ConfNewSenha.Name = "lb_ConfNewSenha"
        Me.lb_ConfNewSenha.Size = New System.Drawing.Size(138, 20)
        Me.lb_ConfNewSenha.TabIndex = 11
        Me.lb_ConfNewSenha.Text = "Conf. nova senha"
        '
        'lb_Permissao
        '
        Me.lb_Permissao.AutoSize = True
        Me.lb_Permissao.Location = New System.Drawing.Point(3, 176)
        Me.lb_Permissao.Name = "lb_Permissao"
        Me.lb_Permissao.Size = New System.Drawing.Size(89, 20)
        Me.lb_Permissao.TabIndex = 12
        Me.lb_Permissao.Text = "Permissão"
        '
        'bx_Permissao
        '
        Me.bx_Permissao.FormattingEnabled = True
        Me.bx_Permissao.ItemHeight = 20
        Me.bx_Permissao.Items.AddRange(New Object() {"Administrador", "Usuário", "Coordenador"})
        Me.bx_Permissao.Location = New System.Drawing.Point(145, 175)
        Me.bx_Permissao.Name = "bx_Permissao"
        Me.bx_Permissao.Size = New System.Drawing.Size(183, 64)
        Me.bx_Permissao.TabIndex = 13
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(284, 482)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 17
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Excluir
        '
        Me.bt_Excluir.BackgroundImage = My.Resources.Resources.botao_excluir
        Me.bt_Excluir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Excluir.FlatAppearance.BorderSize = 0
        Me.bt_Excluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Excluir.Location = New System.Drawing.Point(195, 482)
        Me.bt_Excluir.Name = "bt_Excluir"
        Me.bt_Excluir.Size = New System.Drawing.Size(70, 70)
        Me.bt_Excluir.TabIndex = 16
        Me.bt_Excluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Excluir.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = My.Resources.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(106, 482)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 15
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'bt_ConfNewSenha
        '
        Me.bt_ConfNewSenha.BackgroundImage = My.Resources.Resources.Olho_24
        Me.bt_ConfNewSenha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_ConfNewSenha.FlatAppearance.BorderSize = 0
        Me.bt_ConfNewSenha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ConfNewSenha.Location = New System.Drawing.Point(334, 135)
        Me.bt_ConfNewSenha.Name = "bt_ConfNewSenha"
        Me.bt_ConfNewSenha.Size = New System.Drawing.Size(27, 27)
        Me.bt_ConfNewSenha.TabIndex = 10
        Me.bt_ConfNewSenha.UseVisualStyleBackColor = True
        '
        'bt_ConfSenha
        '
        Me.bt_ConfSenha.BackgroundImage = My.Resources.Resources.Olho_24
        Me.bt_ConfSenha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_ConfSenha.FlatAppearance.BorderSize = 0
        Me.bt_ConfSenha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ConfSenha.Location = New System.Drawing.Point(334, 95)
        Me.bt_ConfSenha.Name = "bt_ConfSenha"
        Me.bt_ConfSenha.Size = New System.Drawing.Size(27, 27)
        Me.bt_ConfSenha.TabIndex = 8
        Me.bt_ConfSenha.UseVisualStyleBackColor = True
        '
        'bt_Senha
        '
        Me.bt_Senha.BackColor = System.Drawing.SystemColors.Control
        Me.bt_Senha.BackgroundImage = My.Resources.Resources.Olho_24
        Me.bt_Senha.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Senha.FlatAppearance.BorderSize = 0
        Me.bt_Senha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Senha.Location = New System.Drawing.Point(334, 55)
        Me.bt_Senha.Name = "bt_Senha"
        Me.bt_Senha.Size = New System.Drawing.Size(27, 27)
        Me.bt_Senha.TabIndex = 5
        Me.bt_Senha.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_210_180
        Me.PictureBox1.Location = New System.Drawing.Point(82, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 180)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'bt_buscar
        '
        Me.bt_buscar.BackgroundImage = My.Resources.Resources.botao_pesquisar
        Me.bt_buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_buscar.FlatAppearance.BorderSize = 0
        Me.bt_buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_buscar.Location = New System.Drawing.Point(17, 482)
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(70, 70)
        Me.bt_buscar.TabIndex = 34
        Me.bt_buscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_buscar.UseVisualStyleBackColor = True
        '
        'gb_coord
        '
        Me.gb_coord.Controls.Add(Me.lb_idCurso2)
        Me.gb_coord.Controls.Add(Me.lb_idCurso3)
        Me.gb_coord.Controls.Add(Me.cb_curso3)
        Me.gb_coord.Controls.Add(Me.cb_curso2)
        Me.gb_coord.Location = New System.Drawing.Point(374, 374)
        Me.gb_coord.Name = "gb_coord"
        Me.gb_coord.Size = New System.Drawing.Size(297, 156)
        Me.gb_coord.TabIndex = 35
        Me.gb_coord.TabStop = False
        Me.gb_coord.Text = "Cursos Vinculados"
        Me.gb_coord.Visible = False
        '
        'lb_idCurso2
        '
        Me.lb_idCurso2.AutoSize = True
        Me.lb_idCurso2.ForeColor = System.Drawing.Color.Red
        Me.lb_idCurso2.Location = New System.Drawing.Point(209, 27)
        Me.lb_idCurso2.Name = "lb_idCurso2"
        Me.lb_idCurso2.Size = New System.Drawing.Size(27, 20)
        Me.lb_idCurso2.TabIndex = 37
        Me.lb_idCurso2.Text = "00"
        '
        'lb_idCurso3
        '
        Me.lb_idCurso3.AutoSize = True
        Me.lb_idCurso3.ForeColor = System.Drawing.Color.Red
        Me.lb_idCurso3.Location = New System.Drawing.Point(252, 27)
        Me.lb_idCurso3.Name = "lb_idCurso3"
        Me.lb_idCurso3.Size = New System.Drawing.Size(27, 20)
        Me.lb_idCurso3.TabIndex = 38
        Me.lb_idCurso3.Text = "00"
        '
        'cb_curso3
        '
        Me.cb_curso3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_curso3.FormattingEnabled = True
        Me.cb_curso3.Location = New System.Drawing.Point(6, 122)
        Me.cb_curso3.Name = "cb_curso3"
        Me.cb_curso3.Size = New System.Drawing.Size(285, 28)
        Me.cb_curso3.TabIndex = 3
        '
        'cb_curso2
        '
        Me.cb_curso2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_curso2.FormattingEnabled = True
        Me.cb_curso2.Location = New System.Drawing.Point(6, 90)
        Me.cb_curso2.Name = "cb_curso2"
        Me.cb_curso2.Size = New System.Drawing.Size(285, 28)
        Me.cb_curso2.TabIndex = 2
        '
        'lb_idCurso1
        '
        Me.lb_idCurso1.AutoSize = True
        Me.lb_idCurso1.ForeColor = System.Drawing.Color.Red
        Me.lb_idCurso1.Location = New System.Drawing.Point(225, 7)
        Me.lb_idCurso1.Name = "lb_idCurso1"
        Me.lb_idCurso1.Size = New System.Drawing.Size(27, 20)
        Me.lb_idCurso1.TabIndex = 36
        Me.lb_idCurso1.Text = "00"
        '
        'cb_curso1
        '
        Me.cb_curso1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_curso1.FormattingEnabled = True
        Me.cb_curso1.Location = New System.Drawing.Point(3, 36)
        Me.cb_curso1.Name = "cb_curso1"
        Me.cb_curso1.Size = New System.Drawing.Size(249, 28)
        Me.cb_curso1.TabIndex = 1
        '
        'cb_todosCursos
        '
        Me.cb_todosCursos.AutoSize = True
        Me.cb_todosCursos.Location = New System.Drawing.Point(6, 6)
        Me.cb_todosCursos.Name = "cb_todosCursos"
        Me.cb_todosCursos.Size = New System.Drawing.Size(74, 24)
        Me.cb_todosCursos.TabIndex = 0
        Me.cb_todosCursos.Text = "Todos"
        Me.cb_todosCursos.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabUser)
        Me.TabControl1.Controls.Add(Me.TabCoord)
        Me.TabControl1.Location = New System.Drawing.Point(-1, 187)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(375, 287)
        Me.TabControl1.TabIndex = 36
        '
        'TabUser
        '
        Me.TabUser.Controls.Add(Me.lb_idUser)
        Me.TabUser.Controls.Add(Me.lb_Usuario)
        Me.TabUser.Controls.Add(Me.tb_Usuario)
        Me.TabUser.Controls.Add(Me.lb_Senha)
        Me.TabUser.Controls.Add(Me.tb_Senha)
        Me.TabUser.Controls.Add(Me.tb_ConfSenha)
        Me.TabUser.Controls.Add(Me.lb_ConfSenha)
        Me.TabUser.Controls.Add(Me.bt_ConfNewSenha)
        Me.TabUser.Controls.Add(Me.lb_Permissao)
        Me.TabUser.Controls.Add(Me.bt_Senha)
        Me.TabUser.Controls.Add(Me.bx_Permissao)
        Me.TabUser.Controls.Add(Me.bt_ConfSenha)
        Me.TabUser.Controls.Add(Me.lb_ConfNewSenha)
        Me.TabUser.Controls.Add(Me.tb_ConfNewSenha)
        Me.TabUser.Location = New System.Drawing.Point(4, 29)
        Me.TabUser.Name = "TabUser"
        Me.TabUser.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUser.Size = New System.Drawing.Size(367, 254)
        Me.TabUser.TabIndex = 0
        Me.TabUser.Text = "Usuário"
        Me.TabUser.UseVisualStyleBackColor = True
        '
        'TabCoord
        '
        Me.TabCoord.Controls.Add(Me.bt_incluir)
        Me.TabCoord.Controls.Add(Me.dgv_cursosCoord)
        Me.TabCoord.Controls.Add(Me.cb_todosCursos)
        Me.TabCoord.Controls.Add(Me.lb_idCurso1)
        Me.TabCoord.Controls.Add(Me.cb_curso1)
        Me.TabCoord.Location = New System.Drawing.Point(4, 29)
        Me.TabCoord.Name = "TabCoord"
        Me.TabCoord.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCoord.Size = New System.Drawing.Size(367, 254)
        Me.TabCoord.TabIndex = 1
        Me.TabCoord.Text = "Cursos do Coord."
        Me.TabCoord.UseVisualStyleBackColor = True
        '
        'bt_incluir
        '
        Me.bt_incluir.Location = New System.Drawing.Point(258, 36)
        Me.bt_incluir.Name = "bt_incluir"
        Me.bt_incluir.Size = New System.Drawing.Size(103, 28)
        Me.bt_incluir.TabIndex = 2
        Me.bt_incluir.Text = "Incluir"
        Me.bt_incluir.UseVisualStyleBackColor = True
        '
        'dgv_cursosCoord
        '
        Me.dgv_cursosCoord.AllowUserToAddRows = False
        Me.dgv_cursosCoord.AllowUserToDeleteRows = False
        Me.dgv_cursosCoord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_cursosCoord.Location = New System.Drawing.Point(1, 70)
        Me.dgv_cursosCoord.Name = "dgv_cursosCoord"
        Me.dgv_cursosCoord.ReadOnly = True
        Me.dgv_cursosCoord.Size = New System.Drawing.Size(365, 182)
        Me.dgv_cursosCoord.TabIndex = 0
        '
        'lb_idUser
        '
        Me.lb_idUser.AutoSize = True
        Me.lb_idUser.ForeColor = System.Drawing.Color.Red
        Me.lb_idUser.Location = New System.Drawing.Point(109, 18)
        Me.lb_idUser.Name = "lb_idUser"
        Me.lb_idUser.Size = New System.Drawing.Size(27, 20)
        Me.lb_idUser.TabIndex = 37
        Me.lb_idUser.Text = "00"
        '
        'F_Usuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 567)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.gb_coord)
        Me.Controls.Add(Me.bt_buscar)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Excluir)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "F_Usuarios"
        Me.Text = "Cadastro de Usuário"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_coord.ResumeLayout(False)
        Me.gb_coord.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabUser.ResumeLayout(False)
        Me.TabUser.PerformLayout()
        Me.TabCoord.ResumeLayout(False)
        Me.TabCoord.PerformLayout()
        CType(Me.dgv_cursosCoord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lb_Usuario As Label
    Friend WithEvents tb_Usuario As TextBox
    Friend WithEvents lb_Senha As Label
    Friend WithEvents tb_Senha As TextBox
    Friend WithEvents bt_Senha As Button
    Friend WithEvents bt_ConfSenha As Button
    Friend WithEvents tb_ConfSenha As TextBox
    Friend WithEvents lb_ConfSenha As Label
    Friend WithEvents bt_ConfNewSenha As Button
    Friend WithEvents tb_ConfNewSenha As TextBox
    Friend WithEvents lb_ConfNewSenha As Label
    Friend WithEvents lb_Permissao As Label
    Friend WithEvents bx_Permissao As ListBox
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents bt_Excluir As Button
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_buscar As Button
    Friend WithEvents gb_coord As GroupBox
    Friend WithEvents cb_curso3 As ComboBox
    Friend WithEvents cb_curso2 As ComboBox
    Friend WithEvents cb_curso1 As ComboBox
    Friend WithEvents cb_todosCursos As CheckBox
    Friend WithEvents lb_idCurso2 As Label
    Friend WithEvents lb_idCurso3 As Label
    Friend WithEvents lb_idCurso1 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabUser As TabPage
    Friend WithEvents TabCoord As TabPage
    Friend WithEvents bt_incluir As Button
    Friend WithEvents dgv_cursosCoord As DataGridView
    Friend WithEvents lb_idUser As Label
End Class
