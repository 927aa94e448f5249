<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Pesquisar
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ob_pendentes = New System.Windows.Forms.RadioButton()
        Me.ob_conclusos = New System.Windows.Forms.RadioButton()
        Me.ob_todos = New System.Windows.Forms.RadioButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tl_registros = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(671, 321)
        Me.DataGridView1.TabIndex = 0
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(613, 345)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 34
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = My.Resources.Resources.botao_alterar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(525, 345)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 33
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.75!)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 338)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(279, 18)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "* Duplo clique na linha para fazer edições"
        '
        'ob_pendentes
        '
        Me.ob_pendentes.AutoSize = True
        Me.ob_pendentes.Location = New System.Drawing.Point(307, 339)
        Me.ob_pendentes.Name = "ob_pendentes"
        Me.ob_pendentes.Size = New System.Drawing.Size(121, 17)
        Me.ob_pendentes.TabIndex = 36
        Me.ob_pendentes.TabStop = True
        Me.ob_pendentes.Text = "Somente Pendentes"
        Me.ob_pendentes.UseVisualStyleBackColor = True
        '
        'ob_conclusos
        '
        Me.ob_conclusos.AutoSize = True
        Me.ob_conclusos.Location = New System.Drawing.Point(434, 339)
        Me.ob_conclusos.Name = "ob_conclusos"
        Me.ob_conclusos.Size = New System.Drawing.Size(119, 17)
        Me.ob_conclusos.TabIndex = 37
        Me.ob_conclusos.TabStop = True
        Me.ob_conclusos.Text = "Somente Conclusos"
        Me.ob_conclusos.UseVisualStyleBackColor = True
        '
        'ob_todos
        '
        Me.ob_todos.AutoSize = True
        Me.ob_todos.Location = New System.Drawing.Point(559, 339)
        Me.ob_todos.Name = "ob_todos"
        Me.ob_todos.Size = New System.Drawing.Size(55, 17)
        Me.ob_todos.TabIndex = 38
        Me.ob_todos.TabStop = True
        Me.ob_todos.Text = "Todos"
        Me.ob_todos.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tl_registros})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 411)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(695, 22)
        Me.StatusStrip1.TabIndex = 39
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tl_registros
        '
        Me.tl_registros.Name = "tl_registros"
        Me.tl_registros.Size = New System.Drawing.Size(171, 17)
        Me.tl_registros.Text = "Total de registros encontrados: "
        '
        'F_Pesquisar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 433)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ob_todos)
        Me.Controls.Add(Me.ob_conclusos)
        Me.Controls.Add(Me.ob_pendentes)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "F_Pesquisar"
        Me.Text = "F_Pesquisar"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents ob_pendentes As RadioButton
    Friend WithEvents ob_conclusos As RadioButton
    Friend WithEvents ob_todos As RadioButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents tl_registros As ToolStripStatusLabel
End Class
