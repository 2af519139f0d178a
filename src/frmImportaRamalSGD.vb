' On load, the form makes sure the configuration entries for the GD user and password exist and
' shows them, then fills the Oracle connection fields: driver, tnsnames folder and a service list
' that prefers an entry containing the company's sigla. The button reads every consumidor_lt row
' in NOX, NOY order. It converts each row's cable attributes into ids from the prodist_cabo_*
' tables in the strBD_Medicao database, rewrites its phase letters into a fixed order and tracks a
' coordinate pair across rows. Both load steps read the sigla independently from the empresa
' table.
Imports Apoio.UI
Imports Modulos
Imports Modulos.classPrincipal
Imports ADODB

Public Class frmImportaRamalSGD

    Private Sub frmImportaRamalSGD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Me.Owner must be set when the form is shown, otherwise reading its Icon raises a
        ' NullReferenceException.
        Icon = Me.Owner.Icon

        'verifica a existencia das configurações para conexão com o user sgd
        CriaConfiguracaoUserSgd()

        'busca dados para conexao com o oracle
        CarregaDadosConexaoOracle()
    End Sub

#Region "procedimentos"
    Private Sub CarregaDadosConexaoOracle()
        Dim strSiglaBase As String = GetValorCampoTabela("sigla", "empresa", "id_empresa=" & modLocal.intIdEmpresa, "nss", True, "")
        ' The nested defaults try CurrentControlSet, then ControlSet001, then ControlSet002, and
        ' fall back to an empty string.
        Dim strOracleHome As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager\Environment", "ORACLE_HOME", My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\ControlSet001\Control\Session Manager\Environment", "ORACLE_HOME", My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\ControlSet002\Control\Session Manager\Environment", "ORACLE_HOME", "")))
        Dim strOracleDriver As String = GetOracleDriver(True)

        Try
            txtDrive.Text = strOracleDriver
            txtTnsNames.Text = GetTNSNAMESORACaminho()
            If txtTnsNames.Text = "" Then
                ' When no tnsnames path is found, the ORACLE_HOME network folder is used. For
                ' example, C:\ora gives C:\ora\NETWORK\ADMIN.
                txtTnsNames.Text = strOracleHome & "\NETWORK\ADMIN"
            End If

            cmbServico.DataSource = New classPrincipal().LoadTNSNames()

            With cmbServico
                ' The loop never exits early, so the last matching service wins. With items
                ' abc_prod and abc_test and sigla ABC, index 1 is selected. The status strip ends
                ' up showing the last item scanned.
                For i As Integer = 0 To .Items.Count - 1
                    tssInformacao.Text = .Items(i).ToString.ToLower
                    If InStr(.Items(i).ToString.ToLower, strSiglaBase.ToLower) > 0 Then
                        .SelectedIndex = i
                    End If
                Next

                ' With an empty list, setting index 0 throws, and the catch below reports the
                ' message.
                If .SelectedIndex = -1 Then
                    .SelectedIndex = 0
                End If
            End With
        Catch ex As Exception
            ' Failures are only shown in the status strip, so fields set before the error keep
            ' their values.
            tssInformacao.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Each setting is created with its default only when no configuracoes row with that name
    ''' exists, then read back through GetConfig. The default user is the lowercase sigla plus
    ''' flx_sgd, so sigla ABC gives abcflx_sgd.
    ''' </summary>
    Private Sub CriaConfiguracaoUserSgd()
        Dim conf_user As String = ""
        Dim conf_pass As String = ""

        Dim strSiglaBase As String = GetValorCampoTabela("sigla", "empresa", "id_empresa=" & modLocal.intIdEmpresa, "nss", True, "")

        If VerificaRegistroTabela("*", "configuracoes", "nome='integracao.gd.user'") Then
            conf_user = GetConfig("integracao.gd.user", strSiglaBase.ToLower & "flx_sgd", "", "")
        Else
            SetConfig("integracao.gd.user", "String", strSiglaBase.ToLower & "flx_sgd", strSiglaBase.ToLower & "flx_sgd", "Usuário conexão GD", 0, "", "")
            conf_user = GetConfig("integracao.gd.user", strSiglaBase.ToLower & "flx_sgd", "", "")
        End If

        ' The password follows the same check, create and read sequence as the user.
        If VerificaRegistroTabela("*", "configuracoes", "nome='integracao.gd.pass'") Then
            conf_pass = GetConfig("integracao.gd.pass", "<SENHA>", "", "")
        Else
            SetConfig("integracao.gd.pass", "String", "<SENHA>", "<SENHA>", "Senha conexão GD", 0, "", "")
            conf_pass = GetConfig("integracao.gd.pass", "<SENHA>", "", "")
        End If

        txtUser.Text = conf_user
        txtPass.Text = conf_pass
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so text can sit inside a quoted SQL literal. For
    ''' example, O'B\x becomes O''B\\x. Backslashes are replaced first so the added quotes are not
    ''' affected.
    ''' </summary>
    Private Function EscapaSql(ByVal valor As String) As String
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

