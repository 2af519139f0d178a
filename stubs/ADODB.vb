' Stand-in for ADODB (Microsoft ActiveX Data Objects), a COM library that does not exist under
' Mono. Only what the program calls: a Recordset filled by Modulos.classMySQL.Consultar, read row by
' row through Fields(nome).Value.
Namespace ADODB

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Field

        Private ReadOnly valor As Object

        Friend Sub New(ByVal pValor As Object)
            valor = pValor
        End Sub

        ''' <summary>
        ''' DBNull.Value for a NULL column, as ADO gives it.
        ''' </summary>
        Public ReadOnly Property Value() As Object
            Get
                Return valor
            End Get
        End Property

    End Class

    Public Class Recordset

        Private posicao As Integer = 0

        ''' <summary>
        ''' The rows behind the recordset; Nothing until Consultar fills it.
        ''' </summary>
        Friend Property Tabela() As DataTable

        Friend Sub Preencher(ByVal pTabela As DataTable)
            Tabela = pTabela
            posicao = 0
        End Sub

        Public ReadOnly Property State() As ObjectStateEnum
            Get
                Return If(Tabela Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public ReadOnly Property RecordCount() As Integer
            Get
                Return If(Tabela Is Nothing, 0, Tabela.Rows.Count)
            End Get
        End Property

        Public ReadOnly Property EOF() As Boolean
            Get
                Return posicao >= RecordCount
            End Get
        End Property

        Public Sub MoveNext()
            posicao += 1
        End Sub

        Public ReadOnly Property Fields(ByVal pNome As String) As Field
            Get
                Return New Field(Tabela.Rows(posicao)(pNome))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal pNome As String) As Field
            Get
                Return Fields(pNome)
            End Get
        End Property

    End Class

End Namespace
