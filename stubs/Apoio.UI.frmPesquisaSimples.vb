' Stand-in for Apoio.UI.frmPesquisaSimples, the search window of the maker's shared library, which
' is not to be had here. It lists SELECT p7 FROM p3 [WHERE p4 AND filter] [GROUP BY p10]
' [ORDER BY p5] in a grid headed by p6, filters on the p8 expressions with LIKE '%text%', and hands
' the picked row's first column to p2MetodoOrigem on p1FormOrigem, then closes.
Namespace Apoio.UI

    Public Class frmPesquisaSimples
        Inherits Form

        Public p0TituloJanelaPesquisa As String = ""
        Public p1FormOrigem As Form
        Public p2MetodoOrigem As String = ""
        Public p3Tabela As String = ""
        Public p4CriterioOpcional As String = ""
        Public p5OrdemListagem As String = ""
        Public p6Colunas As String(,)
        Public p7ColunasLista As String()
        Public p8ColunasFiltro As String()
        Public p9RetornarResultado As Boolean
        Public p10GroupBy As String = ""

        Friend WithEvents cbFiltro As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(80, 10), .Width = 200}
        Friend WithEvents txtFiltro As New TextBox With {.Location = New Point(290, 10), .Width = 300}
        Friend WithEvents dgvResultado As New DataGridView With {.Location = New Point(10, 42), .Size = New Size(680, 340), .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

        Public Sub New()
            ClientSize = New Size(700, 392)
            StartPosition = FormStartPosition.CenterParent
            KeyPreview = True
            Controls.AddRange(New Control() {New Label With {.Text = "Filtrar por:", .Location = New Point(10, 13), .AutoSize = True}, cbFiltro, txtFiltro, dgvResultado})
        End Sub

        Private Sub frmPesquisaSimples_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            Text = p0TituloJanelaPesquisa
            ' A filter's caption is that of the listed column whose expression begins with it.
            For Each filtro As String In p8ColunasFiltro
                Dim legenda As String = filtro
                For i As Integer = 0 To p7ColunasLista.Length - 1
                    If p7ColunasLista(i).StartsWith(filtro) Then legenda = p6Colunas(i, 0) : Exit For
                Next
                cbFiltro.Items.Add(legenda)
            Next
            If cbFiltro.Items.Count > 0 Then cbFiltro.SelectedIndex = 0
            Listar()
        End Sub

        Private Sub Listar()
            Dim criterios As New List(Of String)
            If p4CriterioOpcional <> "" Then criterios.Add("(" & p4CriterioOpcional & ")")
            If txtFiltro.Text <> "" AndAlso cbFiltro.SelectedIndex >= 0 Then criterios.Add(p8ColunasFiltro(cbFiltro.SelectedIndex) & " LIKE @p0")

            Dim strSQL As String = "SELECT " & String.Join(", ", p7ColunasLista) & " FROM " & p3Tabela & " "
            If criterios.Count > 0 Then strSQL &= "WHERE " & String.Join(" AND ", criterios) & " "
            If p10GroupBy <> "" Then strSQL &= "GROUP BY " & p10GroupBy & " "
            If p5OrdemListagem <> "" Then strSQL &= "ORDER BY " & p5OrdemListagem & " "

            Try
                dgvResultado.DataSource = Modulos.classMySQL.ConsultarTabela(strSQL, "%" & txtFiltro.Text & "%")
            Catch ex As Exception
                MsgBox("Erro ao pesquisar:" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            For i As Integer = 0 To Math.Min(dgvResultado.Columns.Count, p6Colunas.GetLength(0)) - 1
                dgvResultado.Columns(i).HeaderText = p6Colunas(i, 0)
                Select Case p6Colunas(i, 1)
                    Case "D" : dgvResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Case "C" : dgvResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    Case Else : dgvResultado.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
            Next
        End Sub

        Private Sub Filtrar(ByVal sender As Object, ByVal e As EventArgs) Handles txtFiltro.TextChanged, cbFiltro.SelectedIndexChanged
            If IsHandleCreated Then Listar()
        End Sub

        ''' <summary>
        ''' Hands the first column of the current row to the caller's method, then closes.
        ''' </summary>
        Private Sub Escolher()
            If dgvResultado.CurrentRow Is Nothing Then Exit Sub
            If p9RetornarResultado Then
                CallByName(p1FormOrigem, p2MetodoOrigem, CallType.Method, dgvResultado.CurrentRow.Cells(0).Value)
            End If
            Close()
        End Sub

        Private Sub dgvResultado_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvResultado.CellDoubleClick
            If e.RowIndex >= 0 Then Escolher()
        End Sub

        Private Sub frmPesquisaSimples_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                Escolher()
            End If
        End Sub

    End Class

End Namespace
