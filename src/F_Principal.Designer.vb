<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Principal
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
        Me.MenuSobre = New System.Windows.Forms.MenuStrip()
        Me.Menu_Arquivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuArquivo_TrocarSenha = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuArquivo_Logoff = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuArquivo_Sair = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Sistemas2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSistemas_Atendimento2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSistemas_AC2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSistemas_TCE2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSistemas_Separator = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSistemas_Finalizacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Administracao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAdmin_Usuários = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAdmin_Cursos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAdmin_AgentesIntegacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAdmin_ApoliceSeguro = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAdmin_MotivoAtdo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAdmin_ExportarExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Coordenador = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuCoord_Controle = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Configuracoes = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Sobre = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Suporte = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSuporte_ConfigTelas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSuporte_ConfigConexao = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSuporte_ComandoSQL = New System.Windows.Forms.ToolStripMenuItem()
        Me.TesteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Rodape_Data = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Rodape_ID_Usuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Rodape_User = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Rodape_Perfil = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Rodape_Espaco = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Rodape_Versao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuSobre.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuSobre
        '
        Me.MenuSobre.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Arquivo, Me.Menu_Sistemas2, Me.Menu_Administracao, Me.Menu_Coordenador, Me.Menu_Configuracoes, Me.Menu_Sobre, Me.Menu_Suporte, Me.TesteToolStripMenuItem})
        Me.MenuSobre.Location = New System.Drawing.Point(0, 0)
        Me.MenuSobre.Name = "MenuSobre"
        Me.MenuSobre.Size = New System.Drawing.Size(807, 24)
        Me.MenuSobre.TabIndex = 1
        Me.MenuSobre.Text = "MenuStrip1"
        '
        'Menu_Arquivo
        '
        Me.Menu_Arquivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuArquivo_TrocarSenha, Me.ToolStripSeparator4, Me.MenuArquivo_Logoff, Me.MenuArquivo_Sair})
        Me.Menu_Arquivo.Name = "Menu_Arquivo"
        Me.Menu_Arquivo.Size = New System.Drawing.Size(61, 20)
        Me.Menu_Arquivo.Text = "Arquivo"
        '
        'MenuArquivo_TrocarSenha
        '
        Me.MenuArquivo_TrocarSenha.Name = "MenuArquivo_TrocarSenha"
        Me.MenuArquivo_TrocarSenha.Size = New System.Drawing.Size(155, 22)
        Me.MenuArquivo_TrocarSenha.Text = "Trocar Senha"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(152, 6)
        '
        'MenuArquivo_Logoff
        '
        Me.MenuArquivo_Logoff.Name = "MenuArquivo_Logoff"
        Me.MenuArquivo_Logoff.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MenuArquivo_Logoff.Size = New System.Drawing.Size(155, 22)
        Me.MenuArquivo_Logoff.Text = "Logoff"
        '
        'MenuArquivo_Sair
        '
        Me.MenuArquivo_Sair.Name = "MenuArquivo_Sair"
        Me.MenuArquivo_Sair.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MenuArquivo_Sair.Size = New System.Drawing.Size(155, 22)
        Me.MenuArquivo_Sair.Text = "Sair"
        '
        'Menu_Sistemas2
        '
        Me.Menu_Sistemas2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSistemas_Atendimento2, Me.MenuSistemas_AC2, Me.MenuSistemas_TCE2, Me.MenuSistemas_Separator, Me.MenuSistemas_Finalizacao})
        Me.Menu_Sistemas2.Name = "Menu_Sistemas2"
        Me.Menu_Sistemas2.Size = New System.Drawing.Size(65, 20)
        Me.Menu_Sistemas2.Text = "Sistemas"
        '
        'MenuSistemas_Atendimento2
        '
        Me.MenuSistemas_Atendimento2.Name = "MenuSistemas_Atendimento2"
        Me.MenuSistemas_Atendimento2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.MenuSistemas_Atendimento2.Size = New System.Drawing.Size(260, 22)
        Me.MenuSistemas_Atendimento2.Text = "Atendimento"
        '
        'MenuSistemas_AC2
        '
        Me.MenuSistemas_AC2.Name = "MenuSistemas_AC2"
        Me.MenuSistemas_AC2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.MenuSistemas_AC2.Size = New System.Drawing.Size(260, 22)
        Me.MenuSistemas_AC2.Text = "Acordos de Cooperação"
        '
        'MenuSistemas_TCE2
        '
        Me.MenuSistemas_TCE2.Name = "MenuSistemas_TCE2"
        Me.MenuSistemas_TCE2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.MenuSistemas_TCE2.Size = New System.Drawing.Size(260, 22)
        Me.MenuSistemas_TCE2.Text = "Termos de Comp. de Estágio"
        '
        'MenuSistemas_Separator
        '
        Me.MenuSistemas_Separator.Name = "MenuSistemas_Separator"
        Me.MenuSistemas_Separator.Size = New System.Drawing.Size(257, 6)
        '
        'MenuSistemas_Finalizacao
        '
        Me.MenuSistemas_Finalizacao.Name = "MenuSistemas_Finalizacao"
        Me.MenuSistemas_Finalizacao.Size = New System.Drawing.Size(260, 22)
        Me.MenuSistemas_Finalizacao.Text = "Finalização / Aproveitamento"
        '
        'Menu_Administracao
        '
        Me.Menu_Administracao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAdmin_Usuários, Me.MenuAdmin_Cursos, Me.ToolStripSeparator1, Me.MenuAdmin_AgentesIntegacao, Me.MenuAdmin_ApoliceSeguro, Me.MenuAdmin_MotivoAtdo, Me.ToolStripSeparator2, Me.MenuAdmin_ExportarExcel})
        Me.Menu_Administracao.Name = "Menu_Administracao"
        Me.Menu_Administracao.Size = New System.Drawing.Size(96, 20)
        Me.Menu_Administracao.Text = "Administração"
        '
        'MenuAdmin_Usuários
        '
        Me.MenuAdmin_Usuários.Name = "MenuAdmin_Usuários"
        Me.MenuAdmin_Usuários.Size = New System.Drawing.Size(209, 22)
        Me.MenuAdmin_Usuários.Text = "Usuários"
        '
        'MenuAdmin_Cursos
        '
        Me.MenuAdmin_Cursos.Name = "MenuAdmin_Cursos"
        Me.MenuAdmin_Cursos.Size = New System.Drawing.Size(209, 22)
        Me.MenuAdmin_Cursos.Text = "Cursos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(206, 6)
        '
        'MenuAdmin_AgentesIntegacao
        '
        Me.MenuAdmin_AgentesIntegacao.Name = "MenuAdmin_AgentesIntegacao"
        Me.MenuAdmin_AgentesIntegacao.Size = New System.Drawing.Size(209, 22)
        Me.MenuAdmin_AgentesIntegacao.Text = "Agentes de Integação"
        '
        'MenuAdmin_ApoliceSeguro
        '
        Me.MenuAdmin_ApoliceSeguro.Name = "MenuAdmin_ApoliceSeguro"
        Me.MenuAdmin_ApoliceSeguro.Size = New System.Drawing.Size(209, 22)
        Me.MenuAdmin_ApoliceSeguro.Text = "Apólices de Seguro"
        '
        'MenuAdmin_MotivoAtdo
        '
        Me.MenuAdmin_MotivoAtdo.Name = "MenuAdmin_MotivoAtdo"
        Me.MenuAdmin_MotivoAtdo.Size = New System.Drawing.Size(209, 22)
        Me.MenuAdmin_MotivoAtdo.Text = "Motivos de Atendimento"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(206, 6)
        '
        'MenuAdmin_ExportarExcel
        '
        Me.MenuAdmin_ExportarExcel.Name = "MenuAdmin_ExportarExcel"
        Me.MenuAdmin_ExportarExcel.Size = New System.Drawing.Size(209, 22)
        Me.MenuAdmin_ExportarExcel.Text = "Exportar dados para Excel"
        '
        'Menu_Coordenador
        '
        Me.Menu_Coordenador.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCoord_Controle})
        Me.Menu_Coordenador.Name = "Menu_Coordenador"
        Me.Menu_Coordenador.Size = New System.Drawing.Size(89, 20)
        Me.Menu_Coordenador.Text = "Coordenador"
        '
        'MenuCoord_Controle
        '
        Me.MenuCoord_Controle.Name = "MenuCoord_Controle"
        Me.MenuCoord_Controle.Size = New System.Drawing.Size(210, 22)
        Me.MenuCoord_Controle.Text = "Controle do Coordenador"
        '
        'Menu_Configuracoes
        '
        Me.Menu_Configuracoes.Name = "Menu_Configuracoes"
        Me.Menu_Configuracoes.Size = New System.Drawing.Size(96, 20)
        Me.Menu_Configuracoes.Text = "Configurações"
        '
        'Menu_Sobre
        '
        Me.Menu_Sobre.Name = "Menu_Sobre"
        Me.Menu_Sobre.Size = New System.Drawing.Size(49, 20)
        Me.Menu_Sobre.Text = "Sobre"
        '
        'Menu_Suporte
        '
        Me.Menu_Suporte.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSuporte_ConfigTelas, Me.MenuSuporte_ConfigConexao, Me.MenuSuporte_ComandoSQL})
        Me.Menu_Suporte.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Menu_Suporte.ForeColor = System.Drawing.Color.Red
        Me.Menu_Suporte.Name = "Menu_Suporte"
        Me.Menu_Suporte.Size = New System.Drawing.Size(64, 20)
        Me.Menu_Suporte.Text = "Suporte"
        '
        'MenuSuporte_ConfigTelas
        '
        Me.MenuSuporte_ConfigTelas.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuSuporte_ConfigTelas.Name = "MenuSuporte_ConfigTelas"
        Me.MenuSuporte_ConfigTelas.Size = New System.Drawing.Size(220, 22)
        Me.MenuSuporte_ConfigTelas.Text = "Parametrizações do sistema"
        '
        'MenuSuporte_ConfigConexao
        '
        Me.MenuSuporte_ConfigConexao.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuSuporte_ConfigConexao.Name = "MenuSuporte_ConfigConexao"
        Me.MenuSuporte_ConfigConexao.Size = New System.Drawing.Size(220, 22)
        Me.MenuSuporte_ConfigConexao.Text = "Configuração de Conexão"
        '
        'MenuSuporte_ComandoSQL
        '
        Me.MenuSuporte_ComandoSQL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuSuporte_ComandoSQL.Name = "MenuSuporte_ComandoSQL"
        Me.MenuSuporte_ComandoSQL.Size = New System.Drawing.Size(220, 22)
        Me.MenuSuporte_ComandoSQL.Text = "Inserir Comando SQL"
        '
        'TesteToolStripMenuItem
        '
        Me.TesteToolStripMenuItem.Name = "TesteToolStripMenuItem"
        Me.TesteToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.TesteToolStripMenuItem.Text = "Teste"
        Me.TesteToolStripMenuItem.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Rodape_Data, Me.Rodape_ID_Usuario, Me.Rodape_User, Me.Rodape_Perfil, Me.Rodape_Espaco, Me.Rodape_Versao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 328)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(807, 24)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Rodape_Data
        '
        Me.Rodape_Data.AutoSize = False
        Me.Rodape_Data.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Rodape_Data.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.Rodape_Data.Margin = New System.Windows.Forms.Padding(6, 3, 0, 2)
        Me.Rodape_Data.Name = "Rodape_Data"
        Me.Rodape_Data.Size = New System.Drawing.Size(90, 19)
        Me.Rodape_Data.Text = "Rodape_Data"
        '
        'Rodape_ID_Usuario
        '
        Me.Rodape_ID_Usuario.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Rodape_ID_Usuario.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.Rodape_ID_Usuario.Margin = New System.Windows.Forms.Padding(12, 3, 0, 2)
        Me.Rodape_ID_Usuario.Name = "Rodape_ID_Usuario"
        Me.Rodape_ID_Usuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rodape_ID_Usuario.Size = New System.Drawing.Size(112, 19)
        Me.Rodape_ID_Usuario.Text = "Rodape_ID_Usuario"
        '
        'Rodape_User
        '
        Me.Rodape_User.AutoSize = False
        Me.Rodape_User.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Rodape_User.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.Rodape_User.Margin = New System.Windows.Forms.Padding(6, 3, 0, 2)
        Me.Rodape_User.Name = "Rodape_User"
        Me.Rodape_User.Size = New System.Drawing.Size(80, 19)
        Me.Rodape_User.Text = "Rodape_User"
        Me.Rodape_User.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rodape_Perfil
        '
        Me.Rodape_Perfil.AutoSize = False
        Me.Rodape_Perfil.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Rodape_Perfil.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.Rodape_Perfil.ForeColor = System.Drawing.Color.Red
        Me.Rodape_Perfil.Margin = New System.Windows.Forms.Padding(6, 3, 0, 2)
        Me.Rodape_Perfil.Name = "Rodape_Perfil"
        Me.Rodape_Perfil.Size = New System.Drawing.Size(79, 19)
        Me.Rodape_Perfil.Text = "Rodape_Perfil"
        Me.Rodape_Perfil.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rodape_Espaco
        '
        Me.Rodape_Espaco.AutoSize = False
        Me.Rodape_Espaco.Name = "Rodape_Espaco"
        Me.Rodape_Espaco.Size = New System.Drawing.Size(89, 19)
        Me.Rodape_Espaco.Text = "Rodape_Espaco"
        '
        'Rodape_Versao
        '
        Me.Rodape_Versao.AutoSize = False
        Me.Rodape_Versao.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Rodape_Versao.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.Rodape_Versao.Name = "Rodape_Versao"
        Me.Rodape_Versao.Size = New System.Drawing.Size(90, 19)
        Me.Rodape_Versao.Text = "Rodape_Versao"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(177, 6)
        '
        'F_Principal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 352)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuSobre)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuSobre
        Me.Name = "F_Principal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setor de Estágio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuSobre.ResumeLayout(False)
        Me.MenuSobre.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuSobre As System.Windows.Forms.MenuStrip
    Friend WithEvents Menu_Arquivo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuArquivo_Logoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuArquivo_Sair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Sistemas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSistemas_AC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSistemas_TCE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Administracao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAdmin_Usuários As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAdmin_Cursos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAdmin_ExportarExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Suporte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Sobre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSuporte_ConfigTelas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSuporte_ConfigConexao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSuporte_ComandoSQL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TesteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rodape_User As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Rodape_Data As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Rodape_ID_Usuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuAdmin_AgentesIntegacao As ToolStripMenuItem
    Friend WithEvents MenuAdmin_ApoliceSeguro As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents Menu_Configuracoes As ToolStripMenuItem
    Friend WithEvents MenuSistemas_Atendimento As ToolStripMenuItem
    Friend WithEvents Rodape_Perfil As ToolStripStatusLabel
    Friend WithEvents MenuAdmin_MotivoAtdo As ToolStripMenuItem
    Friend WithEvents Rodape_Espaco As ToolStripStatusLabel
    Friend WithEvents Rodape_Versao As ToolStripStatusLabel
    Friend WithEvents MenuArquivo_TrocarSenha As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents Menu_Sistemas2 As ToolStripMenuItem
    Friend WithEvents MenuSistemas_Atendimento2 As ToolStripMenuItem
    Friend WithEvents MenuSistemas_AC2 As ToolStripMenuItem
    Friend WithEvents MenuSistemas_TCE2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents Menu_Coordenador As ToolStripMenuItem
    Friend WithEvents MenuCoord_Controle As ToolStripMenuItem
    Friend WithEvents MenuSistemas_Separator As ToolStripSeparator
    Friend WithEvents MenuSistemas_Finalizacao As ToolStripMenuItem
End Class
