''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the screen they open
''' is still left out of the build or exists nowhere (the line above each says which). This piece stays
''' in the left-out block; once the screen builds, the handler goes back to its piece.
''' </summary>
Partial Public Class frmAppFilasTSped_Preto

    ' DataGridView1_CellDoubleClick, from frmAppFilasTSped_Preto.4.vb: opens a screen still left out: frmTurboSpedImpMovDOC
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' Only the "Intervenção (4)" status opens the bookkeeping screen. Other statuses just show
        ' the log panel.
        If cmbStatus.Text = "Intervenção (4)" Then
            If My.Settings.PermMovimento <> "S" Then
                MsgBox("Seu Usuário Não Possui Permissão Para a Funcionalidade de Escrituração dos Documentos do ZALSALIX." & vbCrLf & vbCrLf & "Funcionalidade Indisponível!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If

            Dim WorkStation As String = DataGridView1.Rows(e.RowIndex).Cells("CentralizadorPK").Value.ToString.Trim
            Dim CaixaEntrada As String = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntradaPK").Value.ToString.Trim
            Dim DataMovimento As String = DataGridView1.Rows(e.RowIndex).Cells("DataMovimento").Value.ToString.Trim
            Dim ModelodDocumento As String = DataGridView1.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString.Trim
            ' Only the first character of the operation type is passed on.
            Dim IND_OPER As String = DataGridView1.Rows(e.RowIndex).Cells("IND_OPER").Value.ToString.Trim.Substring(0, 1)

            Dim objTicketSped As New TORROREXFuncoes.TSPED


            Dim ConnectionString As String = objTicketSped.RemontarStringConexaoComCentralizador(ConnectionStringDB2, UsuarioLogin, WorkStation)

            ' An empty connection string means the centralizer was not found or is
            ' blocked/cancelled.
            If ConnectionString.Trim.Length = 0 Then
                MsgBox("Centralizador/Caixa de Entrada Não Localizado ou com Status Bloqueado/Cancelado", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            Else
                ' ConnectionStringDB must be set before the CaixaEntrada object is built and
                ' before it is handed to the form below.
                ConnectionStringDB = ConnectionString
            End If

            'começa a preparar os dados para chamar a tela de escrituração
            Dim objetoCadProd As New CadProd
            If objetoCadProd.SelectRegistro(CaixaEntrada) = False Then
                Exit Sub
            End If

            Dim FormImportarMovimentos As New frmTurboSpedImpMovDOC
            FormImportarMovimentos.WorkStation = frmGadgetMenu.lblWorkstation.Text


            FormImportarMovimentos.DefaulUsoNFEntrada = objetoCadProd.DefaulUsoNFEntrada
            FormImportarMovimentos.IndAtivSPEDFederal = objetoCadProd.IndAtivSPEDFederal

            FormImportarMovimentos.OptanteSimplesNacional = "N"
            FormImportarMovimentos.CaixaEntrada = CaixaEntrada
            FormImportarMovimentos.GCD = objetoCadProd.GCD

            'carrega dados adicionais do registro pai selecionado
            Dim objetoCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            objetoCaixaEntrada.DB.ConnectionString = ConnectionStringDB
            objetoCaixaEntrada.Identificacao = FormImportarMovimentos.CaixaEntrada

            If objetoCaixaEntrada.SelectRegistro() = False Then
                Exit Sub
            End If
            FormImportarMovimentos.RegimeTributario = objetoCadProd.RegimeTributario
            FormImportarMovimentos.NomeCaixaEntrada = objetoCadProd.NomeCaixaEntrada
            FormImportarMovimentos.NomeRegraConversaoICMS = objetoCadProd.NomeRegraConversaoICMS
            FormImportarMovimentos.NomeRegraConversaoIPI = objetoCadProd.NomeRegraConversaoIPI
            FormImportarMovimentos.CodContribuicaoDefault = objetoCadProd.CodContribuicao
            FormImportarMovimentos.MinhaCaixaEntradaBaseRelacionaProduto = objetoCadProd.CaixaEntradaBaseRelacionaProduto

            FormImportarMovimentos.MySettingsUsuarioLogin = UsuarioLogin
            FormImportarMovimentos.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            FormImportarMovimentos.ConnectionStringSPED = ConnectionStringSPED
            FormImportarMovimentos.TSPED = "S"
            FormImportarMovimentos.INV = INV
            FormImportarMovimentos.WSProducaoPRD = WSProducaoPRD


            FormImportarMovimentos.COD_AJ_APUR = objetoCaixaEntrada.COD_AJ_APUR_11
            FormImportarMovimentos.COD_AJ_APUR_ENTRADA = objetoCaixaEntrada.COD_AJ_APUR_12
            FormImportarMovimentos.COD_AJ_APUR_13 = objetoCaixaEntrada.COD_AJ_APUR_13
            FormImportarMovimentos.IndAtiv = objetoCaixaEntrada.IndAtiv
            FormImportarMovimentos.UF = objetoCaixaEntrada.UF
            FormImportarMovimentos.COD_AJ_APUR_19 = objetoCaixaEntrada.COD_AJ_APUR_19
            FormImportarMovimentos.PRD = PRD
            FormImportarMovimentos.COD_AJ_APUR_36 = objetoCaixaEntrada.COD_AJ_APUR_36
            FormImportarMovimentos.COD_AJ_APUR_37 = objetoCaixaEntrada.COD_AJ_APUR_37
            FormImportarMovimentos.WSProducaoPRD = WSProducaoPRD

            ' CDate parses the grid text with the current culture.
            FormImportarMovimentos.TicketDataMovimento = CDate(DataMovimento)
            FormImportarMovimentos.TicketModeloDocumento = ModelodDocumento
            FormImportarMovimentos.TicketIND_OPER = IND_OPER
            FormImportarMovimentos.TicketCaptionTela = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntrada").Value.ToString.Trim

            ' The screen is modal, so the grid is reloaded only after it closes.
            FormImportarMovimentos.ShowDialog()

            btnRefresh_Click(sender, e)
        Else
            grpLOG.Visible = True
        End If

    End Sub
End Class
