<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_SQL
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
        Me.tb_Comando = New System.Windows.Forms.TextBox()
        Me.bt_Executar = New System.Windows.Forms.Button()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb_Comando
        '
        Me.tb_Comando.Location = New System.Drawing.Point(12, 12)
        Me.tb_Comando.Multiline = True
        Me.tb_Comando.Name = "tb_Comando"
        Me.tb_Comando.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb_Comando.Size = New System.Drawing.Size(660, 90)
        Me.tb_Comando.TabIndex = 0
        '
        'bt_Executar
        '
        Me.bt_Executar.Image = Global.NovoEstagio.My.Resources.Resources.botao_proximo
        Me.bt_Executar.Location = New System.Drawing.Point(12, 108)
        Me.bt_Executar.Name = "bt_Executar"
        Me.bt_Executar.Size = New System.Drawing.Size(110, 30)
        Me.bt_Executar.TabIndex = 1
        Me.bt_Executar.Text = "Executar"
        Me.bt_Executar.UseVisualStyleBackColor = True
        '
        'bt_Sair
        '
        Me.bt_Sair.Image = Global.NovoEstagio.My.Resources.Resources.botao_sair
        Me.bt_Sair.Location = New System.Drawing.Point(562, 108)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(110, 30)
        Me.bt_Sair.TabIndex = 2
        Me.bt_Sair.Text = "Sair"
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(12, 144)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(660, 300)
        Me.DataGridView1.TabIndex = 3
        '
        'F_SQL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 456)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Executar)
        Me.Controls.Add(Me.tb_Comando)
        Me.Name = "F_SQL"
        Me.Text = "Inserir Comando SQL"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tb_Comando As TextBox
    Friend WithEvents bt_Executar As Button
    Friend WithEvents bt_Sair As Button
    Friend WithEvents DataGridView1 As DataGridView
End Class
