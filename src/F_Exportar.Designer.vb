<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_Exportar
	Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Exportar = New System.Windows.Forms.Button()
        Me.gb_Tabelas = New System.Windows.Forms.GroupBox()
        Me.rb_TCE = New System.Windows.Forms.RadioButton()
        Me.rb_Acordos = New System.Windows.Forms.RadioButton()
        Me.rb_Atendimento = New System.Windows.Forms.RadioButton()
        Me.gb_01 = New System.Windows.Forms.GroupBox()
        Me.rb_05_gb01 = New System.Windows.Forms.RadioButton()
        Me.rb_03_gb01 = New System.Windows.Forms.RadioButton()
        Me.rb_02_gb01 = New System.Windows.Forms.RadioButton()
        Me.rb_01_gb01 = New System.Windows.Forms.RadioButton()
        Me.rb_04_gb01 = New System.Windows.Forms.RadioButton()
        Me.gb_02 = New System.Windows.Forms.GroupBox()
        Me.rb_03_gb02 = New System.Windows.Forms.RadioButton()
        Me.rb_02_gb02 = New System.Windows.Forms.RadioButton()
        Me.rb_01_gb02 = New System.Windows.Forms.RadioButton()
        Me.lb_Curso = New System.Windows.Forms.Label()
        Me.cb_Curso = New System.Windows.Forms.ComboBox()
        Me.cb_agentes = New System.Windows.Forms.CheckBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Tabelas.SuspendLayout()
        Me.gb_01.SuspendLayout()
        Me.gb_02.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.logo_faculdade_210_180
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 180)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(137, 222)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 23
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Exportar
        '
        Me.bt_Exportar.BackgroundImage = My.Resources.Resources.botao_exportar
        Me.bt_Exportar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Exportar.FlatAppearance.BorderSize = 0
        Me.bt_Exportar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Exportar.Location = New System.Drawing.Point(24, 222)
        Me.bt_Exportar.Name = "bt_Exportar"
        Me.bt_Exportar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Exportar.TabIndex = 22
        Me.bt_Exportar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Exportar.UseVisualStyleBackColor = True
        '
        'gb_Tabelas
        '
        Me.gb_Tabelas.Controls.Add(Me.rb_TCE)
        Me.gb_Tabelas.Controls.Add(Me.rb_Acordos)
        Me.gb_Tabelas.Controls.Add(Me.rb_Atendimento)
        Me.gb_Tabelas.Location = New System.Drawing.Point(239, 12)
        Me.gb_Tabelas.Name = "gb_Tabelas"
        Me.gb_Tabelas.Size = New System.Drawing.Size(712, 100)
        Me.gb_Tabelas.TabIndex = 24
        Me.gb_Tabelas.TabStop = False
        Me.gb_Tabelas.Text = "Selecione a tabela a exportar"
        '
        'rb_TCE
        '
        Me.rb_TCE.AutoSize = True
        Me.rb_TCE.Location = New System.Drawing.Point(214, 68)
        Me.rb_TCE.Name = "rb_TCE"
        Me.rb_TCE.Size = New System.Drawing.Size(300, 24)
        Me.rb_TCE.TabIndex = 2
        Me.rb_TCE.TabStop = True
        Me.rb_TCE.Text = "Termos de Compromisso de Estágio"
        Me.rb_TCE.UseVisualStyleBackColor = True
        '
        'rb_Acordos
        '
        Me.rb_Acordos.AutoSize = True
        Me.rb_Acordos.Location = New System.Drawing.Point(489, 32)
        Me.rb_Acordos.Name = "rb_Acordos"
        Me.rb_Acordos.Size = New System.Drawing.Size(207, 24)
        Me.rb_Acordos.TabIndex = 1
        Me.rb_Acordos.TabStop = True
        Me.rb_Acordos.Text = "Acordos de Cooperação"
        Me.rb_Acordos.UseVisualStyleBackColor = True
        '
        'rb_Atendimento
        '
        Me.rb_Atendimento.AutoSize = True
        Me.rb_Atendimento.Location = New System.Drawing.Point(67, 32)
        Me.rb_Atendimento.Name = "rb_Atendimento"
        Me.rb_Atendimento.Size = New System.Drawing.Size(197, 24)
        Me.rb_Atendimento.TabIndex = 0
        Me.rb_Atendimento.TabStop = True
        Me.rb_Atendimento.Text = "Atendimentos do Setor"
        Me.rb_Atendimento.UseVisualStyleBackColor = True
        '
        'gb_01
        '
        Me.gb_01.Controls.Add(Me.rb_05_gb01)
        Me.gb_01.Controls.Add(Me.rb_03_gb01)
        Me.gb_01.Controls.Add(Me.rb_02_gb01)
        Me.gb_01.Controls.Add(Me.rb_01_gb01)
        Me.gb_01.Controls.Add(Me.rb_04_gb01)
        Me.gb_01.Location = New System.Drawing.Point(239, 130)
        Me.gb_01.Name = "gb_01"
        Me.gb_01.Size = New System.Drawing.Size(222, 172)
        Me.gb_01.TabIndex = 25
        Me.gb_01.TabStop = False
        Me.gb_01.Text = "gb_01"
        '
        'rb_05_gb01
        '
        Me.rb_05_gb01.AutoSize = True
        Me.rb_05_gb01.Location = New System.Drawing.Point(164, 107)
        Me.rb_05_gb01.Name = "rb_05_gb01"
        Me.rb_05_gb01.Size = New System.Drawing.Size(114, 24)
        Me.rb_05_gb01.TabIndex = 32
        Me.rb_05_gb01.TabStop = True
        Me.rb_05_gb01.Text = "rb_05_gb01"
        Me.rb_05_gb01.UseVisualStyleBackColor = True
        '
        'rb_03_gb01
        '
        Me.rb_03_gb01.AutoSize = True
        Me.rb_03_gb01.Location = New System.Drawing.Point(8, 126)
        Me.rb_03_gb01.Name = "rb_03_gb01"
        Me.rb_03_gb01.Size = New System.Drawing.Size(114, 24)
        Me.rb_03_gb01.TabIndex = 2
        Me.rb_03_gb01.TabStop = True
        Me.rb_03_gb01.Text = "rb_03_gb01"
        Me.rb_03_gb01.UseVisualStyleBackColor = True
        '
        'rb_02_gb01
        '
        Me.rb_02_gb01.AutoSize = True
        Me.rb_02_gb01.Location = New System.Drawing.Point(6, 82)
        Me.rb_02_gb01.Name = "rb_02_gb01"
        Me.rb_02_gb01.Size = New System.Drawing.Size(114, 24)
        Me.rb_02_gb01.TabIndex = 1
        Me.rb_02_gb01.TabStop = True
        Me.rb_02_gb01.Text = "rb_02_gb01"
        Me.rb_02_gb01.UseVisualStyleBackColor = True
        '
        'rb_01_gb01
        '
        Me.rb_01_gb01.AutoSize = True
        Me.rb_01_gb01.Location = New System.Drawing.Point(8, 38)
        Me.rb_01_gb01.Name = "rb_01_gb01"
        Me.rb_01_gb01.Size = New System.Drawing.Size(114, 24)
        Me.rb_01_gb01.TabIndex = 0
        Me.rb_01_gb01.TabStop = True
        Me.rb_01_gb01.Text = "rb_01_gb01"
        Me.rb_01_gb01.UseVisualStyleBackColor = True
        '
        'rb_04_gb01
        '
        Me.rb_04_gb01.AutoSize = True
        Me.rb_04_gb01.Location = New System.Drawing.Point(164, 68)
        Me.rb_04_gb01.Name = "rb_04_gb01"
        Me.rb_04_gb01.Size = New System.Drawing.Size(114, 24)
        Me.rb_04_gb01.TabIndex = 31
        Me.rb_04_gb01.TabStop = True
        Me.rb_04_gb01.Text = "rb_04_gb01"
        Me.rb_04_gb01.UseVisualStyleBackColor = True
        '
        'gb_02
        '
        Me.gb_02.Controls.Add(Me.rb_03_gb02)
        Me.gb_02.Controls.Add(Me.rb_02_gb02)
        Me.gb_02.Controls.Add(Me.rb_01_gb02)
        Me.gb_02.Location = New System.Drawing.Point(470, 130)
        Me.gb_02.Name = "gb_02"
        Me.gb_02.Size = New System.Drawing.Size(222, 172)
        Me.gb_02.TabIndex = 26
        Me.gb_02.TabStop = False
        Me.gb_02.Text = "gb_02"
        '
        'rb_03_gb02
        '
        Me.rb_03_gb02.AutoSize = True
        Me.rb_03_gb02.Location = New System.Drawing.Point(8, 126)
        Me.rb_03_gb02.Name = "rb_03_gb02"
        Me.rb_03_gb02.Size = New System.Drawing.Size(114, 24)
        Me.rb_03_gb02.TabIndex = 2
        Me.rb_03_gb02.TabStop = True
        Me.rb_03_gb02.Text = "rb_03_gb02"
        Me.rb_03_gb02.UseVisualStyleBackColor = True
        '
        'rb_02_gb02
        '
        Me.rb_02_gb02.AutoSize = True
        Me.rb_02_gb02.Location = New System.Drawing.Point(8, 82)
        Me.rb_02_gb02.Name = "rb_02_gb02"
        Me.rb_02_gb02.Size = New System.Drawing.Size(114, 24)
        Me.rb_02_gb02.TabIndex = 1
        Me.rb_02_gb02.TabStop = True
        Me.rb_02_gb02.Text = "rb_02_gb02"
        Me.rb_02_gb02.UseVisualStyleBackColor = True
        '
        'rb_01_gb02
        '
        Me.rb_01_gb02.AutoSize = True
        Me.rb_01_gb02.Location = New System.Drawing.Point(8, 38)
        Me.rb_01_gb02.Name = "rb_01_gb02"
        Me.rb_01_gb02.Size = New System.Drawing.Size(114, 24)
        Me.rb_01_gb02.TabIndex = 0
        Me.rb_01_gb02.TabStop = True
        Me.rb_01_gb02.Text = "rb_01_gb02"
        Me.rb_01_gb02.UseVisualStyleBackColor = True
        '
        'lb_Curso
        '
        Me.lb_Curso.AutoSize = True
        Me.lb_Curso.Location = New System.Drawing.Point(701, 149)
        Me.lb_Curso.Name = "lb_Curso"
        Me.lb_Curso.Size = New System.Drawing.Size(131, 20)
        Me.lb_Curso.TabIndex = 27
        Me.lb_Curso.Text = "Listar por Curso"
        '
        'cb_Curso
        '
        Me.cb_Curso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Curso.FormattingEnabled = True
        Me.cb_Curso.Location = New System.Drawing.Point(705, 174)
        Me.cb_Curso.Name = "cb_Curso"
        Me.cb_Curso.Size = New System.Drawing.Size(248, 28)
        Me.cb_Curso.TabIndex = 28
        '
        'cb_agentes
        '
        Me.cb_agentes.AutoSize = True
        Me.cb_agentes.Checked = True
        Me.cb_agentes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_agentes.Location = New System.Drawing.Point(728, 218)
        Me.cb_agentes.Name = "cb_agentes"
        Me.cb_agentes.Size = New System.Drawing.Size(225, 64)
        Me.cb_agentes.TabIndex = 29
        Me.cb_agentes.Text = "Retirar Acordos de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cooperação assinados via" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Agente de " &
    "Integração"
        Me.cb_agentes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cb_agentes.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(239, 308)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(714, 269)
        Me.DataGridView1.TabIndex = 30
        '
        'F_Exportar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(965, 589)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.cb_agentes)
        Me.Controls.Add(Me.cb_Curso)
        Me.Controls.Add(Me.lb_Curso)
        Me.Controls.Add(Me.gb_02)
        Me.Controls.Add(Me.gb_01)
        Me.Controls.Add(Me.gb_Tabelas)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Exportar)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "F_Exportar"
        Me.Text = "Exportar para Excel"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Tabelas.ResumeLayout(False)
        Me.gb_Tabelas.PerformLayout()
        Me.gb_01.ResumeLayout(False)
        Me.gb_01.PerformLayout()
        Me.gb_02.ResumeLayout(False)
        Me.gb_02.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Exportar As Button
    Friend WithEvents gb_Tabelas As GroupBox
    Friend WithEvents rb_TCE As RadioButton
    Friend WithEvents rb_Acordos As RadioButton
    Friend WithEvents rb_Atendimento As RadioButton
    Friend WithEvents gb_01 As GroupBox
    Friend WithEvents rb_03_gb01 As RadioButton
    Friend WithEvents rb_02_gb01 As RadioButton
    Friend WithEvents rb_01_gb01 As RadioButton
    Friend WithEvents gb_02 As GroupBox
    Friend WithEvents rb_03_gb02 As RadioButton
    Friend WithEvents rb_02_gb02 As RadioButton
    Friend WithEvents rb_01_gb02 As RadioButton
    Friend WithEvents lb_Curso As Label
    Friend WithEvents cb_Curso As ComboBox
    Friend WithEvents cb_agentes As CheckBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents rb_04_gb01 As RadioButton
    Friend WithEvents rb_05_gb01 As RadioButton
End Class
