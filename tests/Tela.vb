Imports System.Linq
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's start (connection and sign-in as the program does it) and
''' the answers to its message boxes.
''' </summary>
Public Module Tela

    Private blnIniciado As Boolean

    ''' <summary>
    ''' Connects as the start does and signs in with pLogin.
    ''' </summary>
    Public Sub Iniciar(Optional ByVal pLogin As String = "admin")
        If Not blnIniciado Then blnIniciado = frmPrincipal.Conectar()
        Assert.True(frmPrincipal.Entrar(pLogin))
    End Sub

    ''' <summary>
    ''' Runs a statement of the test's own on the shared connection.
    ''' </summary>
    Public Sub Executar(ByVal pSql As String)
        Assert.True(classMySQL.Executar(pSql, True, True, 0), pSql)
    End Sub

    Public Function Valor(ByVal pSql As String) As Object
        Dim tabela As Data.DataTable = classMySQL.ConsultarTabela(pSql)
        Return If(tabela.Rows.Count = 0, Nothing, tabela.Rows(0)(0))
    End Function

    ''' <summary>
    ''' Lets the windows handle what is waiting (Show, Load, Close).
    ''' </summary>
    Public Sub Processar()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Public Function Aberta(Of T As Form)() As T
        Processar()
        ' The last one opened, when earlier tests left others of the same type.
        Return Application.OpenForms.OfType(Of T).LastOrDefault
    End Function

    ''' <summary>
    ''' Opens the main window as the program does and clicks the menu item pItem.
    ''' </summary>
    Public Function AbrirPeloMenu(Of T As Form)(ByVal pItem As Func(Of frmPrincipal, ToolStripMenuItem)) As T
        Dim principal As New frmPrincipal
        principal.Show()
        pItem(principal).PerformClick()
        Processar()
        Return principal.OwnedForms.OfType(Of T).Last
    End Function

    ''' <summary>
    ''' Presses pTecla on pControle, as the keyboard would raise it.
    ''' </summary>
    Public Sub Tecla(ByVal pControle As Control, ByVal pTecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(pControle, {New KeyEventArgs(pTecla)})
        Processar()
    End Sub

End Module

''' <summary>
''' Answers every message box shown while it lives (Yes where it has one, else OK; No when
''' Resposta says so) and keeps their texts.
''' </summary>
Public Class Mensagens
    Implements IDisposable

    Public ReadOnly Textos As New List(Of String)
    Public Resposta As DialogResult = DialogResult.Yes
    ''' <summary>
    ''' Filled by the test to answer a dialog window (ShowDialog) when it opens.
    ''' </summary>
    Public Dialogo As Action(Of Form)
    Private ReadOnly atendidos As New List(Of Form)
    Private WithEvents tmrVigia As New Timer With {.Interval = 50}

    Public Sub New()
        tmrVigia.Start()
    End Sub

    Private Sub tmrVigia_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrVigia.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" Then
                Textos.Add(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                Dim botoes As New List(Of Button)
                For Each c As Control In f.Controls
                    If TypeOf c Is Button Then botoes.Add(c)
                Next
                Dim escolhido As Button = botoes.Find(Function(b) b.DialogResult = Resposta)
                If escolhido Is Nothing Then escolhido = botoes(0)
                escolhido.PerformClick()
                Exit For
            ElseIf f.Modal AndAlso Dialogo IsNot Nothing AndAlso Not atendidos.Contains(f) Then
                atendidos.Add(f)
                Dialogo(f)
                Exit For
            End If
        Next
    End Sub

    Public ReadOnly Property Ultima() As String
        Get
            Return If(Textos.Count = 0, "", Textos(Textos.Count - 1))
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        tmrVigia.Dispose()
    End Sub

End Class
