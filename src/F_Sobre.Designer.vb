<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_Sobre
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pb_Sobre = New System.Windows.Forms.PictureBox()
        Me.lb_Nome = New System.Windows.Forms.Label()
        Me.lb_Versao = New System.Windows.Forms.Label()
        Me.bt_Sair = New System.Windows.Forms.Button()
        CType(Me.pb_Sobre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb_Sobre
        '
        Me.pb_Sobre.Image = Global.NovoEstagio.My.Resources.Resources.Sobre
        Me.pb_Sobre.Location = New System.Drawing.Point(12, 12)
        Me.pb_Sobre.Name = "pb_Sobre"
        Me.pb_Sobre.Size = New System.Drawing.Size(128, 128)
        Me.pb_Sobre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb_Sobre.TabIndex = 0
        Me.pb_Sobre.TabStop = False
        '
        'lb_Nome
        '
        Me.lb_Nome.AutoSize = True
        Me.lb_Nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lb_Nome.Location = New System.Drawing.Point(156, 30)
        Me.lb_Nome.Name = "lb_Nome"
        Me.lb_Nome.TabIndex = 1
        '
        'lb_Versao
        '
        Me.lb_Versao.AutoSize = True
        Me.lb_Versao.Location = New System.Drawing.Point(156, 70)
        Me.lb_Versao.Name = "lb_Versao"
        Me.lb_Versao.TabIndex = 2
        '
        'bt_Sair
        '
        Me.bt_Sair.Location = New System.Drawing.Point(300, 112)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(90, 28)
        Me.bt_Sair.TabIndex = 3
        Me.bt_Sair.Text = "Sair"
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'F_Sobre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 152)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.lb_Versao)
        Me.Controls.Add(Me.lb_Nome)
        Me.Controls.Add(Me.pb_Sobre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_Sobre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sobre"
        CType(Me.pb_Sobre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pb_Sobre As PictureBox
    Friend WithEvents lb_Nome As Label
    Friend WithEvents lb_Versao As Label
    Friend WithEvents bt_Sair As Button
End Class
