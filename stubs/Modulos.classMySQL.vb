' Stand-in for Modulos.classMySQL, part of the maker's shared library, which is not to be had
' here. One MariaDB connection, opened by the start, is shared by every call, as the program
' expects (GetLastInsertID reads the id of the INSERT just made on it). MySqlConnector does the work.
Imports MySqlConnector

Namespace Modulos

    Public Class classMySQL

        Private Shared conexao As MySqlConnection

        ''' <summary>
        ''' Opens the shared connection; called once by the start.
        ''' </summary>
        Public Shared Function Conectar(ByVal pStringConexao As String) As Boolean
            If conexao IsNot Nothing Then conexao.Dispose()
            conexao = New MySqlConnection(pStringConexao)
            Try
                conexao.Open()
                Return True
            Catch ex As Exception
                MsgBox("Não foi possível conectar ao banco de dados!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

        Friend Shared Function Comando(ByVal pSql As String, ByVal pValores() As Object) As MySqlCommand
            Dim cmd As New MySqlCommand(pSql, conexao)
            For i As Integer = 0 To pValores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, pValores(i))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Runs a query with its values as parameters (@p0, @p1, ...) and gives its rows.
        ''' </summary>
        Friend Shared Function ConsultarTabela(ByVal pSql As String, ByVal ParamArray pValores() As Object) As DataTable
            Dim tabela As New DataTable
            Using cmd As MySqlCommand = Comando(pSql, pValores)
                Using leitor As MySqlDataReader = cmd.ExecuteReader()
                    tabela.Load(leitor)
                End Using
            End Using
            Return tabela
        End Function

        ''' <summary>
        ''' Fills rs with the rows of the query, positioned on the first. False on an error, which is
        ''' shown in a message box when pMostrarErro is True.
        ''' </summary>
        Public Shared Function Consultar(ByVal pSql As String, ByRef rs As ADODB.Recordset, Optional ByVal pMostrarErro As Boolean = True, Optional ByVal pReservado As Boolean = True) As Boolean
            Return ConsultarComParametros(pSql, rs, pMostrarErro)
        End Function

        ''' <summary>
        ''' As Consultar, with the values of @p0, @p1, ... given apart from the SQL.
        ''' </summary>
        Public Shared Function ConsultarComParametros(ByVal pSql As String, ByRef rs As ADODB.Recordset, ByVal pMostrarErro As Boolean, ByVal ParamArray pValores() As Object) As Boolean
            Try
                If rs Is Nothing Then rs = New ADODB.Recordset
                rs.Preencher(ConsultarTabela(pSql, pValores))
                Return True
            Catch ex As Exception
                If pMostrarErro Then MsgBox("Erro ao consultar o banco de dados:" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Runs a statement; the rows it changed go into pRegistrosAfetados. False on an error, which
        ''' is shown in a message box when pMostrarErro is True.
        ''' </summary>
        Public Shared Function Executar(ByVal pSql As String, Optional ByVal pMostrarErro As Boolean = True, Optional ByVal pReservado As Boolean = True, Optional ByRef pRegistrosAfetados As Integer = 0) As Boolean
            Return ExecutarComParametros(pSql, pMostrarErro, pRegistrosAfetados)
        End Function

        ''' <summary>
        ''' As Executar, with the values of @p0, @p1, ... given apart from the SQL.
        ''' </summary>
        Public Shared Function ExecutarComParametros(ByVal pSql As String, ByVal pMostrarErro As Boolean, ByRef pRegistrosAfetados As Integer, ByVal ParamArray pValores() As Object) As Boolean
            Try
                Using cmd As MySqlCommand = Comando(pSql, pValores)
                    pRegistrosAfetados = cmd.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As Exception
                If pMostrarErro Then MsgBox("Erro ao gravar no banco de dados:" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End Function

    End Class

End Namespace