#End Region


    Private Sub btnCarregaDadosOracle_Click(sender As Object, e As EventArgs) Handles btnCarregaDadosOracle.Click


        'variavels auxiliares
        Dim auListaFases() As String = {"A", "AB", "AC", "AN", "ABN", "ACN", "ABC", "ABCN", "B", "BC", "BN", "BCN", "C", "CN", "N"}
        Dim Conta As String = ""
        Dim BITOLA As String = ""
        Dim MATERIAL As String = ""
        Dim ISOLACAO As String = ""
        Dim FORMACAO As String = ""
        Dim ESTRUTURA As String = ""
        Dim COMPRIMENTO As Double = 0
        Dim FASE As String = ""
        Dim auFASES As String = ""
        Dim Query As String = ""

        Dim rsSql As New Recordset
        Dim id_gis_bitola As Integer = 0
        Dim id_gis_formacao As Integer = 0
        Dim id_gis_isolacao As Integer = 0
        Dim id_gis_geometria As Integer = 0
        Dim id_gis_material As Integer = 0

        Dim rNOX As Double = 0
        Dim rNOY As Double = 0
        Dim rNOXorig As Double = 0
        Dim rNOYorig As Double = 0

        ' Sorting by NOX, then NOY, places rows that share coordinates next to each other, which
        ' the coordinate tracking at the end of the loop relies on.
        Query = "SELECT * FROM consumidor_lt " & _
                "ORDER BY NOX ASC, NOY ASC "
        If classMySQL.Consultar(Query, rsSql, True, True) Then
            With rsSql
                If .State = ObjectStateEnum.adStateOpen Then
                    ' Rows are processed only when the query succeeded, the recordset is open and
                    ' it has at least one row.
                    If .RecordCount > 0 Then
                        Do While Not .EOF
                            ' DBNull values are turned into 0 or an empty string, so later steps
                            ' never see DBNull.
                            rNOX = IIf(IsDBNull(.Fields("NOX").Value), 0, .Fields("NOX").Value)
                            rNOY = IIf(IsDBNull(.Fields("NOY").Value), 0, .Fields("NOY").Value)

                            Conta = IIf(IsDBNull(.Fields("CONTA").Value), "", .Fields("CONTA").Value)
                            BITOLA = IIf(IsDBNull(.Fields("BITOLA_RS").Value), "", .Fields("BITOLA_RS").Value)
                            MATERIAL = IIf(IsDBNull(.Fields("MATERIAL_RS").Value), "", .Fields("MATERIAL_RS").Value)
                            ISOLACAO = IIf(IsDBNull(.Fields("ISOLACAO_RS").Value), "", .Fields("ISOLACAO_RS").Value)
                            FORMACAO = IIf(IsDBNull(.Fields("FORMACAO_RS").Value), "", .Fields("FORMACAO_RS").Value)
                            ESTRUTURA = IIf(IsDBNull(.Fields("ESTRUTURA_RS").Value), "", .Fields("ESTRUTURA_RS").Value)
                            FASE = Trim(IIf(IsDBNull(.Fields("FASES_RS").Value), "", .Fields("FASES_RS").Value))
                            COMPRIMENTO = IIf(IsDBNull(.Fields("COMPRIMENTO_RS").Value), 0, .Fields("COMPRIMENTO_RS").Value)

                            ' A non-blank attribute is looked up by id_gis in its prodist_cabo_*
                            ' table after escaping. A blank attribute is given id 1 without a
                            ' lookup.
                            If BITOLA.Trim <> "" Then
                                id_gis_bitola = GetValorCampoTabela("id", strBD_Medicao & ".prodist_cabo_bitola", "id_gis='" & EscapaSql(BITOLA) & "'", 1, True, "")
                            Else
                                id_gis_bitola = 1
                            End If
                            If MATERIAL.Trim <> "" Then
                                id_gis_material = GetValorCampoTabela("id", strBD_Medicao & ".prodist_cabo_material", "id_gis='" & EscapaSql(MATERIAL) & "'", 1, True, "")
                            Else
                                id_gis_material = 1
                            End If
                            If ISOLACAO.Trim <> "" Then
                                id_gis_isolacao = GetValorCampoTabela("id", strBD_Medicao & ".prodist_cabo_isolacao", "id_gis='" & EscapaSql(ISOLACAO) & "'", 1, True, "")
                            Else
                                id_gis_isolacao = 1
                            End If
                            If FORMACAO.Trim <> "" Then
                                id_gis_formacao = GetValorCampoTabela("id", strBD_Medicao & ".prodist_cabo_formacao", "id_gis='" & EscapaSql(FORMACAO) & "'", 1, True, "")
                            Else
                                id_gis_formacao = 1
                            End If
                            If ESTRUTURA.Trim <> "" Then
                                id_gis_geometria = GetValorCampoTabela("id", strBD_Medicao & ".prodist_cabo_geometria", "id_gis='" & EscapaSql(ESTRUTURA) & "'", 1, True, "")
                            Else
                                id_gis_geometria = 1
                            End If

                            ' Reset for each row, so phases from the previous row never carry
                            ' over.
                            auFASES = ""

                            ' Rebuilds the phase string in the fixed order A, B, C, N, keeping
                            ' each letter once and dropping other characters. For example, NCA
                            ' becomes ACN and AAN becomes AN.
                            For i As Integer = 1 To 4
                                If i = 1 And InStr(FASE, "A") > 0 Then
                                    auFASES = auFASES & "A"
                                ElseIf i = 2 And InStr(FASE, "B") > 0 Then
                                    auFASES = auFASES & "B"
                                ElseIf i = 3 And InStr(FASE, "C") > 0 Then
                                    auFASES = auFASES & "C"
                                ElseIf i = 4 And InStr(FASE, "N") > 0 Then
                                    auFASES = auFASES & "N"
                                End If
                            Next

                            FASE = auFASES

                            ' The stored pair changes only when both coordinates differ from it.
                            ' Starting from (10,20), a row at (10,30) leaves it unchanged, while a
                            ' row at (11,30) replaces it. The pair starts at (0,0).
                            If rNOX <> rNOXorig And rNOY <> rNOYorig Then
                                rNOXorig = IIf(IsDBNull(.Fields("NOX").Value), 0, .Fields("NOX").Value)
                                rNOYorig = IIf(IsDBNull(.Fields("NOY").Value), 0, .Fields("NOY").Value)
                            End If

                            ' Without this call the loop would never reach EOF.
                            .MoveNext()
                        Loop
                    End If
                End If
            End With
        End If
    End Sub

End Class
