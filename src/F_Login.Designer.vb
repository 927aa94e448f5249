<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Login
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lb_user = New System.Windows.Forms.Label()
        Me.lb_senha = New System.Windows.Forms.Label()
        Me.tb_user = New System.Windows.Forms.TextBox()
        Me.tb_senha = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Menu_Conexao = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb_user
        '
        Me.lb_user.AutoSize = True
        Me.lb_user.Font = New System.Drawing.Font("Mongolian Baiti", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_user.Location = New System.Drawing.Point(47, 249)
        Me.lb_user.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lb_user.Name = "lb_user"
        Me.lb_user.Size = New System.Drawing.Size(58, 16)
        Me.lb_user.TabIndex = 1
        Me.lb_user.Text = "Usuário"
        '
        'lb_senha
        '
        Me.lb_senha.AutoSize = True
        Me.lb_senha.Font = New System.Drawing.Font("Mongolian Baiti", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_senha.Location = New System.Drawing.Point(47, 310)
        Me.lb_senha.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lb_senha.Name = "lb_senha"
        Me.lb_senha.Size = New System.Drawing.Size(47, 16)
        Me.lb_senha.TabIndex = 2
        Me.lb_senha.Text = "Senha"
        '
        'tb_user
        '
        Me.tb_user.Location = New System.Drawing.Point(46, 268)
        Me.tb_user.Name = "tb_user"
        Me.tb_user.Size = New System.Drawing.Size(196, 29)
        Me.tb_user.TabIndex = 3
        '
        'tb_senha
        '
        Me.tb_senha.Location = New System.Drawing.Point(46, 329)
        Me.tb_senha.Name = "tb_senha"
        Me.tb_senha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.tb_senha.Size = New System.Drawing.Size(196, 29)
        Me.tb_senha.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_216_216
        Me.PictureBox1.Location = New System.Drawing.Point(40, 18)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(216, 216)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(302, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'Menu_Conexao
        '
        Me.Menu_Conexao.Name = "Menu_Conexao"
        Me.Menu_Conexao.ShortcutKeys = CType((((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.Menu_Conexao.Size = New System.Drawing.Size(66, 20)
        Me.Menu_Conexao.Text = "Conexão"
        Me.Menu_Conexao.Visible = False
        ' Added after its ShortcutKeys are set: Mono registers a menu item's shortcut when it joins the menu.
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Conexao})
        '
        'F_Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 367)
        Me.ControlBox = False
        Me.Controls.Add(Me.tb_senha)
        Me.Controls.Add(Me.tb_user)
        Me.Controls.Add(Me.lb_senha)
        Me.Controls.Add(Me.lb_user)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Mongolian Baiti", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(6, 5, 6, 5)
        Me.Name = "F_Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acesso ao sistema (pressione Esc para Sair)"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lb_user As Label
    Friend WithEvents lb_senha As Label
    Friend WithEvents tb_user As TextBox
    Friend WithEvents tb_senha As TextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents Menu_Conexao As ToolStripMenuItem
End Class
