Imports MySql.Data.MySqlClient
Public Class F_Usuarios
    Dim funcaobotao As String = "Gravar"
    Dim idCursoCoord As Integer
    Dim idUser As Integer
    Dim dv As DataView
    Dim cm As CurrencyManager

    Private Sub bt_Senha_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_Senha.Click
        'Torna legível a senha
        If tb_Senha.PasswordChar = "●" Then
            tb_Senha.PasswordChar = ""
        Else
            tb_Senha.PasswordChar = "●"
        End If
    End Sub

    Private Sub bt_ConfSenha_Click(sender As Object, e As EventArgs) Handles bt_ConfSenha.Click
        'Torna legível a confirmação da senha
        If tb_ConfSenha.PasswordChar = "●" Then
            tb_ConfSenha.PasswordChar = ""
        Else
            tb_ConfSenha.PasswordChar = "●"
        End If
    End Sub

    Private Sub bt_ConfNewSenha_Click(sender As Object, e As EventArgs) Handles bt_ConfNewSenha.Click
        'Torna legível a nova senha
        If tb_ConfNewSenha.PasswordChar = "●" Then
            tb_ConfNewSenha.PasswordChar = ""
        Else
            tb_ConfNewSenha.PasswordChar = "●"
        End If
    End Sub

    Private Sub bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

    Private Sub bt_Gravar_Click(sender As Object, e As EventArgs) Handles bt_Gravar.Click
        Dim desc_permissao As String = ""
        If tb_Usuario.Text = "Admin" Or tb_Usuario.Text = "admin" Then
            MsgBox("Este nome de usuário não pode ser utilizado, pois é de uso restrito ao suporte.", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
            tb_Usuario.Focus()
            tb_Usuario.SelectAll()
        Else
            'Verifica se já existe o usuário suplicado e, com o botão com a função de "Gravar" ativo, caso o usuário exista, emite noticação e
            'interrompe o processo de cadastro de usuiário.
            If VerificarUsuarioExistente(tb_Usuario.Text, False) = "usuario existente" And funcaobotao = "Gravar" Then
                MsgBox("Já existe cadastro utilizando: '" & tb_Usuario.Text & "' como nome de usuário. Selecione outro nome de usuário.", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                tb_Usuario.Focus()
                tb_Usuario.SelectAll()
            Else
                'Caso tenha sido passada pela verificação de duplicidade sobre o nome de usuário o teste a seguir será feito de acordo com a atribuição que
                'esteja habilitado no botão de ação (Gravar ou Modificar).
                If VerificarUsuarioExistente(tb_Usuario.Text, False) = "manda ver" Then
                    'Neste caso o botão de ação está cobm a função "Gravar"
                    If funcaobotao = "Gravar" Then
                        'Faz o teste se foi informada a senha e confirmação, se a senha informada confere com a confirmação, se o nível de acesso foi definido
                        'e, por fim, se a vinculação de cursos foi realizada.
                        'Caso todas as condições de preenchimento sejam atendidas são realizadas as respectivas gravações nas tabelas do banco de dados.
                        If tb_Senha.Text <> tb_ConfSenha.Text Or tb_Senha.Text = "" Then
                            MsgBox("Não foi informada uma senha ou não foi encontrada correspondência entre a senha informada e sua respectiva confirmação. Gentileza realizar a correção para continuar", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                            tb_Senha.Focus()
                            Exit Sub
                        End If

                        If bx_Permissao.SelectedItem = Nothing Then
                            MsgBox("Não foi informado o nível de permissão para o usuário. Gentileza realizar a correção para continuar", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                            Exit Sub
                        End If

                        If bx_Permissao.SelectedItem = "Coordenador" And (cb_todosCursos.Checked = False And cb_curso1.Text = "" And cb_curso2.Text = "" And cb_curso3.Text = "") Then
                            MsgBox("Não foi informado o vínculo de curso ao usuário. Gentileza realizar a correção para continuar", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                            Exit Sub
                        End If

                        If bx_Permissao.SelectedItem = "Administrador" Then
                            desc_permissao = "admin"
                        ElseIf bx_Permissao.SelectedItem = "Usuário" Then
                            desc_permissao = "user"
                        ElseIf bx_Permissao.SelectedItem = "Coordenador" Then
                            desc_permissao = "coord"
                        End If

                        'Chamada à função de gravação de usuários.
                        If GravarUsuario(0, tb_Usuario.Text, tb_Senha.Text, desc_permissao, True) = "gravado" Then
                            MsgBox("Usuário incluso com sucesso!", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                            limpar()
                        End If

                    End If
                End If
                'Neste caso o botão de ação está cobm a função 'Modificar'
                If funcaobotao = "Modificar" Then
                    'A alteração grava a nova senha: verifico se a senha atual foi informada e confere.
                    If tb_Senha.Text = "" OrElse ConferirSenha(tb_Usuario.Text, tb_Senha.Text) = "Senha nao confere" Then
                        MsgBox("A senha informada não corresponde com a ateriormente cadastrada pelo usuário. Gentileza realizar a correção para continuar", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                        Exit Sub
                    End If

                    If tb_ConfSenha.Text <> tb_ConfNewSenha.Text Or tb_ConfSenha.Text = "" Then
                        MsgBox("Não foi informada uma senha ou não foi encontrada correspondência entre a senha informada e sua respectiva confirmação. Gentileza realizar a correção para continuar", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                        tb_Senha.Focus()
                        Exit Sub
                    End If

                    If bx_Permissao.SelectedItem = Nothing Then
                        MsgBox("Não foi informado o nível de permissão para o usuário. Gentileza realizar a correção para continuar", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                        Exit Sub
                    End If

                    If bx_Permissao.SelectedItem = "Coordenador" And (cb_todosCursos.Checked = False And cb_curso1.Text = "" And cb_curso2.Text = "" And cb_curso3.Text = "") Then
                        MsgBox("Não foi informado o vínculo de curso ao usuário. Gentileza realizar a correção para continuar", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                        Exit Sub
                    End If

                    'Verifico o que o coordenador selecionou no combobox para indicar ao banco de dados qual é a descrição utilizada para definir o nível de acesso
                    'atribuído ao perfil do usuário.
                    If bx_Permissao.SelectedItem = "Administrador" Then
                        desc_permissao = "admin"
                    ElseIf bx_Permissao.SelectedItem = "Usuário" Then
                        desc_permissao = "user"
                    ElseIf bx_Permissao.SelectedItem = "Coordenador" Then
                        desc_permissao = "coord"
                    End If

                    'Chamada à função para a gravação de dados do usuário
                    If GravarUsuario(idUser, tb_Usuario.Text, tb_ConfSenha.Text, desc_permissao, True) = "alterado" Then
                        MsgBox("Usuário alterado com sucesso!", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                        limpar()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub tb_Usuario_Leave(sender As Object, e As EventArgs) Handles tb_Usuario.Leave
        Dim permissaoSemCadastro As String = "aa"

        'Teste inicial para verificar se existe ou não cadastro de usuário em caso negativo o botão tomará a ação de "Gravar", caso contrário a ação
        'é de "Modificar".

        Dim pos = VerificarUsuarioExistente(tb_Usuario.Text, True).IndexOf("|")
        Dim desc_permissao As String = Mid(VerificarUsuarioExistente(tb_Usuario.Text, True), pos + 2, Len(VerificarUsuarioExistente(tb_Usuario.Text, True)) - pos - 1)


        If desc_permissao <> permissaoSemCadastro Then
            'Tratativa para ocorrer o ajuste conforme necessidade de "Gravar" ou "Modificar" nos componentes gráficos e dados para alteração.
            idUser = LocalizarID()
            lb_idUser.Text = idUser
            lb_ConfNewSenha.Visible = True
            tb_ConfNewSenha.Visible = True
            bt_ConfNewSenha.Visible = True
            funcaobotao = "Modificar"
            If desc_permissao = "user" Then
                bx_Permissao.SelectedItem = ("Usuário")
            ElseIf desc_permissao = "admin" Then
                bx_Permissao.SelectedItem = ("Administrador")
            ElseIf desc_permissao = "coord" Then
                bx_Permissao.SelectedItem = "Coordenador"
            End If
            If bx_Permissao.SelectedItem = "Coordenador" Then
                If Localizar_Generico_na_tabela("idusuario", "coordenadores", "idusuario", CStr(idUser), "and todosCursos = 1") = idUser Then
                    cb_todosCursos.Checked = True
                Else
                    cb_todosCursos.Checked = False
                    DataGridCursosCoord()
                End If

            End If
            bt_Gravar.BackgroundImage = My.Resources.botao_alterar
            bt_Excluir.Enabled = True

        Else
            'Neste caso continua válida a ação de 'Gravar'.
            lb_ConfNewSenha.Visible = False
            tb_ConfNewSenha.Visible = False
            bt_ConfNewSenha.Visible = False
            funcaobotao = "Gravar"
            bx_Permissao.SelectedItem = Nothing
            bt_Gravar.BackgroundImage = My.Resources.botao_gravar
            bt_Excluir.Enabled = False
        End If
    End Sub

    Sub DataGridCursosCoord()
        Dim qs As String = "SELECT cursos.curso AS 'CURSO' " &
                    "FROM  coordenadores, cursos " &
                    "WHERE  coordenadores.idusuario = " & idUser &
                    "  AND coordenadores.idCurso1 = cursos.id " &
                    " ORDER BY curso"


        Dim dt As New DataTable
        Using Adapter As New MySqlDataAdapter(qs, conexao)

            Try
                Adapter.Fill(dt)
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            dv = dt.DefaultView
            dgv_cursosCoord.DataSource = dv
            cm = CType(dgv_cursosCoord.BindingContext(dv), CurrencyManager)

        End Using

        dgv_cursosCoord.AutoResizeColumns()
        dgv_cursosCoord.AutoResizeRows()
    End Sub



    Private Sub F_Usuarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lb_idCurso1.Visible = False
        lb_idCurso2.Visible = False
        lb_idCurso3.Visible = False
        lb_idUser.Visible = False
        cb_curso2.Enabled = False
        cb_curso3.Enabled = False
        Me.Width = 387
        Carregar_ComboBox()
        limpar()
    End Sub

    Sub limpar()
        'Rotina para limpar a tela.
        tb_Usuario.Clear()
        tb_Senha.Clear()
        tb_ConfSenha.Clear()
        tb_ConfNewSenha.Clear()
        bx_Permissao.SelectedItem = Nothing
        tb_Usuario.Focus()
        lb_ConfNewSenha.Visible = False
        tb_ConfNewSenha.Visible = False
        bt_ConfNewSenha.Visible = False
        cb_todosCursos.Checked = False
        cb_curso1.SelectedIndex = -1
        cb_curso2.SelectedIndex = -1
        cb_curso3.SelectedIndex = -1
        funcaobotao = "Gravar"
        idCursoCoord = 0
        idUser = 0
        bt_Gravar.BackgroundImage = My.Resources.botao_gravar
        bt_Excluir.Enabled = False
        TabCoord.Enabled = False
        dgv_cursosCoord.DataSource = Nothing
        cb_curso1.SelectedIndex = -1
        cb_todosCursos.Checked = False
        bt_incluir.Text = "Incluir"
    End Sub

    Public Function LocalizarID()
        'Função que retorna o ID do usuário localizado pelo nome de usuário existente no cadastro. Retorna o primeiro ID localizado e considera como válido
        'apenas enquanto o usuário está com status de ativo.
        'Como o nome de usuário é único na cadeia de sistema então não se pode ter dois usuários cadastrados com mesmo nome de usuário.
        Try
            abrir()
            Dim sql As String = "SELECT id from usuarios where usuario = @usuario And ativo = 1"
            Dim reader As MySqlDataReader
            Dim cmd As New MySqlCommand(sql, conexao)
            cmd.Parameters.AddWithValue("@usuario", tb_Usuario.Text)
            reader = cmd.ExecuteReader
            reader.Read()
            LocalizarID = (reader.Item("ID")).ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()

    End Function

    Private Sub bt_Excluir_Click(sender As Object, e As EventArgs) Handles bt_Excluir.Click
        Dim resposta As MsgBoxResult

        resposta = MsgBox("Tem certeza que deseja remover o usuário '" & tb_Usuario.Text & "'? esta ação não poderá ser desfeita.", vbYesNo, My.Settings.NomeSistema_MsgBox)

        If resposta = vbYes Then

            Try
                abrir()
                Dim sql As String = "UPDATE usuarios SET ativo=0 where id =" & idUser
                Dim reader As MySqlDataReader
                Dim cmd As New MySqlCommand(sql, conexao)
                reader = cmd.ExecuteReader
                reader.Read()
                MsgBox("Usuário removido com sucesso!", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                limpar()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            conexao.Close()
        End If
    End Sub

    Private Sub Bt_buscar_Click(sender As Object, e As EventArgs) Handles bt_buscar.Click
        F_Pesquisar.MdiParent = F_Principal
        F_Pesquisar.Text = "Usuários ativos"
        F_Pesquisar.Show()
    End Sub

    Private Sub bx_Permissao_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bx_Permissao.SelectedIndexChanged
        If bx_Permissao.SelectedItem = "Coordenador" Then
            TabCoord.Enabled = True
        Else
            TabCoord.Enabled = False
        End If
    End Sub

    Private Sub cb_todosCursos_CheckedChanged(sender As Object, e As EventArgs) Handles cb_todosCursos.CheckedChanged
        If cb_todosCursos.Checked = True Then
            cb_curso1.Enabled = False
            cb_curso2.Enabled = False
            cb_curso3.Enabled = False
            dgv_cursosCoord.DataSource = Nothing
            If ActiveControl IsNot cb_todosCursos Then
                'Marcado pelo programa (carga do coordenador), não pelo usuário: nada a gravar
                Exit Sub
            ElseIf idUser = 0 Then
                MsgBox("Necessário gravar o coordenador antes de incluir os cursos.", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
                Exit Sub
            ElseIf Localizar_Generico_na_tabela("idusuario", "coordenadores", "idusuario", CStr(idUser), "") = idUser Then
                'Chama a rotina para alterar o coordenador para ter todos os cusos
                CoordTodosCursos(True)
            Else
                Dim dt As New DataTable
                Using Adapter As New MySqlDataAdapter("INSERT INTO coordenadores (idusuario, todosCursos, idCurso1, idCurso2, idCurso3) VALUES (" & idUser & ", 1, 0, 0, 0)", conexao)
                    Try
                        Adapter.Fill(dt)
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                End Using
                conexao.Close()
            End If
        Else
            cb_curso1.Enabled = True
            DataGridCursosCoord()
            'Desmarcado pelo programa (limpar) ou coordenador ainda não gravado: nada a gravar
            If ActiveControl IsNot cb_todosCursos Or idUser = 0 Then Exit Sub
            CoordTodosCursos(False)
        End If
        MsgBox("Parâmetro alterado com sucesso!", vbExclamation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
    End Sub

    Public Sub Carregar_ComboBox()
        cb_curso1.Items.Clear()
        Try

            'Base
            abrir()
            Dim SQL As String = ("SELECT * FROM cursos WHERE ativo = 1 ORDER BY curso")
            Dim cmd As MySqlCommand = New MySqlCommand(SQL, conexao)

            Dim da As MySqlDataAdapter = New MySqlDataAdapter(cmd)
            Dim dt As DataTable = New DataTable

            da.Fill(dt)

            cb_curso1.ValueMember = "id"
            cb_curso1.DisplayMember = "curso"
            cb_curso1.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
        cb_curso1.SelectedIndex = -1
    End Sub

    Private Sub bt_incluir_Click(sender As Object, e As EventArgs) Handles bt_incluir.Click
        If idUser = 0 Then
            MsgBox("Necessário gravar o coordenador antes de incluir os cursos.", vbCritical + vbOKOnly, My.Settings.NomeSistema_MsgBox)
        Else
            Dim dt As New DataTable
            If bt_incluir.Text = "Incluir" Then
                Using Adapter As New MySqlDataAdapter(
                "INSERT INTO coordenadores (idusuario, todosCursos, idCurso1, idCurso2, idCurso3) VALUES (" & idUser & ", 0," & idCursoCoord & ", 0, 0)", conexao)
                    Try
                        Adapter.Fill(dt)
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                End Using
                conexao.Close()
                DataGridCursosCoord()
                cb_curso1.SelectedIndex = -1
                MsgBox("Curso incluído com sucesso", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
            ElseIf bt_incluir.Text = "Excluir" Then
                Using Adapter As New MySqlDataAdapter(
                        "DELETE FROM coordenadores WHERE idusuario = " & idUser & " AND idCurso1 = " & idCursoCoord, conexao)
                    Try
                        Adapter.Fill(dt)
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                End Using
                conexao.Close()
                DataGridCursosCoord()
                cb_curso1.SelectedIndex = -1
                MsgBox("Curso removido com sucesso", vbInformation + vbOKOnly, My.Settings.NomeSistema_MsgBox)
            End If
        End If

    End Sub

    Private Sub cb_curso1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_curso1.SelectedIndexChanged
        Dim contador As Integer = 1

        bt_incluir.Text = "Incluir"

        idCursoCoord = cb_curso1.SelectedValue
        lb_idCurso1.Text = idCursoCoord

        'Rotina para verificar se existe o mesmo nome de curso dentro do grid, tendo resposta positiva a ação será a 'Exclusão', caso contrário será
        'a ação será a 'Inclusão.
        While contador <= dgv_cursosCoord.Rows.Count
            If cb_curso1.Text = (dgv_cursosCoord.Rows(contador - 1).Cells(0).Value) Then
                bt_incluir.Text = "Excluir"
            End If
            contador = contador + 1
        End While

    End Sub

    Public Sub CoordTodosCursos(ByVal parametro As Boolean)
        Dim dt As New DataTable
        Using Adapter As New MySqlDataAdapter("UPDATE coordenadores SET todosCursos = " & parametro & " WHERE idusuario = " & idUser, conexao)

            Try
                Adapter.Fill(dt)
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using

    End Sub
End Class
