' Stand-in for Modulos.classPrincipal, part of the maker's shared library, which is not to be had
' here: the shared state that the start sets (user, database, message title) and the helpers that
' the screens call, each doing its work on the shared connection of classMySQL.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Namespace Modulos

    Public Class classPrincipal

        Public Class classUsuario
            Public id As Integer
            Public login As String = ""
        End Class

        Public Shared usuario As New classUsuario
        Public Shared strBD_Medicao As String = ""
        Public Shared strTituloMensagem As String = ""

        ''' <summary>
        ''' The number in SQL's form, 1.5 whatever the culture.
        ''' </summary>
        Public Shared Function SetDoubleMySql(ByVal pValor As Double) As String
            Return pValor.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Backslash and quote escaped for a MySQL literal, quoted when pComAspas is True.
        ''' </summary>
        Public Shared Function SetStringMySql(ByVal pTexto As String, ByVal pComAspas As Boolean) As String
            Dim texto As String = Replace(Replace(pTexto & "", "\", "\\"), "'", "\'")
            Return If(pComAspas, "'" & texto & "'", texto)
        End Function

        ''' <summary>
        ''' KeyPress filter: digits and control keys pass, any other key is swallowed. The Boolean is
        ''' not used by this stand-in; every caller passes False.
        ''' </summary>
        Public Shared Sub SomenteInteger(ByRef KeyChar As Char, ByVal pCaixa As Object, ByVal pReservado As Boolean)
            If Not Char.IsDigit(KeyChar) AndAlso Not Char.IsControl(KeyChar) Then KeyChar = Chr(0)
        End Sub

        ''' <summary>
        ''' As SomenteInteger, and one decimal separator of the current culture.
        ''' </summary>
        Public Shared Sub SomenteDouble(ByRef KeyChar As Char, ByVal pCaixa As Object, ByVal pReservado As Boolean)
            Dim separador As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            If KeyChar.ToString = separador AndAlso Not CStr(pCaixa.Text).Contains(separador) Then Exit Sub
            SomenteInteger(KeyChar, pCaixa, pReservado)
        End Sub

        ''' <summary>
        ''' The id that the last INSERT on the shared connection gave.
        ''' </summary>
        Public Shared Function GetLastInsertID(ByVal pTabela As String) As Long
            Return CLng(classMySQL.ConsultarTabela("SELECT LAST_INSERT_ID()").Rows(0)(0))
        End Function

        ''' <summary>
        ''' One audit row: table, record id, operation (I, U or O), user, time and four texts.
        ''' </summary>
        Public Shared Sub SalvarAuditoria(ByVal pTabela As String, ByVal pIdRegistro As Integer, ByVal pOperacao As String, ByVal pTexto1 As String, ByVal pTexto2 As String, ByVal pTexto3 As String, ByVal pTexto4 As String)
            Dim sql As String = "INSERT INTO `auditoria` (`tabela`, `id_registro`, `operacao`, `id_usuario`, `data_hora`, `texto1`, `texto2`, `texto3`, `texto4`) "
            sql &= "VALUES (@p0, @p1, @p2, @p3, NOW(), @p4, @p5, @p6, @p7)"
            Using cmd = classMySQL.Comando(sql, {pTabela, pIdRegistro, pOperacao, usuario.id, pTexto1, pTexto2, pTexto3, pTexto4})
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Shared Function NomeTabela(ByVal pTabela As String, ByVal pBanco As String) As String
            Return If(pBanco = "", pTabela, "`" & pBanco & "`." & pTabela)
        End Function

        ''' <summary>
        ''' The field of the first row that matches pCriterio, else pPadrao.
        ''' </summary>
        Public Shared Function GetValorCampoTabela(ByVal pCampo As String, ByVal pTabela As String, ByVal pCriterio As String, ByVal pPadrao As Object, ByVal pReservado As Boolean, ByVal pBanco As String) As Object
            Dim tabela As DataTable = classMySQL.ConsultarTabela("SELECT " & pCampo & " FROM " & NomeTabela(pTabela, pBanco) & " WHERE " & pCriterio & " LIMIT 1")
            If tabela.Rows.Count = 0 OrElse IsDBNull(tabela.Rows(0)(0)) Then Return pPadrao
            Return tabela.Rows(0)(0)
        End Function

        ''' <summary>
        ''' True when a row of pTabela matches pCriterio.
        ''' </summary>
        Public Shared Function VerificaRegistroTabela(ByVal pCampos As String, ByVal pTabela As String, ByVal pCriterio As String) As Boolean
            Return classMySQL.ConsultarTabela("SELECT " & pCampos & " FROM " & pTabela & " WHERE " & pCriterio & " LIMIT 1").Rows.Count > 0
        End Function

        ''' <summary>
        ''' The value of the setting pNome in `configuracoes`, else pPadrao.
        ''' </summary>
        Public Shared Function GetConfig(ByVal pNome As String, ByVal pPadrao As String, ByVal pReservado1 As String, ByVal pReservado2 As String) As String
            Dim tabela As DataTable = classMySQL.ConsultarTabela("SELECT `valor` FROM `configuracoes` WHERE `nome` = @p0", pNome)
            If tabela.Rows.Count = 0 OrElse IsDBNull(tabela.Rows(0)(0)) Then Return pPadrao
            Return tabela.Rows(0)(0).ToString
        End Function

        ''' <summary>
        ''' Writes the setting pNome into `configuracoes`, creating its row when it is missing.
        ''' </summary>
        Public Shared Sub SetConfig(ByVal pNome As String, ByVal pTipo As String, ByVal pValor As String, ByVal pPadrao As String, ByVal pDescricao As String, ByVal pReservado1 As Integer, ByVal pReservado2 As String, ByVal pReservado3 As String)
            Dim sql As String = "INSERT INTO `configuracoes` (`nome`, `tipo`, `valor`, `padrao`, `descricao`) VALUES (@p0, @p1, @p2, @p3, @p4) "
            sql &= "ON DUPLICATE KEY UPDATE `tipo` = @p1, `valor` = @p2, `padrao` = @p3, `descricao` = @p4"
            Using cmd = classMySQL.Comando(sql, {pNome, pTipo, pValor, pPadrao, pDescricao})
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' The folder of tnsnames.ora: TNS_ADMIN, else the Oracle registry key, else "".
        ''' </summary>
        Public Shared Function GetTNSNAMESORACaminho() As String
            Dim caminho As String = Environment.GetEnvironmentVariable("TNS_ADMIN")
            If String.IsNullOrEmpty(caminho) Then caminho = Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\ORACLE", "TNS_ADMIN", "")
            Return caminho & ""
        End Function

        ''' <summary>
        ''' The service names defined in tnsnames.ora, empty when there is no file.
        ''' </summary>
        Public Function LoadTNSNames() As List(Of String)
            Dim servicos As New List(Of String)
            Dim arquivo As String = Path.Combine(GetTNSNAMESORACaminho(), "tnsnames.ora")
            If Not File.Exists(arquivo) Then Return servicos
            For Each linha As String In File.ReadAllLines(arquivo)
                ' A service starts at the beginning of a line: NOME = (DESCRIPTION ...
                Dim m As Match = Regex.Match(linha, "^([A-Za-z][\w.\-]*)\s*=")
                If m.Success Then servicos.Add(m.Groups(1).Value)
            Next
            Return servicos
        End Function

        ''' <summary>
        ''' The installed Oracle ODBC driver's name, "" when there is none. The Boolean is not used
        ''' by this stand-in.
        ''' </summary>
        Public Shared Function GetOracleDriver(ByVal pReservado As Boolean) As String
            Using chave As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBCINST.INI\ODBC Drivers")
                If chave IsNot Nothing Then
                    For Each nome As String In chave.GetValueNames()
                        If nome.IndexOf("Oracle", StringComparison.OrdinalIgnoreCase) >= 0 Then Return nome
                    Next
                End If
            End Using
            Return ""
        End Function

        ''' <summary>
        ''' The symmetric cipher of stored passwords: each printable character is turned half way
        ''' round the printable range (ROT47), so Crypt(Crypt(x)) = x. Nothing or "" gives "".
        ''' </summary>
        Public Shared Function Crypt(ByVal pTexto As String) As String
            If String.IsNullOrEmpty(pTexto) Then Return ""
            Dim letras() As Char = pTexto.ToCharArray
            For i As Integer = 0 To letras.Length - 1
                Dim c As Integer = AscW(letras(i))
                If c >= 33 AndAlso c <= 126 Then letras(i) = ChrW(33 + (c - 33 + 47) Mod 94)
            Next
            Return New String(letras)
        End Function

    End Class

End Namespace
