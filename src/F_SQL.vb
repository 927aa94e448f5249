Imports MySql.Data.MySqlClient

Public Class F_SQL

    ''' <summary>
    ''' Runs tb_Comando's text as given on the shared conexao; Fill opens and closes a closed
    ''' connection itself. On failure the message is shown and the empty table is bound, clearing
    ''' the grid.
    ''' </summary>
    Private Sub Bt_Executar_Click(sender As Object, e As EventArgs) Handles bt_Executar.Click
        Dim DT As New DataTable
        Using DA As New MySqlDataAdapter(tb_Comando.Text, conexao)
            Try : DA.Fill(DT)
            Catch ex As Exception : MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            DataGridView1.DataSource = DT.DefaultView
        End Using
    End Sub

    Private Sub Bt_Sair_Click(sender As Object, e As EventArgs) Handles bt_Sair.Click
        Me.Close()
    End Sub

End Class
