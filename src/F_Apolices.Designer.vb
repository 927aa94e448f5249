<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class F_Apolices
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
        Me.gb_apolice = New System.Windows.Forms.GroupBox()
        Me.ob_apoliceConcedente = New System.Windows.Forms.RadioButton()
        Me.ob_apoliceAgente = New System.Windows.Forms.RadioButton()
        Me.ob_apoliceIES = New System.Windows.Forms.RadioButton()
        Me.cb_razao = New System.Windows.Forms.ComboBox()
        Me.lb_razao = New System.Windows.Forms.Label()
        Me.lb_numApolice = New System.Windows.Forms.Label()
        Me.lb_vigencia = New System.Windows.Forms.Label()
        Me.tb_numApolice = New System.Windows.Forms.TextBox()
        Me.tb_vigenciaDE = New System.Windows.Forms.TextBox()
        Me.tb_vigenciaATE = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_Sair = New System.Windows.Forms.Button()
        Me.bt_Gravar = New System.Windows.Forms.Button()
        Me.bt_buscar = New System.Windows.Forms.Button()
        Me.lb_agente = New System.Windows.Forms.Label()
        Me.cb_agente = New System.Windows.Forms.ComboBox()
        Me.lb_idAlterar = New System.Windows.Forms.Label()
        Me.gb_apolice.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb_apolice
        '
        Me.gb_apolice.Controls.Add(Me.ob_apoliceConcedente)
        Me.gb_apolice.Controls.Add(Me.ob_apoliceAgente)
        Me.gb_apolice.Controls.Add(Me.ob_apoliceIES)
        Me.gb_apolice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.gb_apolice.Location = New System.Drawing.Point(10, 9)
        Me.gb_apolice.Margin = New System.Windows.Forms.Padding(5)
        Me.gb_apolice.Name = "gb_apolice"
        Me.gb_apolice.Padding = New System.Windows.Forms.Padding(5)
        Me.gb_apolice.Size = New System.Drawing.Size(609, 68)
        Me.gb_apolice.TabIndex = 0
        Me.gb_apolice.TabStop = False
        Me.gb_apolice.Text = "Cadastrar Apólice para"
        '
        'ob_apoliceConcedente
        '
        Me.ob_apoliceConcedente.AutoSize = True
        Me.ob_apoliceConcedente.Location = New System.Drawing.Point(403, 28)
        Me.ob_apoliceConcedente.Name = "ob_apoliceConcedente"
        Me.ob_apoliceConcedente.Size = New System.Drawing.Size(188, 24)
        Me.ob_apoliceConcedente.TabIndex = 2
        Me.ob_apoliceConcedente.TabStop = True
        Me.ob_apoliceConcedente.Text = "Empresa Concedente"
        Me.ob_apoliceConcedente.UseVisualStyleBackColor = True
        '
        'ob_apoliceAgente
        '
        Me.ob_apoliceAgente.AutoSize = True
        Me.ob_apoliceAgente.Location = New System.Drawing.Point(181, 28)
        Me.ob_apoliceAgente.Name = "ob_apoliceAgente"
        Me.ob_apoliceAgente.Size = New System.Drawing.Size(185, 24)
        Me.ob_apoliceAgente.TabIndex = 1
        Me.ob_apoliceAgente.TabStop = True
        Me.ob_apoliceAgente.Text = "Agente de Integração"
        Me.ob_apoliceAgente.UseVisualStyleBackColor = True
        '
        'ob_apoliceIES
        '
        Me.ob_apoliceIES.AutoSize = True
        Me.ob_apoliceIES.Location = New System.Drawing.Point(8, 28)
        Me.ob_apoliceIES.Name = "ob_apoliceIES"
        Me.ob_apoliceIES.Size = New System.Drawing.Size(122, 24)
        Me.ob_apoliceIES.TabIndex = 0
        Me.ob_apoliceIES.TabStop = True
        Me.ob_apoliceIES.Text = "Própria / IES"
        Me.ob_apoliceIES.UseVisualStyleBackColor = True
        '
        'cb_razao
        '
        Me.cb_razao.DropDownHeight = 200
        Me.cb_razao.FormattingEnabled = True
        Me.cb_razao.IntegralHeight = False
        Me.cb_razao.Location = New System.Drawing.Point(10, 113)
        Me.cb_razao.Name = "cb_razao"
        Me.cb_razao.Size = New System.Drawing.Size(609, 28)
        Me.cb_razao.TabIndex = 0
        '
        'lb_razao
        '
        Me.lb_razao.AutoSize = True
        Me.lb_razao.Location = New System.Drawing.Point(6, 87)
        Me.lb_razao.Name = "lb_razao"
        Me.lb_razao.Size = New System.Drawing.Size(290, 20)
        Me.lb_razao.TabIndex = 2
        Me.lb_razao.Text = "Razão Social da empresa seguradora"
        '
        'lb_numApolice
        '
        Me.lb_numApolice.AutoSize = True
        Me.lb_numApolice.Location = New System.Drawing.Point(6, 162)
        Me.lb_numApolice.Name = "lb_numApolice"
        Me.lb_numApolice.Size = New System.Drawing.Size(108, 20)
        Me.lb_numApolice.TabIndex = 3
        Me.lb_numApolice.Text = "Nº da apólice"
        '
        'lb_vigencia
        '
        Me.lb_vigencia.AutoSize = True
        Me.lb_vigencia.Location = New System.Drawing.Point(28, 222)
        Me.lb_vigencia.Name = "lb_vigencia"
        Me.lb_vigencia.Size = New System.Drawing.Size(73, 20)
        Me.lb_vigencia.TabIndex = 4
        Me.lb_vigencia.Text = "Vigência"
        '
        'tb_numApolice
        '
        Me.tb_numApolice.Location = New System.Drawing.Point(10, 185)
        Me.tb_numApolice.Name = "tb_numApolice"
        Me.tb_numApolice.Size = New System.Drawing.Size(286, 27)
        Me.tb_numApolice.TabIndex = 5
        '
        'tb_vigenciaDE
        '
        Me.tb_vigenciaDE.Location = New System.Drawing.Point(32, 245)
        Me.tb_vigenciaDE.Name = "tb_vigenciaDE"
        Me.tb_vigenciaDE.Size = New System.Drawing.Size(99, 27)
        Me.tb_vigenciaDE.TabIndex = 6
        Me.tb_vigenciaDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb_vigenciaATE
        '
        Me.tb_vigenciaATE.Location = New System.Drawing.Point(176, 245)
        Me.tb_vigenciaATE.Name = "tb_vigenciaATE"
        Me.tb_vigenciaATE.Size = New System.Drawing.Size(99, 27)
        Me.tb_vigenciaATE.TabIndex = 7
        Me.tb_vigenciaATE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(138, 248)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "até"
        '
        'bt_Sair
        '
        Me.bt_Sair.BackgroundImage = My.Resources.botao_sair
        Me.bt_Sair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Sair.FlatAppearance.BorderSize = 0
        Me.bt_Sair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Sair.Location = New System.Drawing.Point(549, 236)
        Me.bt_Sair.Name = "bt_Sair"
        Me.bt_Sair.Size = New System.Drawing.Size(70, 70)
        Me.bt_Sair.TabIndex = 32
        Me.bt_Sair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Sair.UseVisualStyleBackColor = True
        '
        'bt_Gravar
        '
        Me.bt_Gravar.BackgroundImage = My.Resources.botao_gravar
        Me.bt_Gravar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_Gravar.FlatAppearance.BorderSize = 0
        Me.bt_Gravar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Gravar.Location = New System.Drawing.Point(461, 236)
        Me.bt_Gravar.Name = "bt_Gravar"
        Me.bt_Gravar.Size = New System.Drawing.Size(70, 70)
        Me.bt_Gravar.TabIndex = 31
        Me.bt_Gravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_Gravar.UseVisualStyleBackColor = True
        '
        'bt_buscar
        '
        Me.bt_buscar.BackgroundImage = My.Resources.botao_pesquisar
        Me.bt_buscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.bt_buscar.FlatAppearance.BorderSize = 0
        Me.bt_buscar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_buscar.Location = New System.Drawing.Point(373, 236)
        Me.bt_buscar.Name = "bt_buscar"
        Me.bt_buscar.Size = New System.Drawing.Size(70, 70)
        Me.bt_buscar.TabIndex = 33
        Me.bt_buscar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt_buscar.UseVisualStyleBackColor = True
        '
        'lb_agente
        '
        Me.lb_agente.AutoSize = True
        Me.lb_agente.Location = New System.Drawing.Point(311, 162)
        Me.lb_agente.Name = "lb_agente"
        Me.lb_agente.Size = New System.Drawing.Size(242, 20)
        Me.lb_agente.TabIndex = 34
        Me.lb_agente.Text = "Agente de Integração vinculado"
        '
        'cb_agente
        '
        Me.cb_agente.DropDownHeight = 160
        Me.cb_agente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_agente.DropDownWidth = 700
        Me.cb_agente.FormattingEnabled = True
        Me.cb_agente.IntegralHeight = False
        Me.cb_agente.Location = New System.Drawing.Point(312, 184)
        Me.cb_agente.Name = "cb_agente"
        Me.cb_agente.Size = New System.Drawing.Size(307, 28)
        Me.cb_agente.TabIndex = 35
        '
        'lb_idAlterar
        '
        Me.lb_idAlterar.AutoSize = True
        Me.lb_idAlterar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.75!)
        Me.lb_idAlterar.ForeColor = System.Drawing.Color.Red
        Me.lb_idAlterar.Location = New System.Drawing.Point(55, 286)
        Me.lb_idAlterar.Name = "lb_idAlterar"
        Me.lb_idAlterar.Size = New System.Drawing.Size(65, 15)
        Me.lb_idAlterar.TabIndex = 36
        Me.lb_idAlterar.Text = "Id a alterar"
        '
        'F_Apolices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 315)
        Me.Controls.Add(Me.lb_idAlterar)
        Me.Controls.Add(Me.cb_agente)
        Me.Controls.Add(Me.lb_agente)
        Me.Controls.Add(Me.bt_buscar)
        Me.Controls.Add(Me.bt_Sair)
        Me.Controls.Add(Me.bt_Gravar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_vigenciaATE)
        Me.Controls.Add(Me.tb_vigenciaDE)
        Me.Controls.Add(Me.tb_numApolice)
        Me.Controls.Add(Me.lb_vigencia)
        Me.Controls.Add(Me.lb_numApolice)
        Me.Controls.Add(Me.lb_razao)
        Me.Controls.Add(Me.cb_razao)
        Me.Controls.Add(Me.gb_apolice)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "F_Apolices"
        Me.Text = "Apólices de Seguro"
        Me.gb_apolice.ResumeLayout(False)
        Me.gb_apolice.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gb_apolice As GroupBox
    Friend WithEvents ob_apoliceAgente As RadioButton
    Friend WithEvents ob_apoliceIES As RadioButton
    Friend WithEvents cb_razao As ComboBox
    Friend WithEvents ob_apoliceConcedente As RadioButton
    Friend WithEvents lb_razao As Label
    Friend WithEvents lb_numApolice As Label
    Friend WithEvents lb_vigencia As Label
    Friend WithEvents tb_numApolice As TextBox
    Friend WithEvents tb_vigenciaDE As TextBox
    Friend WithEvents tb_vigenciaATE As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents bt_Sair As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents bt_buscar As Button
    Friend WithEvents lb_agente As Label
    Friend WithEvents cb_agente As ComboBox
    Friend WithEvents lb_idAlterar As Label
End Class
