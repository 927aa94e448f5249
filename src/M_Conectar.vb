' Shares one MySQL connection across the program, opened and closed through helpers that check its
' state first.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Module M_Conectar
    ''' <summary>
    ''' Created once, from the conexao2 setting, when the module is first used.
    ''' </summary>
    Public conexao As New MySqlConnection(My.Settings.conexao2)

    Public Sub abrir()
        If conexao.State = ConnectionState.Closed Then conexao.Open()
    End Sub

    Public Sub fechar()
        If conexao.State = ConnectionState.Open Then conexao.Close()
    End Sub
End Module
