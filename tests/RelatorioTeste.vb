Imports System.ComponentModel

''' <summary>
''' Checks that each cached report wrapper's CreateReport returns a fresh report of its own type,
''' carrying the wrapper's Site. Adding the wrappers to a Container gives them a Site to compare. No
''' database is used.
''' </summary>
Public Class RelatorioTeste

    <Fact>
    Public Sub CreateReportDaUmRelatorioNovoComOSiteDoComponente()
        Using container As New Container
            Dim analitico As New CachedrelSaldoMedidor
            Dim sintetico As New CachedrelSaldoMedidorSintetico
            container.Add(analitico)
            container.Add(sintetico)

            Dim relatorio = analitico.CreateReport()
            Assert.IsType(Of relSaldoMedidor)(relatorio)
            Assert.Same(analitico.Site, relatorio.Site)
            Assert.NotSame(relatorio, analitico.CreateReport())

            relatorio = sintetico.CreateReport()
            Assert.IsType(Of relSaldoMedidorSintetico)(relatorio)
            Assert.Same(sintetico.Site, relatorio.Site)
            Assert.NotSame(relatorio, sintetico.CreateReport())
        End Using
    End Sub

End Class
