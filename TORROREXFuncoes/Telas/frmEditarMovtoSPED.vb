''' <summary>
''' Movimentação dos documentos escriturados no SPED (Buffer_C100, com seus itens) de uma
''' competência para outra: lista os documentos da caixa de entrada na competência, e os
''' escolhidos passam, com todas as suas linhas, para a competência de destino; cada documento
''' movido fica no LOG (Buffer_C100_LogAlteracao). Com SomenteSaida só as saídas aparecem e podem
''' ser movidas.
''' </summary>
Public Class frmEditarMovtoSPED

    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public MySettingsEstaServidorHistorico As String = "N"
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsTrocarStatusNFE As String = ""
    Public SomenteSaida As Boolean = False

    Private Shared ReadOnly ChaveDocumento() As String = {"CaixaEntrada", "Ano", "Mes", "IND_OPER", "IND_EMIT", "COD_PART", "COD_MOD", "COD_SIT", "SER", "NUM_DOC"}

    ''' <summary>
    ''' A consulta dos documentos (um por chave do C100) da competência; IndOper "0" ou "1" limita
    ''' a entradas ou saídas, e SomenteSaida sempre limita às saídas.
    ''' </summary>
    Public Function MontaConsulta(ByVal Ano As String, ByVal Mes As String, ByVal IndOper As String, ByVal Numero As String, ByVal Valores As List(Of Object)) As String
        Valores.Clear()
        Dim SQL As String = "SELECT " & String.Join(", ", ChaveDocumento) & ", CHV_NFE = MAX(CHV_NFE), DT_DOC = MAX(DT_DOC), VL_DOC = MAX(VL_DOC), Status = MAX(Status)" &
                            " FROM Buffer_C100 (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ?"
        Valores.Add(CaixaEntrada.Trim) : Valores.Add(Ano) : Valores.Add(Mes)
        If SomenteSaida Then IndOper = "1"
        If IndOper = "0" OrElse IndOper = "1" Then
            SQL &= " AND IND_OPER = ?"
            Valores.Add(IndOper)
        End If
        If If(Numero, "").Trim.Length <> 0 Then
            SQL &= " AND NUM_DOC = ?"
            Valores.Add(Numero.Trim)
        End If
        Return SQL & " GROUP BY " & String.Join(", ", ChaveDocumento) & " ORDER BY IND_OPER, NUM_DOC"
    End Function

    ''' <summary>O que impede mover da competência atual para a nova ("" quando nada impede).</summary>
    Public Shared Function ConsistenciaMovimentacao(ByVal Ano As String, ByVal Mes As String, ByVal AnoNovo As String, ByVal MesNovo As String) As String
        If Not CompetenciaValida(AnoNovo, MesNovo) Then Return "Competência de Destino Inválida"
        If Val(AnoNovo) = Val(Ano) AndAlso Val(MesNovo) = Val(Mes) Then Return "A Competência de Destino é a Mesma dos Documentos"
        Return ""
    End Function

    Private Shared Function CompetenciaValida(ByVal Ano As String, ByVal Mes As String) As Boolean
        Return If(Ano, "").Trim.Length = 4 AndAlso Val(Ano) >= 2000 AndAlso Val(Mes) >= 1 AndAlso Val(Mes) <= 12
    End Function

    Private Sub frmEditarMovtoSPED_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtAno.Text = If(MySettingsExercicioEscolhido.Trim.Length = 4, MySettingsExercicioEscolhido.Trim, Format(Today, "yyyy"))
        txtMes.Text = Format(Today, "MM")
        cmbTipoOperacao.SelectedIndex = If(SomenteSaida, 2, 0)
        cmbTipoOperacao.Enabled = Not SomenteSaida
        btnMover.Enabled = (MySettingsEstaServidorHistorico <> "S")
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If Not CompetenciaValida(txtAno.Text.Trim, txtMes.Text.Trim) Then
            MsgBox("Competência Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Try
            Dim Valores As New List(Of Object)
            Dim SQL As String = MontaConsulta(txtAno.Text.Trim, Format(Val(txtMes.Text), "00"), Mid(cmbTipoOperacao.Text, 1, 1), txtNumero.Text, Valores)
            DataGridView1.DataSource = AcessoBanco.Consultar(ConnectionStringSPED, SQL, Valores.ToArray)
        Catch ex As Exception
            MsgBox("Erro ao Consultar os Documentos: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnMover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMover.Click
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Selecione os Documentos a Mover", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim AnoNovo As String = txtAnoNovo.Text.Trim
        Dim MesNovo As String = Format(Val(txtMesNovo.Text), "00")
        Dim Primeiro As DataRowView = DirectCast(DataGridView1.SelectedRows(0).DataBoundItem, DataRowView)
        Dim Erro As String = ConsistenciaMovimentacao(Primeiro("Ano").ToString.Trim, Primeiro("Mes").ToString.Trim, AnoNovo, MesNovo)
        If Erro.Length <> 0 Then
            MsgBox(Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Mover " & DataGridView1.SelectedRows.Count & " Documento(s) Para a Competência " & MesNovo & "/" & AnoNovo & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim Comandos As New List(Of ManutencaoTabela.Comando)
        For Each Linha As DataGridViewRow In DataGridView1.SelectedRows
            Dim Documento As DataRowView = DirectCast(Linha.DataBoundItem, DataRowView)
            Dim Mover As New ManutencaoTabela.Comando
            Mover.SQL = "UPDATE Buffer_C100 SET Ano = ?, Mes = ? WHERE " & String.Join(" AND ", ChaveDocumento.Select(Function(c) c & " = ?"))
            Mover.Valores.Add(AnoNovo) : Mover.Valores.Add(MesNovo)
            For Each Chave As String In ChaveDocumento
                Mover.Valores.Add(Documento(Chave))
            Next
            Comandos.Add(Mover)
            Dim Log As New ManutencaoTabela.Comando
            Log.SQL = "INSERT INTO Buffer_C100_LogAlteracao (Usuario, DataHora, Ano, Mes, IND_OPER, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, CaixaEntrada, CamposSalvos)" &
                      " VALUES (?, GETDATE(), ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            Log.Valores.AddRange(New Object() {MySettingsUsuarioLogin.Trim, AnoNovo, MesNovo, Documento("IND_OPER"), Documento("COD_PART"), Documento("COD_MOD"),
                                              Documento("COD_SIT"), Documento("SER"), Documento("NUM_DOC"), Documento("CaixaEntrada"),
                                              "DOCUMENTO MOVIDO DA COMPETÊNCIA " & Documento("Mes").ToString.Trim & "/" & Documento("Ano").ToString.Trim & " PARA " & MesNovo & "/" & AnoNovo})
            Comandos.Add(Log)
        Next
        Try
            ManutencaoTabela.Executar(ConnectionStringSPED, Comandos)
            MsgBox("Documentos Movidos!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End Try
        btnPesquisar_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
