Imports System.Linq
Imports System.Reflection
Imports Microsoft.Win32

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

''' <summary>
''' A test class that writes to the database: each of its tests runs in a transaction of its own on
''' the shared connection, rolled back when the test ends, so the tables hold after it what they held
''' before it.
''' </summary>
Public MustInherit Class TesteNoBanco
    Implements IDisposable

    Protected Sub New()
        Iniciar()
        Executar("START TRANSACTION")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Executar("ROLLBACK")
    End Sub

End Class

''' <summary>
''' A registry key emptied for a test; Dispose puts back the values it held, or removes what the test
''' created where it did not exist.
''' </summary>
Public Class ChaveGuardada
    Implements IDisposable

    Public ReadOnly Chave As RegistryKey
    Private ReadOnly raiz As RegistryKey
    Private ReadOnly criada As String
    Private ReadOnly valores As New Dictionary(Of String, Object)
    Private ReadOnly tipos As New Dictionary(Of String, RegistryValueKind)

    Public Sub New(ByVal pRaiz As RegistryKey, ByVal pCaminho As String)
        raiz = pRaiz
        Dim partes() As String = pCaminho.Split("\"c)
        For i As Integer = 1 To partes.Length
            Dim parcial As String = String.Join("\", partes, 0, i)
            Using existente As RegistryKey = raiz.OpenSubKey(parcial)
                If existente Is Nothing Then
                    criada = parcial
                    Exit For
                End If
            End Using
        Next
        Chave = raiz.CreateSubKey(pCaminho)
        For Each nome As String In Chave.GetValueNames
            valores(nome) = Chave.GetValue(nome, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
            tipos(nome) = Chave.GetValueKind(nome)
        Next
        Esvaziar()
    End Sub

    Public Sub Esvaziar()
        For Each nome As String In Chave.GetValueNames
            Chave.DeleteValue(nome)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Esvaziar()
        For Each nome As String In valores.Keys
            Chave.SetValue(nome, valores(nome), tipos(nome))
        Next
        Chave.Close()
        If criada IsNot Nothing Then raiz.DeleteSubKeyTree(criada)
    End Sub

End Class
