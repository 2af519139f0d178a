''' <summary>
''' Holds shared settings and helpers: fixed credentials, a system name, a word-capitalising
''' routine, proxy settings read from the current user's registry under a key built from
''' nomeSistema, and two MySQL probes run through Modulos.classMySQL.Consultar.
''' </summary>
Module modLocal

    Public senha_admin               As String = "<senha_admin>"
    ''' <summary>
    ''' Evaluated once when the module initialises, so it carries the year of that moment plus a
    ''' trailing asterisk.
    ''' </summary>
    Public senha_nss                 As String = "<prefixo_senha_nss>" & Now.Year & "*"
    Public intIdEmpresa              As Integer

    Public nomeSistema As String = "Medição .NET"

#Region "Funções"

    ''' <summary>
    ''' Words over two letters get a capital first letter, two-letter words are lowered unless they
    ''' end in a dot, and single letters are raised. Example: "JOAO DA SILVA" gives "Joao da Silva",
    ''' and "J." stays "J.".
    ''' </summary>
    Function AjustarString(ByVal entrada As String) As String

        Dim strPalavra As String = ""
        Dim strResultado As String = ""
        Dim i As Integer = 0

        For i = 1 To entrada.Length

            'Separar palavras
            While Mid(entrada, i, 1) <> " " And i <= entrada.Length
                strPalavra &= Mid(entrada, i, 1)
                i = i + 1
            End While

            'Troca caracteres
            If strPalavra.Length > 0 Then
                If strPalavra.Length > 2 Then
                    strPalavra = UCase(Mid(strPalavra, 1, 1)) & LCase(Mid(strPalavra, 2))
                ElseIf strPalavra.Length = 2 Then
                    If Mid(strPalavra, 2, 1) = "." Then
                        strPalavra = UCase(strPalavra)
                    Else
                        strPalavra = LCase(strPalavra)
                    End If
                ElseIf strPalavra.Length = 1 Then
                    strPalavra = UCase(strPalavra)
                Else
                    strPalavra = LCase(strPalavra)
                End If
            End If


            ' No space follows the last word, so the result has no trailing space.
            If i < entrada.Length Then
                'Adiciona palavra
                strResultado &= strPalavra & " "
            Else
                'última palavra
                strResultado &= strPalavra
            End If

            strPalavra = ""

        Next i

        Return strResultado

    End Function
#End Region

    Function GetProxyStatus() As Boolean
        ' A missing value falls back to "0", which converts to False.
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyAtivo", "0")
    End Function

    Function GetProxyHost() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyHostname", "")

    End Function

    Function GetProxyPort() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyPort", "")
    End Function

    Function GetProxyUser() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyUsername", "")
    End Function

    Function GetProxyPass() As String
        ' The registry value goes through Crypt before it is returned.
        Return Modulos.classPrincipal.Crypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & nomeSistema & "\Proxy", "ProxyPassword", ""))
    End Function

    Function GetIdSistema(ByVal pPrefixoTabelas As String) As Integer

        Dim strSql As String = ""
        Dim rs As New ADODB.Recordset

        'Monta consulta principal
        strSql = "SELECT `id` "
        strSql &= "FROM `nss`.`sistemas` "
        ' Backslashes and single quotes are doubled to keep the prefix inside the MySQL string
        ' literal.
        strSql &= "WHERE `prefixo_tabelas` = '" & Replace(Replace(pPrefixoTabelas, "\", "\\"), "'", "''") & "' "

        ' Returns 0 both when no row matches and when the query fails.
        If Modulos.classMySQL.Consultar(strSql, rs, True, True) Then
            If rs.RecordCount > 0 Then
                Return rs.Fields("id").Value
            Else
                Return 0
            End If
        Else
            Return 0
        End If

    End Function

    Function IsIntegracaoOk(ByVal pDatabase As String, ByVal pTabela As String) As Boolean

        Dim rs As New ADODB.Recordset
        Dim strSql As String = ""

        strSql = "SELECT * "
        strSql &= "FROM `" & Replace(pDatabase, "`", "``") & "`.`" & Replace(pTabela, "`", "``") & "` "
        ' Fetching one row is enough, because a successful query returns True even when the table
        ' is empty.
        strSql &= "LIMIT 1 "

        'Se Select Ok então
        If Modulos.classMySQL.Consultar(strSql, rs, False, True) Then
            Return True
        Else
            Return False
        End If

    End Function

End Module
