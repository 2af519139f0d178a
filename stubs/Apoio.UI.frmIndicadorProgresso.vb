' Stand-in for Apoio.UI.frmIndicadorProgresso, a window of the maker's shared library, which is not
' to be had here: a small progress window with a heading, two lines of text and a bar.
Namespace Apoio.UI

    Public Class frmIndicadorProgresso
        Inherits Form

        Private ReadOnly lbTitulo As New Label With {.Dock = DockStyle.Top, .Height = 24, .Font = New Font("Segoe UI", 10.0!, FontStyle.Bold)}
        Private ReadOnly lbTexto1 As New Label With {.Dock = DockStyle.Top, .Height = 20}
        Private ReadOnly lbTexto2 As New Label With {.Dock = DockStyle.Top, .Height = 20}
        Private ReadOnly pbProgresso As New ProgressBar With {.Dock = DockStyle.Top, .Height = 22, .Step = 1}

        Public Sub New()
            Text = "Aguarde..."
            FormBorderStyle = FormBorderStyle.FixedDialog
            ControlBox = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(360, 100)
            Padding = New Padding(8)
            Controls.AddRange(New Control() {pbProgresso, lbTexto2, lbTexto1, lbTitulo})
        End Sub

        Public Sub SetText(ByVal pTexto As String)
            lbTitulo.Text = pTexto
            Refresh()
        End Sub

        Public Sub SetTextLabel1(ByVal pTexto As String)
            lbTexto1.Text = pTexto
            lbTexto1.Refresh()
        End Sub

        Public Sub SetTextLabel2(ByVal pTexto As String)
            lbTexto2.Text = pTexto
            lbTexto2.Refresh()
        End Sub

        Public Sub SetProgressBarValues(ByVal pMinimo As Integer, ByVal pMaximo As Integer, ByVal pValor As Integer)
            pbProgresso.Minimum = pMinimo
            pbProgresso.Maximum = pMaximo
            pbProgresso.Value = pValor
        End Sub

        Public Sub PerformStep()
            pbProgresso.PerformStep()
        End Sub

    End Class

End Namespace
