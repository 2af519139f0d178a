Imports System.ComponentModel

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
            Assert.Equal("relSaldoMedidor.rpt", relatorio.ResourceName)

            relatorio = sintetico.CreateReport()
            Assert.IsType(Of relSaldoMedidorSintetico)(relatorio)
            Assert.Same(sintetico.Site, relatorio.Site)
            Assert.NotSame(relatorio, sintetico.CreateReport())

            analitico.IsCacheable = False
            Assert.True(analitico.IsCacheable)
            Assert.False(sintetico.ShareDBLogonInfo)
            Assert.Equal(CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT, sintetico.CacheTimeOut)
            Assert.Null(analitico.GetCustomizedCacheKey(Nothing))
        End Using
    End Sub

End Class
