''' <summary>
''' A login form that checks the typed user and password through ConferirSenha, turns the returned
''' text into a profile stored in My.Settings, and then sets up the main window F_Principal's footer
''' and menus for that profile. Pressing Enter runs the check and Escape ends the program. On
''' success the settings are saved, the form closes and AbrirPerfil runs. AbrirPerfil also runs each
''' time this form is activated. It disables the main menus while an F_Login is open, then shows
''' only the entries allowed for the profile through carregaSistemas. LocalizarID reads the user's
''' id from the usuarios table using the same two text boxes.
''' </summary>
Public Class F_Login


    Private Sub F_Login_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' End stops the whole application at once, not only this form.
        If e.KeyValue = Keys.Escape Then
            End
        End If

        If e.KeyValue = Keys.Enter Then
            ' Or evaluates both sides, so either field left empty blocks the check and shows the
            ' message.
            If tb_user.Text = "" Or tb_senha.Text = "" Then
                MsgBox("Para continuar é necessário que os campos de usuário e senha estejam preenchidos",
                       vbCritical, My.Settings.NomeSistema_MsgBox)

            Else
                ' The support profile needs the exact text, while the others compare only the
                ' first 10 characters from Mid(...,1,10). For example, any result that begins with
                ' "perfil Adm" selects admin. Support stores UsuarioAtivo 0, which AbrirPerfil
                ' uses to skip the user-name lookup.
                If ConferirSenha(Me.tb_user.Text, Me.tb_senha.Text) = "perfil Suporte" Then

                    My.Settings.Perfil = "suporte"
                    My.Settings.UsuarioAtivo = 0
                    My.Settings.Save()
                    ' The form is closed before AbrirPerfil runs, because AbrirPerfil enables the
                    ' menus only when no F_Login is listed among the open forms.
                    Me.Close()

                    AbrirPerfil()

                ElseIf Mid(ConferirSenha(Me.tb_user.Text, Me.tb_senha.Text), 1, 10) = "perfil Adm" Then
                    My.Settings.Perfil = "admin"
                    ' LocalizarID reads tb_user and tb_senha, so it is called before the form
                    ' closes.
                    My.Settings.UsuarioAtivo = LocalizarID()
                    My.Settings.Save()
                    Me.Close()
                    AbrirPerfil()

                ElseIf Mid(ConferirSenha(Me.tb_user.Text, Me.tb_senha.Text), 1, 10) = "perfil Usu" Then

                    My.Settings.Perfil = "user"
                    My.Settings.UsuarioAtivo = LocalizarID()
                    My.Settings.Save()
                    Me.Close()
                    AbrirPerfil()

                ElseIf Mid(ConferirSenha(Me.tb_user.Text, Me.tb_senha.Text), 1, 10) = "perfil Coo" Then

                    My.Settings.Perfil = "coord"
                    My.Settings.UsuarioAtivo = LocalizarID()
                    My.Settings.Save()
                    Me.Close()
                    AbrirPerfil()

                ElseIf ConferirSenha(Me.tb_user.Text, Me.tb_senha.Text) = "Senha nao confere" Then

                    MsgBox("Não foi encontrada correspondência entre o login e senha informada, " _
                           & "as possíveis causas são a senha correspondente estar incorreta ou o usuário não exisitir",
                           vbCritical, My.Settings.NomeSistema_MsgBox)
                    ' After a failed login the password is cleared and the user name is selected,
                    ' so it can be retyped at once. Any other result from ConferirSenha matches no
                    ' branch and gives no message.
                    Me.tb_senha.Clear()
                    Me.tb_user.Focus()
                    tb_user.SelectAll()
                End If


            End If

        End If

    End Sub

    Public Sub AbrirPerfil()

        ' The footer is reset to its defaults on every call, and only the enabled branch below
        ' replaces them with the real user.
        F_Principal.Rodape_User.Text = "Sistema em uso por: "
        F_Principal.Rodape_ID_Usuario.Text = "0000"
        ' "dddd" gives the full weekday name in the current culture, followed by the date as
        ' dd/MM/yyyy.
        F_Principal.Rodape_Data.Text = Format(Now, "dddd") & ", " & Format(Now, "dd/MM/yyyy")

        ' The profile label stays hidden but keeps the profile text.
        F_Principal.Rodape_Perfil.Visible = False
        F_Principal.Rodape_Perfil.Text = My.Settings.Perfil

        If My.Application.OpenForms.OfType(Of F_Login)().Count > 0 Then

            F_Principal.Menu_Arquivo.Enabled = False
            F_Principal.Menu_Sistemas2.Enabled = False
            F_Principal.Menu_Administracao.Enabled = False
            F_Principal.Menu_Suporte.Enabled = False
            F_Principal.Menu_Configuracoes.Enabled = False
            F_Principal.Menu_Sobre.Enabled = False
        Else
            F_Principal.Menu_Arquivo.Enabled = True
            F_Principal.Menu_Sistemas2.Enabled = True
            F_Principal.Menu_Administracao.Enabled = True
            F_Principal.Menu_Suporte.Enabled = True
            F_Principal.Menu_Configuracoes.Enabled = True
            F_Principal.Menu_Sobre.Enabled = True

            ' With UsuarioAtivo 0 (support) the footer keeps the blank user and "0000". Support
            ' gets its own footer text in the support branch below.
            If Not My.Settings.UsuarioAtivo = 0 Then
                F_Principal.Rodape_User.Text = "Sistema em uso por: " & UCase(Localizar_ID_na_tabela(My.Settings.UsuarioAtivo, "usuario", "usuarios"))

                ' The "0000" format pads the id, so 7 is shown as "0007".
                F_Principal.Rodape_ID_Usuario.Text = Format(My.Settings.UsuarioAtivo, "0000")

            End If

        End If

        ' Each profile sets its own menu visibility. If the profile text matches none of these
        ' branches, the menus keep whatever visibility they already had.
        If My.Settings.Perfil = "user" Then

            F_Principal.Menu_Arquivo.Visible = True
            F_Principal.Menu_Sistemas2.Visible = True

            F_Principal.Menu_Administracao.Visible = False
            F_Principal.Menu_Coordenador.Visible = False
            F_Principal.Menu_Suporte.Visible = False
            F_Principal.Menu_Configuracoes.Visible = False
            F_Principal.Menu_Sobre.Visible = True
            carregaSistemas()
        ElseIf My.Settings.Perfil = "admin" Then

            F_Principal.Menu_Arquivo.Visible = True
            F_Principal.Menu_Sistemas2.Visible = True
            F_Principal.Menu_Administracao.Visible = True
            F_Principal.Menu_Coordenador.Visible = True
            F_Principal.Menu_Suporte.Visible = False
            F_Principal.Menu_Configuracoes.Visible = True
            F_Principal.Menu_Sobre.Visible = True
            carregaSistemas()

        ElseIf My.Settings.Perfil = "coord" Then

            F_Principal.Menu_Arquivo.Visible = True
            F_Principal.Menu_Sistemas2.Visible = False
            F_Principal.Menu_Administracao.Visible = False
            F_Principal.Menu_Coordenador.Visible = True
            F_Principal.Menu_Suporte.Visible = False
            F_Principal.Menu_Configuracoes.Visible = False
            F_Principal.Menu_Sobre.Visible = True
            carregaSistemas()

        ElseIf My.Settings.Perfil = "suporte" Then

            F_Principal.Menu_Arquivo.Visible = True
            F_Principal.Menu_Sistemas2.Visible = True
            F_Principal.Menu_Administracao.Visible = True
            F_Principal.Menu_Coordenador.Visible = True
            F_Principal.Menu_Suporte.Visible = True
            F_Principal.Menu_Configuracoes.Visible = True
            F_Principal.Menu_Sobre.Visible = True
            F_Principal.Rodape_User.Text = "Sistema em uso por: SUPORTE TÉCNICO"
            carregaSistemas()
        End If
        ' This runs after every branch, so the coordinator menu ends up hidden whatever the branch
        ' set.
        F_Principal.Menu_Coordenador.Visible = False

    End Sub

    Public Sub carregaSistemas()
        ' Support sees all three system entries whatever the flags say. This branch does not
        ' change the separator or Finalizacao.
        If My.Settings.Perfil = "suporte" Then

            F_Principal.Menu_Sistemas2.Visible = True

            F_Principal.MenuSistemas_Atendimento2.Visible = True
            F_Principal.MenuSistemas_AC2.Visible = True
            F_Principal.MenuSistemas_TCE2.Visible = True

        Else
            If My.Settings.telaAtdo = True Then
                F_Principal.MenuSistemas_Atendimento2.Visible = True
            Else
                F_Principal.MenuSistemas_Atendimento2.Visible = False
            End If

            If My.Settings.telaAC = True Then
                F_Principal.MenuSistemas_AC2.Visible = True
            Else
                F_Principal.MenuSistemas_AC2.Visible = False

            End If

            ' The TCE flag also controls the separator and the Finalizacao entry, so those two
            ' appear only together with TCE.
            If My.Settings.telaTCE = True Then
                F_Principal.MenuSistemas_TCE2.Visible = True
                F_Principal.MenuSistemas_Separator.Visible = True
                F_Principal.MenuSistemas_Finalizacao.Visible = True
            Else
                F_Principal.MenuSistemas_TCE2.Visible = False
                F_Principal.MenuSistemas_Separator.Visible = False
                F_Principal.MenuSistemas_Finalizacao.Visible = False

            End If

            ' The Systems menu is hidden only when all three flags are off. This method never sets
            ' it back to visible outside the support branch, so otherwise it keeps the value set
            ' by AbrirPerfil.
            If My.Settings.telaAtdo = False And
                    My.Settings.telaAC = False And
                    My.Settings.telaTCE = False Then
                F_Principal.Menu_Sistemas2.Visible = False
            End If


        End If

    End Sub

    ''' <summary>
    ''' Activated fires each time the form gains focus. While it is open, this keeps the main
    ''' window's menus disabled.
    ''' </summary>
    Private Sub F_Login_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        AbrirPerfil()

    End Sub

    ''' <summary>
    ''' The function has no declared type and returns the id as a string. If no active row matches,
    ''' reading the field raises an exception. That exception is caught and shown in a message box,
    ''' and the function then returns Nothing.
    ''' </summary>
    Public Function LocalizarID()

        Try
            abrir()
            ' Only rows with ativo = 1 match, and both values are passed as parameters from the
            ' text boxes.
            Dim sSQL = "SELECT id from usuarios where usuario = @usuario and senha = @senha And ativo = 1"
            Dim SDataReader As MySql.Data.MySqlClient.MySqlDataReader
            Dim Scmd = New MySql.Data.MySqlClient.MySqlCommand(sSQL, conexao)
            Scmd.Parameters.AddWithValue("@usuario", tb_user.Text)
            Scmd.Parameters.AddWithValue("@senha", tb_senha.Text)
            SDataReader = Scmd.ExecuteReader
            SDataReader.Read()

            LocalizarID = SDataReader("ID").ToString

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        ' The connection is closed after the Try block, so it runs both on success and after a
        ' caught exception.
        conexao.Close()

    End Function

    ''' <summary>
    ''' The pattern matches password= or pwd= in any letter case, up to the next semicolon. For
    ''' example, "Server=h;Pwd=abc;" is shown as "Server=h;Pwd=****;".
    ''' </summary>
    Private Sub Menu_Conexao_Click(sender As Object, e As EventArgs) Handles Menu_Conexao.Click
        'Mostra a conexão sem a senha do banco: o usuário ainda não se identificou
        MsgBox(System.Text.RegularExpressions.Regex.Replace(My.Settings.conexao2, "(?i)(password|pwd)=[^;]*", "$1=****"), vbInformation, My.Settings.NomeSistema_MsgBox)
    End Sub

    Private Sub Tb_user_TextChanged(sender As Object, e As EventArgs) Handles tb_user.TextChanged

    End Sub
End Class
