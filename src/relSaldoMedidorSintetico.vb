Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report class Crystal Reports generates beside relSaldoMedidorSintetico.rpt; the layout itself lives in the .rpt.
''' </summary>
Public Class relSaldoMedidorSintetico
    Inherits ReportDocument

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "relSaldoMedidorSintetico.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

End Class
