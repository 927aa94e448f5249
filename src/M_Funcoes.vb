Imports MySql.Data.MySqlClient

''' <summary>
''' Every database helper below follows one cycle on the shared conexao. It calls abrir inside a
''' Try, runs one command, then calls conexao.Close after the Try, so the connection is closed
''' whether the command succeeded or raised. validadeDoSistema alone uses a connection of its own.
''' </summary>
Module M_Funcoes

    ''' <summary>
    ''' Accepts a CPF or CNPJ, bare or masked, and chooses the kind by length. It returns whether
    ''' both check digits match. Length 11, and length 14 with a dot at position 4, are CPF; any
    ''' other 14-character value and length 18 are CNPJ. Any other length returns Nothing, which the
    ''' Boolean result turns into False. A non-digit in a digit position makes CInt throw, and
    ''' nothing here catches it.
    ''' </summary>
    Public Function ValidaCPF_CNPJ(ByVal CPF_CNPJ As String) As Boolean
        If Len(CPF_CNPJ) = 11 Or Len(CPF_CNPJ) = 14 Or Len(CPF_CNPJ) = 18 Then

            ' A 14-character value counts as a masked CPF only because its fourth character is the
            ' first dot of "000.000.000-00"; a bare 14-digit CNPJ has a digit there.
            If Not ((Len(CPF_CNPJ) = 18) Or (Len(CPF_CNPJ) = 14 And Mid(CPF_CNPJ, 4, 1) <> ".")) Then 'Se não é CNPJ
                If (Len(CPF_CNPJ) = 11) Or (Len(CPF_CNPJ) = 14 And Mid(CPF_CNPJ, 4, 1) = ".") Then  'Continuação do: Se não é CNPJ

                    '-----Validação de CPF

                    If Len(CPF_CNPJ) = 14 Then CPF_CNPJ = Mid(CPF_CNPJ, 1, 3) & Mid(CPF_CNPJ, 5, 3) & Mid(CPF_CNPJ, 9, 3) & Mid(CPF_CNPJ, 13, 2)
                    ' For a masked CPF the line above keeps positions 1–3, 5–7, 9–11 and 13–14,
                    ' dropping the two dots and the dash, so every Mid below reads from 11
                    ' characters.
                    Dim d1, d2, d3, d4, d5, d6, d7, d8, d9, Resto1, Resto2, DV_informado As Integer

                    'Distribuindo os dígitos do cpf nas respectivas variáveis
                    d1 = CInt(Mid(CPF_CNPJ, 1, 1))
                    d2 = CInt(Mid(CPF_CNPJ, 2, 1))
                    d3 = CInt(Mid(CPF_CNPJ, 3, 1))
                    d4 = CInt(Mid(CPF_CNPJ, 4, 1))
                    d5 = CInt(Mid(CPF_CNPJ, 5, 1))
                    d6 = CInt(Mid(CPF_CNPJ, 6, 1))
                    d7 = CInt(Mid(CPF_CNPJ, 7, 1))
                    d8 = CInt(Mid(CPF_CNPJ, 8, 1))
                    d9 = CInt(Mid(CPF_CNPJ, 9, 1))

                    ' The two check digits are read together as one number, so "35" becomes 35 and
                    ' is compared at the end with Resto1 × 10 + Resto2; "05" reads as 5, which
                    ' still matches a first digit of 0.
                    DV_informado = CInt(Mid(CPF_CNPJ, 10, 2)) 'd10 e d11 (e primeira variável que capterá os dígitos informados, d10 e d11. Depois, com a varia´vel fornecerá o dígito verificador correto.)

                    'Capturando os dígitos verificadores (dv) do cpf
                    'Os DVs são os dois últimos dígitos do cpf
                    'dv1 é justamente o primeiro DV (dígito na décima posição) e dv2 é o segundo DV (décima primeira posição)

                    '----Início Resto 1---
                    Resto1 = (((d1 * 10) + (d2 * 9) + (d3 * 8) + (d4 * 7) + (d5 * 6) + (d6 * 5) + (d7 * 4) + (d8 * 3) + d9 * 2) Mod 11) 'Atribuindo à variável o resto da divisão da somatória 
                    ' Worked through for 111.444.777-35: the weighted sum 10+9+8+28+24+20+28+21+14
                    ' is 162, 162 Mod 11 is 8, and 11 − 8 gives a first check digit of 3.
                    If Not (Resto1 > 1) Then Resto1 = 0 Else Resto1 = 11 - Resto1 'Tem de ser dividida por 11. Se o resto da divisão for maior que 1, subtrai-se 11 pelo resto (11 - Resto1), entretanto, se o resto for menor ou igual a 1, o DV será 0 (zero).
                    '----Final Resto 1---

                    '----Início Resto 2---
                    Resto2 = (((d1 * 11) + (d2 * 10) + (d3 * 9) + (d4 * 8) + (d5 * 7) + (d6 * 6) + (d7 * 5) + (d8 * 4) + d9 * 3 + Resto1 * 2) Mod 11) 'Atribuindo à variável o resto da divisão da somatória 
                    ' Continuing that example, the second sum uses weights 11 down to 3 plus the
                    ' first check digit × 2: 11+10+9+32+28+24+35+28+21+6 = 204. 204 Mod 11 is 6
                    ' and 11 − 6 = 5, so the expected pair is 3 × 10 + 5 = 35 and the function
                    ' returns True.
                    If Not (Resto2 > 1) Then Resto2 = 0 Else Resto2 = 11 - Resto2 'Tem de ser dividida por 11. Se o resto da divisão for maior que 1, subtrai-se 11 pelo resto (11 - Resto2), entretanto, se o resto for menor ou igual a 1, o DV será 0 (zero).
                    '----Final Resto 2---

                    'Testando o dígito verificador informado pelo usuário contra o calculado pelo algoritmo

                    If DV_informado = (Resto1 * 10) + Resto2 Then
                        Return True
                    Else
                        Return False
                    End If

                Else  'Continuação do: Se não é CNPJ
                    Return False
                End If  '  Continuação do: If Len(CPF_CNPJ) = 11 Then


            Else '  Continuação do: Se não é CNPJ

                '-------Validação CNPJ

                If Len(CPF_CNPJ) = 18 Then CPF_CNPJ = Mid(CPF_CNPJ, 1, 2) & Mid(CPF_CNPJ, 4, 3) & Mid(CPF_CNPJ, 8, 3) & Mid(CPF_CNPJ, 12, 4) & Mid(CPF_CNPJ, 17, 2)

                ' For an 18-character masked CNPJ the line above keeps positions 1–2, 4–6, 8–10,
                ' 12–15 and 17–18, removing the two dots, the slash and the dash, so the Mid calls
                ' below read 14 characters.
                Dim d1, d2, d3, d4, d5, d6, d7, d8, d9, d10, d11, d12, Resto1, Resto2, DV_informado As Integer

                'Distribuindo os dígitos do cnpj nas respectivas variáveis
                d1 = CInt(Mid(CPF_CNPJ, 1, 1))
                d2 = CInt(Mid(CPF_CNPJ, 2, 1))
                d3 = CInt(Mid(CPF_CNPJ, 3, 1))
                d4 = CInt(Mid(CPF_CNPJ, 4, 1))
                d5 = CInt(Mid(CPF_CNPJ, 5, 1))
                d6 = CInt(Mid(CPF_CNPJ, 6, 1))
                d7 = CInt(Mid(CPF_CNPJ, 7, 1))
                d8 = CInt(Mid(CPF_CNPJ, 8, 1))
                d9 = CInt(Mid(CPF_CNPJ, 9, 1))
                d10 = CInt(Mid(CPF_CNPJ, 10, 1))
                d11 = CInt(Mid(CPF_CNPJ, 11, 1))
                d12 = CInt(Mid(CPF_CNPJ, 12, 1))

                ' Read the same way as for CPF: characters 13 and 14 form one two-digit number,
                ' compared at the end with Resto1 × 10 + Resto2.
                DV_informado = CInt(Mid(CPF_CNPJ, 13, 2)) 'd13 e d14 (dígitos verificadores) (e primeira variável que capterá os dígitos informados, d13 e d14. Depois, com a variável fornecerá o dígito verificador correto.)

                'Capturando os dígitos verificadores (dv) do cnpj
                'Os DVs são os dois últimos dígitos do cnpj
                'dv1 é justamente o primeiro DV (dígito na décima terceira posição) e dv2 é o segundo DV (décima quarta posição)

                '----Início Resto 1---
                Resto1 = (((d1 * 5) + (d2 * 4) + (d3 * 3) + (d4 * 2) + (d5 * 9) + (d6 * 8) + (d7 * 7) + (d8 * 6) + (d9 * 5) + (d10 * 4) + (d11 * 3) + (d12 * 2)) Mod 11) 'Atribuindo à variável o resto da divisão da somatória 
                ' Worked for 11.222.333/0001-81: weights 5,4,3,2,9,8,7,6,5,4,3,2 over
                ' 1,1,2,2,2,3,3,3,0,0,0,1 sum to 102. 102 Mod 11 is 3, so the first check digit is
                ' 11 − 3 = 8.
                If Not (Resto1 > 1) Then Resto1 = 0 Else Resto1 = 11 - Resto1 'Tem de ser dividida por 11. Se o resto da divisão for maior que 1, subtrai-se 11 pelo resto (11 - Resto1), entretanto, se o resto for menor ou igual a 1, o DV será 0 (zero).
                '----Final Resto 1---


                '----Início Resto 2---
                Resto2 = (((d1 * 6) + (d2 * 5) + (d3 * 4) + (d4 * 3) + (d5 * 2) + (d6 * 9) + (d7 * 8) + (d8 * 7) + (d9 * 6) + (d10 * 5) + (d11 * 4) + (d12 * 3) + (Resto1 * 2)) Mod 11) 'Atribuindo à variável o resto da divisão da somatória 
                ' The second pass shifts the weights to 6,5,4,3,2,9,8,7,6,5,4,3 and adds the first
                ' digit × 2, giving 104 + 16 = 120. 120 Mod 11 is 10 and 11 − 10 = 1, so the
                ' expected pair is 81, which matches and returns True.
                If Not (Resto2 > 1) Then Resto2 = 0 Else Resto2 = 11 - Resto2 'Tem de ser dividida por 11. Se o resto da divisão for maior que 1, subtrai-se 11 pelo resto (11 - Resto2), entretanto, se o resto for menor ou igual a 1, o DV será 0 (zero).
                '----Final Resto 2---

                'Testando o dígito verificador informado pelo usuário contra o dígito calculado

                If DV_informado = (Resto1 * 10) + Resto2 Then
                    Return True
                Else
                    Return False
                End If

            End If 'Continuação do: Final da verificação para saber se é cpf ou cnpj

        Else  '  Continuação do: tamanho não corresponde a CPF nem a CNPJ
            ' Nothing in a Boolean function becomes False, so a caller sees the same result for a
            ' wrong length as for wrong check digits.
            Return Nothing
        End If 'Continuação do: Final do bloco que verifica o tamanho do número informado

    End Function

    ''' <summary>
    ''' Masks both kinds of number: 11 characters become "000.000.000-00" and 14 become
    ''' "00.000.000/0000-00", e.g. "11222333000181" → "11.222.333/0001-81". No return type is
    ''' declared, so for any other length the function shows an error box and returns Nothing.
    ''' </summary>
    Public Function ColocaMascaraCNPJ(ByVal cnpj As String)

        If Len(cnpj) = 11 Then
            Dim a1 As String = Mid(cnpj, 1, 3)
            Dim a2 As String = Mid(cnpj, 4, 3)
            Dim a3 As String = Mid(cnpj, 7, 3)
            Dim a4 As String = Mid(cnpj, 10, 2)
            Return a1 & "." & a2 & "." & a3 & "-" & a4
        ElseIf Len(cnpj) = 14 Then
            Dim a1 As String = Mid(cnpj, 1, 2)
            Dim a2 As String = Mid(cnpj, 3, 3)
            Dim a3 As String = Mid(cnpj, 6, 3)
            Dim a4 As String = Mid(cnpj, 9, 4)
            Dim a5 As String = Mid(cnpj, 13, 2)
            Return a1 & "." & a2 & "." & a3 & "/" & a4 & "-" & a5
        Else
            MsgBox("Não é possível colocar máscara neste CPF/CNPJ. Revisar o número objeto da função", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        End If
    End Function
    ''' <summary>
    ''' Reverses ColocaMascaraCNPJ, choosing the case by masked length: 14 characters are read as a
    ''' masked CPF and 18 as a masked CNPJ. Only the digit runs at fixed positions are kept, so
    ''' whatever sits at the separator positions is dropped. Other lengths, including numbers
    ''' already bare, show an error box and return Nothing.
    ''' </summary>
    Public Function RetiraMascaraCNPJ(ByVal cnpj As String)

        If Len(cnpj) = 14 Then
            Dim a1 As String = Mid(cnpj, 1, 3)
            Dim a2 As String = Mid(cnpj, 5, 3)
            Dim a3 As String = Mid(cnpj, 9, 3)
            Dim a4 As String = Mid(cnpj, 13, 2)
            Return a1 & a2 & a3 & a4
        ElseIf Len(cnpj) = 18 Then
            Dim a1 As String = Mid(cnpj, 1, 2)
            Dim a2 As String = Mid(cnpj, 4, 3)
            Dim a3 As String = Mid(cnpj, 8, 3)
            Dim a4 As String = Mid(cnpj, 12, 4)
            Dim a5 As String = Mid(cnpj, 17, 2)
            ' E.g. "11.222.333/0001-81" → "11" & "222" & "333" & "0001" & "81" = "11222333000181".
            Return a1 & a2 & a3 & a4 & a5
        Else
            MsgBox("Não é possível retirar máscara deste CPF/CNPJ. Revisar o número objeto da função", MsgBoxStyle.Critical, My.Settings.NomeSistema_MsgBox)
        End If

    End Function

    ''' <summary>
    ''' Formats a phone number by fixed character positions as "(xx) xxxx-xxxx" or "(xx)
    ''' xxxxx-xxxx". No character is checked to be a digit, so separators already in the input are
    ''' placed as if they were digits.
    ''' </summary>
    Public Function ColocaMascaraTelefone(ByVal fone As String)
        ' Eight- or nine-character numbers get "62" prepended, so "987654321" becomes
        ' "62987654321" and ends as "(62) 98765-4321".
        If Len(fone) = 8 Or Len(fone) = 9 Then fone = "62" & fone
        ' A single leading "0" is stripped after the prefix step, so a 12-character input of "0"
        ' plus 11 digits drops to 11 and takes the five-digit layout.
        If Mid(fone, 1, 1) = "0" Then fone = Mid(fone, 2, Len(fone) - 1)

        ' Mid returns an empty string when it starts past the end of the text, so input shorter
        ' than ten characters gives a mask with gaps rather than an error.
        Dim t1 As String = Mid(fone, 1, 1)
        Dim t2 As String = Mid(fone, 2, 1)
        Dim t3 As String = Mid(fone, 3, 1)
        Dim t4 As String = Mid(fone, 4, 1)
        Dim t5 As String = Mid(fone, 5, 1)
        Dim t6 As String = Mid(fone, 6, 1)
        Dim t7 As String = Mid(fone, 7, 1)
        Dim t8 As String = Mid(fone, 8, 1)
        Dim t9 As String = Mid(fone, 9, 1)
        Dim t10 As String = Mid(fone, 10, 1)

        If Len(fone) = 11 Then 'com 11 dígitos, o traço fica 4 caracteres antes do fim do nro
            Dim t11 As String = Mid(fone, 11, 1)
            Return "(" & t1 & t2 & ")" & " " & t3 & t4 & t5 & t6 & t7 & "-" & t8 & t9 & t10 & t11
        Else 'demais casos: quatro dígitos antes do traço
            ' Any length other than 11 lands here and uses only the first ten characters, e.g.
            ' "6232345678" → "(62) 3234-5678"; characters beyond the tenth are dropped.
            Return "(" & t1 & t2 & ")" & " " & t3 & t4 & t5 & t6 & "-" & t7 & t8 & t9 & t10
        End If


    End Function

    ''' <summary>
    ''' Returns one of "perfil Suporte", "perfil Administrador", "perfil Usuario", "perfil
    ''' Coordenador" or "Senha nao confere", or Nothing in the cases noted below.
    ''' </summary>
    Public Function ConferirSenha(login As String, senha As String) As String
        ' Only the two spellings "Admin" and "admin" take this branch, which does not touch the
        ' database; every other login, including other capitalisations, goes to the validaUsuario
        ' procedure.
        If login = "Admin" Or login = "admin" Then
            'A senha de suporte tem seis dígitos e o quarto não é zero (é o divisor abaixo)
            If Not senha Like "######" OrElse Mid(senha, 4, 1) = "0" Then Return "Senha nao confere"
            Dim segredo01 As Integer = Mid(Format(Now, "HH"), 1, 1) + Mid(Format(Now, "dd"), 2, 1)
            Dim segredo02 As Integer = Mid(Format(Now, "dd"), 1, 1) + Mid(Format(Now, "HH"), 2, 1)
            Dim segredo03 As Integer = Mid(senha, 3, 1)
            Dim segredo04 As Integer = Mid(senha, 4, 1)

            Dim mystring As Integer = Left((segredo01 * 10) / segredo04, 2)
            Dim mystring2 As Integer = Right(segredo02 * segredo03, 2)
            Dim mysenhavalida As String = Mid(String.Format("{0:D2}", segredo01), 2, 1) & Mid(String.Format("{0:D2}", segredo02), 1, 1) & segredo03 & segredo04 & Mid(String.Format("{0:D2}", mystring), 1, 1) & Mid(String.Format("{0:D2}", mystring2), 2, 1)


            If senha = mysenhavalida Then
                Return "perfil Suporte"
            Else
                Return "Senha nao confere"
            End If
        Else
            ' validaUsuario receives the login, the typed password and a fixed ver_permissao of 1,
            ' and answers through the 100-character output parameter ver_msg.
            Dim cmd01 As New MySqlCommand("validaUsuario", conexao)
            Try
                abrir()
                cmd01.CommandType = CommandType.StoredProcedure
                With cmd01.Parameters
                    .AddWithValue("ver_usuario", login)
                    .AddWithValue("ver_senha", senha)
                    .AddWithValue("ver_permissao", 1)
                    .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                    cmd01.ExecuteNonQuery()

                End With
                Dim variavel As String = cmd01.Parameters("ver_msg").Value
                ' Only these four answers are mapped. Any other ver_msg text, or an exception
                ' shown as "Ops!", leaves the function result as Nothing.
                If variavel = "dados incorretos" Then
                    ConferirSenha = "Senha nao confere"
                ElseIf variavel = "admin" Then
                    ConferirSenha = "perfil Administrador"
                ElseIf variavel = "user" Then
                    ConferirSenha = "perfil Usuario"
                ElseIf variavel = "coord" Then
                    ConferirSenha = "perfil Coordenador"
                End If
            Catch ex As Exception
                MsgBox("Ops!" & vbNewLine & vbNewLine & ex.Message)
            End Try
            conexao.Close()
        End If
    End Function
    ''' <summary>
    ''' Asks VerUsuarioExiste about a login: ver_msg carries the 1/0 flag described below and
    ''' ver_msg2 the record id. With verPermissao True both come back joined as "flag|id", e.g.
    ''' "1|42", so the id can be taken after the bar.
    ''' </summary>
    Public Function VerificarUsuarioExistente(login As String, verPermissao As Boolean) As String
        '1 = usuario já existe
        '0 = usuario não cadastrado
        Dim cmd01 As New MySqlCommand("VerUsuarioExiste", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_usuario", login)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output
                .Add("ver_msg2", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output
                cmd01.ExecuteNonQuery()
            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            Dim variavel2 As String = cmd01.Parameters("ver_msg2").Value 'ID do registro na tabela usuário
            If verPermissao = True Then
                VerificarUsuarioExistente = variavel & "|" & variavel2

            Else
                VerificarUsuarioExistente = variavel
            End If

        Catch ex As Exception
            ' On failure the message is shown and the function returns Nothing rather than "1" or
            ' "0".
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' Shows the shape every Gravar function below shares. A stored procedure, named like the
    ''' function except GravarCoord, gets input parameters bound by name, so they must match the
    ''' procedure's own. A 100-character output ver_msg returns its text as the outcome. Any
    ''' exception is shown in a message box and leaves the result Nothing.
    ''' </summary>
    Public Function GravarUsuario(ID As Integer, user As String, senha As String, permissao As String, ativo As Boolean)
        Dim cmd01 As New MySqlCommand("GravarUsuario", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", ID)
                .AddWithValue("ver_usuario", user)
                .AddWithValue("ver_senha", senha)
                .AddWithValue("ver_permissao", permissao)
                .AddWithValue("ver_ativo", ativo)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarUsuario = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' Calls the procedure GravarCoord. The TdsCursos flag is sent together with all three course
    ''' ids; the ids go whatever the flag's value.
    ''' </summary>
    Public Function GravarCursosCoord(ID As Integer, idUser As Integer, TdsCursos As Boolean, idCurso1 As Integer, idCurso2 As Integer, idCurso3 As Integer)
        Dim cmd01 As New MySqlCommand("GravarCoord", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", ID)
                .AddWithValue("ver_idUser", idUser)
                .AddWithValue("ver_tdsCursos", TdsCursos)
                .AddWithValue("ver_idCurso1", idCurso1)
                .AddWithValue("ver_idCurso2", idCurso2)
                .AddWithValue("ver_idCurso3", idCurso3)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output
                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarCursosCoord = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function
    ''' <summary>
    ''' Returns one column of the row whose id equals idUser. The column and table names are spliced
    ''' into the SQL text, and only the id goes as a parameter. The reader is indexed by that same
    ''' column name, so resposta has to be a plain column name as the reader reports it. Only the
    ''' first row is read.
    ''' </summary>
    Public Function Localizar_ID_na_tabela(idUser As String, resposta As String, tabela As String) As String
        Try
            abrir()
            Dim str As String
            str = "SELECT " & resposta & " from " & tabela & " where id = @id"
            Dim cmd02 As New MySqlCommand(str, conexao)
            cmd02.Parameters.AddWithValue("@id", idUser)
            Dim resposta02 As MySqlDataReader
            resposta02 = cmd02.ExecuteReader
            resposta02.Read()
            ' With no matching row, Read returns False and the indexer throws; the empty Catch
            ' swallows that, and the function returns Nothing without a message. A NULL column
            ' gives "" through ToString.
            Localizar_ID_na_tabela = resposta02(resposta).ToString
        Catch ex As Exception

        End Try
        conexao.Close()
    End Function

    Public Function Localizar_Generico_na_tabela(resposta As String, tabela As String, nomeColuna As String, colunabusca As String, codAdicional As String) As String 'codAdicional foi criado para que possa ser usado para buscar outro campo no banco por comandos sql. Por exemplo colocando um and ou or, pode ser usado para mais de uma condição.
        Try
            abrir()
            Dim str As String
            ' The WHERE is left out only when all three filter arguments are empty; @valor is
            ' still added below but unused, and the first row of the whole table is returned.
            If nomeColuna = "" And colunabusca = "" And codAdicional = "" Then
                str = "SELECT " & resposta & " from " & tabela
            Else
                str = "SELECT " & resposta & " from " & tabela & " where " & nomeColuna & " = @valor " & codAdicional 'Dessa forma pode concatenar uma string com código sql para realizar uma busca mais detalhada, podendo usar vários argumentos na busca

            End If
            Dim cmd02 As New MySqlCommand(str, conexao)
            cmd02.Parameters.AddWithValue("@valor", colunabusca)
            Dim resposta02 As MySqlDataReader
            resposta02 = cmd02.ExecuteReader
            resposta02.Read()
            ' As in Localizar_ID_na_tabela, a missing row or any SQL error ends in the empty Catch
            ' and a Nothing result.
            Localizar_Generico_na_tabela = resposta02(resposta).ToString
        Catch ex As Exception

        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' Reads the validade column for the licence id in My.Settings.licencaUso and returns it as the
    ''' ToString of whatever type that column has. Any failure, including no row, returns Nothing
    ''' without a message.
    ''' </summary>
    Public Function validadeDoSistema() As String
        ' Uses a connection of its own instead of conexao and abrir, so the shared connection's
        ' state is not touched here.
        Dim conexao99 As New MySqlConnection("server=licencas.example;user id=USUARIO_LICENCA;password=SENHA_LICENCA;database=licencasSoftwares")
        Try
            conexao99.Open()

            Dim str As String
            str = "SELECT validade FROM licencas WHERE id = @id"
            Dim cmd02 As New MySqlCommand(str, conexao99)
            cmd02.Parameters.AddWithValue("@id", My.Settings.licencaUso)
            Dim resposta02 As MySqlDataReader
            resposta02 = cmd02.ExecuteReader
            resposta02.Read()
            validadeDoSistema = resposta02("validade").ToString
        Catch ex As Exception
        End Try
        conexao99.Close()
    End Function
    ''' <summary>
    ''' Returns the largest value of one column as text. An empty table gives "", because MAX yields
    ''' NULL and its ToString is empty. Errors show a message and return Nothing.
    ''' </summary>
    Public Function ultimoRegistro(tabela As String, coluna As String)
        Try
            abrir()
            Dim comando As String
            comando = "Select Max(" & coluna & ") from " & tabela
            Dim cmd02 As New MySqlCommand(comando, conexao)
            Dim resp As MySqlDataReader
            resp = cmd02.ExecuteReader
            resp.Read()
            ' MySQL names an unaliased expression column after its text, so the reader column is
            ' literally "Max(" plus coluna plus ")", matching the spelling used in the query
            ' above.
            ultimoRegistro = resp("Max(" & coluna & ")").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' Besides the course fields, the licence id from My.Settings.licencaUso is always sent as
    ''' ver_licencaSoftware; GravarFinalizacao, GravarAproveitamento and GravarDispensa do the same.
    ''' </summary>
    Public Function GravarCurso(ID As Integer, curso As String, portariaMEC As String, coordenador As String, horasEstagio As Integer, perObrigatorios As Integer, perNaoObrigatorio As Integer, maxObrig As Integer, maxNaoObrig As Integer, ativo As Boolean, dispensa As Boolean, aproveitamento As Integer)
        Dim cmd01 As New MySqlCommand("GravarCurso", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", ID)
                .AddWithValue("ver_curso", curso)
                .AddWithValue("ver_portaria", portariaMEC)
                .AddWithValue("ver_coord", coordenador)
                .AddWithValue("ver_horas", horasEstagio)
                .AddWithValue("ver_obrg", perObrigatorios)
                .AddWithValue("ver_nobrg", perNaoObrigatorio)
                .AddWithValue("ver_jorObrig", maxObrig)
                .AddWithValue("ver_jorNaoObrig", maxNaoObrig)
                .AddWithValue("ver_ativo", ativo)
                .AddWithValue("ver_PrmtDispensa", dispensa)
                .AddWithValue("ver_PrmtAproveitamento", aproveitamento)
                .AddWithValue("ver_licencaSoftware", My.Settings.licencaUso)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarCurso = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function
    ''' <summary>
    ''' Both dates travel as Date values, so their format is left to the connector rather than to
    ''' text conversion; usuario goes as ver_logUsuario.
    ''' </summary>
    Public Function GravarAcordo(ID As Integer, CNPJ As String, curso As Integer, dtAssinado As Date, dtFim As Date, forma As String, tipo As String, usuario As Integer)
        Dim cmd01 As New MySqlCommand("GravarAcordo", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_ID", ID)
                .AddWithValue("ver_CNPJ", CNPJ)
                .AddWithValue("ver_idCurso", curso)
                .AddWithValue("ver_dtAssinatura", dtAssinado)
                .AddWithValue("ver_dtEncerramento", dtFim)
                .AddWithValue("ver_formaAssinatura", forma)
                .AddWithValue("ver_tipoAssinatura", tipo)
                .AddWithValue("ver_logUsuario", usuario)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarAcordo = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' Takes no ID: CNPJ, name and person type are the only inputs, with the outcome text read from
    ''' ver_msg as in the other Gravar calls.
    ''' </summary>
    Public Function GravarEmpresa(CNPJ As String, nomeEmpresa As String, tipoPessoa As String)
        Dim cmd01 As New MySqlCommand("GravarEmpresa", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_CNPJ", CNPJ)
                .AddWithValue("ver_RazaoSocia", nomeEmpresa)
                .AddWithValue("ver_PessoaTipo", tipoPessoa)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarEmpresa = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' The Visual Basic names differ from the procedure's: tipoAssinatura goes as ver_assinado,
    ''' dtEncerramento as ver_dtVigencia and liberado as ver_atvo.
    ''' </summary>
    Public Function GravarAgente(CNPJ As String, nomeAgente As String, tipoAssinatura As String, dtAssinatura As Date, dtEncerramento As Date, contatoNome As String, contatoEmail As String, contatoFone As String, contatoCelular As String, liberado As Boolean, usuario As Integer)
        Dim cmd01 As New MySqlCommand("GravarAgente", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_CNPJ", CNPJ)
                .AddWithValue("ver_AgenteInt", nomeAgente)
                .AddWithValue("ver_assinado", tipoAssinatura)
                .AddWithValue("ver_dtAssinatura", dtAssinatura)
                .AddWithValue("ver_dtVigencia", dtEncerramento)
                .AddWithValue("ver_nomeContato", contatoNome)
                .AddWithValue("ver_emailContato", contatoEmail)
                .AddWithValue("ver_fone1Contato", contatoFone)
                .AddWithValue("ver_fone2Contato", contatoCelular)
                .AddWithValue("ver_atvo", liberado)
                .AddWithValue("ver_logUsuario", usuario)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarAgente = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' dtDE and dtATE go as ver_vigenciaDE and ver_vigenciaATE; nothing in this function compares
    ''' the two.
    ''' </summary>
    Public Function GravarApolice(ID As Integer, IdSeguradora As Integer, apolice As String, tipoDeVinculo As String, CNPJ_integrador As String, dtDE As Date, dtATE As Date, usuario As Integer)
        Dim cmd01 As New MySqlCommand("GravarApolice", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", ID)
                .AddWithValue("ver_idSeguradora", IdSeguradora)
                .AddWithValue("ver_numApolice", apolice)
                .AddWithValue("ver_tipoVinculo", tipoDeVinculo)
                .AddWithValue("ver_CNPJagenteInt", CNPJ_integrador)
                .AddWithValue("ver_vigenciaDE", dtDE)
                .AddWithValue("ver_vigenciaATE", dtATE)
                .AddWithValue("ver_logUsuario", usuario)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarApolice = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function
    ''' <summary>
    ''' Sends only the id and the name, and returns the ver_msg text.
    ''' </summary>
    Public Function GravarSeguradora(ID As Integer, seguradora As String)
        Dim cmd01 As New MySqlCommand("GravarSeguradora", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", ID)
                .AddWithValue("ver_seguradora", seguradora)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarSeguradora = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' Sends the id, the new text and the ativo flag together in one call.
    ''' </summary>
    Public Function GravarMotivoAtdo(ID As Integer, novoTexto As String, ativo As Boolean)
        Dim cmd01 As New MySqlCommand("GravarMotivoAtdo", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", ID)
                .AddWithValue("ver_motivo", novoTexto)
                .AddWithValue("ver_ativo", ativo)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarMotivoAtdo = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function
    ''' <summary>
    ''' dtgravacao and horagravacao are separate Date values in separate parameters; status is sent
    ''' as ver_conclusaoAtend.
    ''' </summary>
    Public Function GravarAtdo(ID As Integer, matricula As String, dtgravacao As Date, horagravacao As Date, motivoID As Integer, resposta01 As String, resposta02 As String, resposta03 As String, meioAtend As String, status As Boolean, usuario As Integer)
        Dim cmd01 As New MySqlCommand("GravarAtdo", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_ID", ID)
                .AddWithValue("ver_RA", matricula)
                .AddWithValue("ver_dtatendimento", dtgravacao)
                .AddWithValue("ver_horaatendimento", horagravacao)
                .AddWithValue("ver_IDmotivo", motivoID)
                .AddWithValue("ver_respimediata", resposta01)
                .AddWithValue("ver_respposterior", resposta02)
                .AddWithValue("ver_respdemais", resposta03)
                .AddWithValue("ver_meioAtd", meioAtend)
                .AddWithValue("ver_conclusaoAtend", status)
                .AddWithValue("ver_logUsuario", usuario)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarAtdo = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' comando is passed through as ver_comando, so the procedure, not this function, decides what
    ''' the call does with it. The student name is upper-cased with UCase before it is sent.
    ''' </summary>
    Public Function GravarAluno(comando As String, RA As String, nomeAluno As String, curso As Integer, email As String, fone As String, celular As String)
        Dim cmd01 As New MySqlCommand("GravarAluno", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_comando", comando)
                .AddWithValue("ver_RA", RA)
                .AddWithValue("ver_Aluno", UCase(nomeAluno))
                .AddWithValue("ver_idCurso", curso)
                .AddWithValue("ver_email", email)
                .AddWithValue("ver_fone1", fone)
                .AddWithValue("ver_fone2", celular)

                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarAluno = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function
    ''' <summary>
    ''' Sends every field in one call. The four times go as text exactly as received, while the
    ''' dates are Date values and bolsa a Double, so only those are typed by the connector.
    ''' </summary>
    Public Function GravarTCE(id As Integer, matricula As String, periodo As Integer, CNPJagente As String, CNPJconcedente As String, supervisor As String, conselho As String, foneSuper1 As String, foneSuper2 As String, tipoObrigatorio As Boolean, DtInicio As Date, dtTermino As Date, HrInicio As String, HrItvInicio As String, HrItvFim As String, HrFim As String, Jornada As Integer, bolsa As Double, apolice As Integer, entTCE As Boolean, entPA As Boolean, entAdtvo As Boolean, entRelatorio As Boolean, entAprov As Boolean, localizacao As String, Arquivo As String, user As Integer)
        Dim cmd01 As New MySqlCommand("GravarTCE", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_ID", id)
                .AddWithValue("ver_RA", matricula)
                .AddWithValue("ver_semestre", periodo)
                .AddWithValue("ver_CNPJagenteIntegracao", CNPJagente)
                .AddWithValue("ver_CNPJconcedente", CNPJconcedente)
                .AddWithValue("ver_supervisor", supervisor)
                .AddWithValue("ver_conselhoClasse", conselho)
                .AddWithValue("ver_foneSuper1", foneSuper1)
                .AddWithValue("ver_foneSuper2", foneSuper2)
                .AddWithValue("ver_EstagioObrigatorio", tipoObrigatorio)
                .AddWithValue("ver_DtInicio", DtInicio)
                .AddWithValue("ver_DtTermino", dtTermino)
                .AddWithValue("ver_HrInicio", HrInicio)
                .AddWithValue("ver_HrIntervalInicio", HrItvInicio)
                .AddWithValue("ver_HrIntervalFim", HrItvFim)
                .AddWithValue("ver_HrFim", HrFim)
                .AddWithValue("ver_JornSemanal", Jornada)
                .AddWithValue("ver_ValorBolsa", bolsa)
                .AddWithValue("ver_Idapolice", apolice)
                .AddWithValue("ver_EntregaTCE", entTCE)
                .AddWithValue("ver_EntregaPA", entPA)
                .AddWithValue("ver_EntregaTermAdtvo", entAdtvo)
                .AddWithValue("ver_EntregaRelatorio", entRelatorio)
                .AddWithValue("ver_EntregaAproveitamento", entAprov)
                .AddWithValue("ver_StatusLocalizacao", localizacao)
                .AddWithValue("ver_StatusArquivo", Arquivo)
                .AddWithValue("ver_logUsuario", user)

                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarTCE = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' Sends the licence id as ver_licencaSoftware, as GravarCurso does.
    ''' </summary>
    Public Function GravarFinalizacao(id As Integer, idtce As Integer, RA As String, periodo As Integer, totalDeHoras As Integer, termoDeRealizacao As Boolean, relatorioSuper As Boolean, relatorioAluno As Boolean)
        Dim cmd01 As New MySqlCommand("GravarFinalizacao", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", id)
                .AddWithValue("ver_idTce", idtce)
                .AddWithValue("ver_ra", RA)
                .AddWithValue("ver_periodo", periodo)
                .AddWithValue("ver_totalHoras", totalDeHoras)
                .AddWithValue("ver_termoRealizacao", termoDeRealizacao)
                .AddWithValue("ver_relatorioSupervisor", relatorioSuper)
                .AddWithValue("ver_relatorioAluno", relatorioAluno)
                .AddWithValue("ver_licencaSoftware", My.Settings.licencaUso)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarFinalizacao = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' The arguments come in the order id, semestre, idtce but are added as id, idtce, semestre;
    ''' stored-procedure parameters bind by name, so the order does not matter.
    ''' </summary>
    Public Function GravarAproveitamento(id As Integer, semestre As String, idtce As Integer)
        Dim cmd01 As New MySqlCommand("GravarAproveitamento", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", id)
                .AddWithValue("ver_idTce", idtce)
                .AddWithValue("ver_semestre", semestre)
                .AddWithValue("ver_licencaSoftware", My.Settings.licencaUso)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarAproveitamento = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function
    ''' <summary>
    ''' semestre travels as text here, whereas GravarTCE and GravarFinalizacao send the period as an
    ''' Integer.
    ''' </summary>
    Public Function GravarDispensa(id As Integer, matricula As String, motivo As String, entrega As Date, aceite As Date, semestre As String)
        Dim cmd01 As New MySqlCommand("GravarDispensa", conexao)
        Try
            abrir()
            cmd01.CommandType = CommandType.StoredProcedure
            With cmd01.Parameters
                .AddWithValue("ver_id", id)
                .AddWithValue("ver_ra", matricula)
                .AddWithValue("ver_motivo", motivo)
                .AddWithValue("ver_dtEntrega", entrega)
                .AddWithValue("ver_dtAceite", aceite)
                .AddWithValue("ver_semestre", semestre)
                .AddWithValue("ver_licencaSoftware", My.Settings.licencaUso)
                .Add("ver_msg", MySql.Data.MySqlClient.MySqlDbType.VarChar, 100).Direction = ParameterDirection.Output

                cmd01.ExecuteNonQuery()

            End With
            Dim variavel As String = cmd01.Parameters("ver_msg").Value
            GravarDispensa = variavel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        conexao.Close()
    End Function

    ''' <summary>
    ''' Jornada semanal de um TCE (F_TCEnovo e F_TCE), pela regra das consultas de F_Coordenadores e
    ''' F_Finalizacao: a jornada informada ou, sem ela, as horas diárias dos quatro horários × 5.
    ''' Mostra essa jornada e o total a integralizar: semanas inteiras entre as datas × a jornada.
    ''' </summary>
    Public Function HorasSemanaisDoTCE(jornada As TextBox, hrInicio As TextBox, hrIntervalInicio As TextBox, hrIntervalTermino As TextBox, hrTermino As TextBox, dtInicio As TextBox, dtTermino As TextBox, totalDia As Label, totalCtt As Label) As Integer
        ' A failing conversion skips to the next statement instead of raising. A non-numeric
        ' jornada or an unreadable time therefore leaves horas at 0, and an unreadable date leaves
        ' the total label's text as it was.
        On Error Resume Next
        Dim horas As Integer = 0
        ' A filled jornada is used even when the four times would give a different figure.
        If jornada.Text <> "" Then
            horas = jornada.Text
        ElseIf hrInicio.Text <> "" And hrTermino.Text <> "" Then
            Dim horasDia As TimeSpan = CDate(hrTermino.Text) - CDate(hrInicio.Text)
            ' The break is subtracted only when both of its ends are filled; one end alone is
            ' ignored.
            If hrIntervalInicio.Text <> "" And hrIntervalTermino.Text <> "" Then horasDia = horasDia - (CDate(hrIntervalTermino.Text) - CDate(hrIntervalInicio.Text))
            ' Daily hours × 5, truncated by Fix: 08:00–14:00 with a 10:00–10:30 break gives 6 −
            ' 0.5 = 5.5 hours, × 5 = 27.5, kept as 27.
            horas = Fix(horasDia.TotalHours * 5)
        End If
        HorasSemanaisDoTCE = horas
        ' This label is refreshed and shown on every call, showing 0 when neither jornada nor both
        ' times are filled.
        totalDia.Text = "Total Horas do TCE:    " & horas & " hs"
        totalDia.Visible = True
        If dtInicio.Text <> "" And dtTermino.Text <> "" Then
            ' \ is integer division, so only whole weeks count. Dates 91 days apart give 13 weeks,
            ' and with 27 hours the label shows 351. When either date is empty this label keeps
            ' its earlier text and visibility.
            totalCtt.Text = "Total de Horas a Integralizar:    " & (DateDiff(DateInterval.Day, CDate(dtInicio.Text), CDate(dtTermino.Text)) \ 7) * horas & " hs"
            totalCtt.Visible = True
        End If
    End Function

    ''' <summary>
    ''' Recusa uma jornada semanal acima da do curso para o tipo de estágio (jorObrig / jorNaoObrig; 30
    ''' onde não há, como em verificarChoqueEstagio), conforme o Art. 10 da Lei 11.788/08.
    ''' </summary>
    Public Function JornadaSemanalPermitida(horas As Integer, idCurso As Integer, obrigatorio As Boolean, naoObrigatorio As Boolean) As Boolean
        ' obrigatorio is tested first, so it wins when both flags are True; with neither flag set
        ' the limit stays 0.
        Dim jornadaMaxima As Integer
        If obrigatorio Then
            ' Localizar_ID_na_tabela returns text, which is converted to Integer on assignment; a
            ' failed lookup returns Nothing, which converts to 0.
            jornadaMaxima = Localizar_ID_na_tabela(idCurso, "jorObrig", "cursos")
        ElseIf naoObrigatorio Then
            jornadaMaxima = Localizar_ID_na_tabela(idCurso, "jorNaoObrig", "cursos")
        End If
        ' E.g. horas 32 against the fallback of 30 fails, while exactly 30 passes, because the
        ' test below is strictly greater-than.
        If jornadaMaxima = 0 Then jornadaMaxima = 30
        If horas > jornadaMaxima Then
            MsgBox("A jornada de " & horas & " horas semanais supera a máxima de " & jornadaMaxima & " horas semanais permitida para o estágio deste curso (Art. 10 da Lei 11.788/08).", vbCritical, My.Settings.NomeSistema_MsgBox)
            Return False
        End If
        Return True
    End Function
End Module
