<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Configs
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gb_telas = New System.Windows.Forms.GroupBox()
        Me.cb_TCE = New System.Windows.Forms.CheckBox()
        Me.cb_AC = New System.Windows.Forms.CheckBox()
        Me.cb_atdo = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lb_MatricInicio = New System.Windows.Forms.Label()
        Me.lb_MatricMaxCaract = New System.Windows.Forms.Label()
        Me.tb_MatricInicio = New System.Windows.Forms.TextBox()
        Me.tb_MatricMaxCaract = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_telas.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_210_180
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 180)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'gb_telas
        '
        Me.gb_telas.Controls.Add(Me.cb_TCE)
        Me.gb_telas.Controls.Add(Me.cb_AC)
        Me.gb_telas.Controls.Add(Me.cb_atdo)
        Me.gb_telas.Location = New System.Drawing.Point(237, 12)
        Me.gb_telas.Name = "gb_telas"
        Me.gb_telas.Size = New System.Drawing.Size(395, 171)
        Me.gb_telas.TabIndex = 23
        Me.gb_telas.TabStop = False
        Me.gb_telas.Text = "Telas disponíveis"
        '
        'cb_TCE
        '
        Me.cb_TCE.AutoSize = True
        Me.cb_TCE.Location = New System.Drawing.Point(12, 123)
        Me.cb_TCE.Name = "cb_TCE"
        Me.cb_TCE.Size = New System.Drawing.Size(329, 24)
        Me.cb_TCE.TabIndex = 2
        Me.cb_TCE.Text = "Tela Termo de Compromisso de Estágio"
        Me.cb_TCE.UseVisualStyleBackColor = True
        '
        'cb_AC
        '
        Me.cb_AC.AutoSize = True
        Me.cb_AC.Location = New System.Drawing.Point(12, 80)
        Me.cb_AC.Name = "cb_AC"
        Me.cb_AC.Size = New System.Drawing.Size(236, 24)
        Me.cb_AC.TabIndex = 1
        Me.cb_AC.Text = "Tela Acordo de Cooperação"
        Me.cb_AC.UseVisualStyleBackColor = True
        '
        'cb_atdo
        '
        Me.cb_atdo.AutoSize = True
        Me.cb_atdo.Location = New System.Drawing.Point(12, 39)
        Me.cb_atdo.Name = "cb_atdo"
        Me.cb_atdo.Size = New System.Drawing.Size(158, 24)
        Me.cb_atdo.TabIndex = 0
        Me.cb_atdo.Text = "Tela Atendimento"
        Me.cb_atdo.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lb_MatricInicio)
        Me.GroupBox1.Controls.Add(Me.lb_MatricMaxCaract)
        Me.GroupBox1.Controls.Add(Me.tb_MatricInicio)
        Me.GroupBox1.Controls.Add(Me.tb_MatricMaxCaract)
        Me.GroupBox1.Location = New System.Drawing.Point(336, 189)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 100)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Matricula"
        '
        'lb_MatricInicio
        '
        Me.lb_MatricInicio.AutoSize = True
        Me.lb_MatricInicio.Location = New System.Drawing.Point(6, 67)
        Me.lb_MatricInicio.Name = "lb_MatricInicio"
        Me.lb_MatricInicio.Size = New System.Drawing.Size(141, 20)
        Me.lb_MatricInicio.TabIndex = 39
        Me.lb_MatricInicio.Text = "Todas iniciam em"
        '
        'lb_MatricMaxCaract
        '
        Me.lb_MatricMaxCaract.AutoSize = True
        Me.lb_MatricMaxCaract.Location = New System.Drawing.Point(6, 33)
        Me.lb_MatricMaxCaract.Name = "lb_MatricMaxCaract"
        Me.lb_MatricMaxCaract.Size = New System.Drawing.Size(133, 20)
        Me.lb_MatricMaxCaract.TabIndex = 36
        Me.lb_MatricMaxCaract.Text = "Qtde Caracteres"
        '
        'tb_MatricInicio
        '
        Me.tb_MatricInicio.Location = New System.Drawing.Point(184, 64)
        Me.tb_MatricInicio.Name = "tb_MatricInicio"
        Me.tb_MatricInicio.Size = New System.Drawing.Size(107, 27)
        Me.tb_MatricInicio.TabIndex = 38
        Me.tb_MatricInicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb_MatricMaxCaract
        '
        Me.tb_MatricMaxCaract.Location = New System.Drawing.Point(184, 30)
        Me.tb_MatricMaxCaract.Name = "tb_MatricMaxCaract"
        Me.tb_MatricMaxCaract.Size = New System.Drawing.Size(41, 27)
        Me.tb_MatricMaxCaract.TabIndex = 37
        Me.tb_MatricMaxCaract.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'F_Configs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 298)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gb_telas)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "F_Configs"
        Me.Text = "Liberação de módulos"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_telas.ResumeLayout(False)
        Me.gb_telas.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents gb_telas As GroupBox
    Friend WithEvents cb_TCE As CheckBox
    Friend WithEvents cb_AC As CheckBox
    Friend WithEvents cb_atdo As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lb_MatricInicio As Label
    Friend WithEvents lb_MatricMaxCaract As Label
    Friend WithEvents tb_MatricInicio As TextBox
    Friend WithEvents tb_MatricMaxCaract As TextBox
End Class
