''' <summary>
''' Acompanhamento dos servidores APP (ValdaNo): em cima, o estado que cada servidor grava em
''' ValdaNoMonitor; embaixo, a fila ValdaNoSolicitacoes que eles atendem, filtrável pela situação.
''' A tarefa escolhida pode voltar à fila (situação 1), como a tela de geração do TXT federal faz.
''' </summary>
Public Class frmFilasAPP

    Public ConnectionStringDB2 As String = ""
    Private Abrindo As Boolean = False

    Private Sub frmFilasAPP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dgvServidores.AutoGenerateColumns = False
        DataGridView1.AutoGenerateColumns = False
        Abrindo = True
        cmbStatus.SelectedIndex = 0
        Abrindo = False
        If ConnectionStringDB2.Trim.Length <> 0 Then Carregar()
    End Sub

    ''' <summary>O código de situação escolhido no filtro ("" para todas).</summary>
    Public Shared Function CodigoStatus(ByVal TextoFiltro As String) As String
        If TextoFiltro Is Nothing OrElse TextoFiltro.IndexOf("-"c) < 1 Then Return ""
        Return TextoFiltro.Substring(0, TextoFiltro.IndexOf("-"c)).Trim
    End Function

    Private Sub Carregar()
        Try
            dgvServidores.DataSource = AcessoBanco.Consultar(ConnectionStringDB2,
                "SELECT IDServidorAPP, Status, Observacao, DataHoraAtualizacao FROM ValdaNoMonitor (NOLOCK) ORDER BY IDServidorAPP")

            Dim SQL As String = "SELECT t.IDSolicitacao, t.Tarefa, t.OrigemSolicitacao, t.Status,"
            SQL &= " Situacao = CASE WHEN t.Status = '1' THEN '1-Pendente' WHEN t.Status = '2' THEN '2-Em Andamento'"
            SQL &= " WHEN t.Status = '3' THEN '3-Com Erro' WHEN t.Status = '4' THEN '4-Sucesso'"
            SQL &= " WHEN t.Status = '8' THEN '8-Abortado' WHEN t.Status = '9' THEN '9-Cancelado' ELSE t.Status END,"
            SQL &= " t.DataHoraStatus, MsgErro = ISNULL(t.MsgErro, ''),"
            SQL &= " NomeCentralizador = (SELECT Nome FROM RFDCentralizador c WITH (NOLOCK) WHERE c.Identificacao = t.Centralizador),"
            SQL &= " NomeCaixaentrada = (SELECT Nome FROM RFDCaixaEntrada e WITH (NOLOCK) WHERE e.Centralizador = t.Centralizador AND e.Identificacao = t.CaixaEntrada)"
            SQL &= " FROM ValdaNoSolicitacoes t WITH (NOLOCK)"
            Dim Status As String = CodigoStatus(cmbStatus.Text)
            If Status.Length <> 0 Then
                SQL &= " WHERE t.Status = ?"
                SQL &= " ORDER BY t.DataHoraStatus DESC, t.IDSolicitacao DESC"
                DataGridView1.DataSource = AcessoBanco.Consultar(ConnectionStringDB2, SQL, Status)
            Else
                SQL &= " ORDER BY t.DataHoraStatus DESC, t.IDSolicitacao DESC"
                DataGridView1.DataSource = AcessoBanco.Consultar(ConnectionStringDB2, SQL)
            End If
        Catch ex As Exception
            MsgBox("Erro ao Carregar as Filas: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If ConnectionStringDB2.Trim.Length <> 0 Then Carregar()
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        If Not Abrindo AndAlso ConnectionStringDB2.Trim.Length <> 0 Then Carregar()
    End Sub

    Private Sub btnReiniciar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReiniciar.Click
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("Selecione Uma Tarefa", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim Linha As DataRowView = DirectCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        If MsgBox("Deseja Alterar a Situação da Tarefa " & Linha("IDSolicitacao").ToString & " Para 1-Pendente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Try
            AcessoBanco.Executar(ConnectionStringDB2,
                "UPDATE ValdaNoSolicitacoes SET Status = '1', MsgErro = '', DataHoraStatus = GETDATE() WHERE IDSolicitacao = ?",
                Linha("IDSolicitacao"))
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End Try
        Carregar()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
