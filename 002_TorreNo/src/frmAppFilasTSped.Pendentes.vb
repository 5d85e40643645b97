''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the screen they open
''' is still left out of the build or exists nowhere (the line above each says which). This piece stays
''' in the left-out block; once the screen builds, the handler goes back to its piece.
''' </summary>
Partial Public Class frmAppFilasTSped

    ' DataGridView1_CellDoubleClick, from frmAppFilasTSped.4.vb: opens a screen still left out: frmTurboSpedImpMovDOC
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        ' A negative row index means the header was double-clicked.
        If e.RowIndex < 0 Then Exit Sub

        ' Only tickets in intervention open the bookkeeping screen. For any other status, a
        ' double-click just shows the log panel.
        If cmbStatus.Text = "Intervenção (4)" Then

            If Not My.Settings.PermMovimento = "S" Then
                MsgBox("Seu Usuário Não Possui Permissão Para a Funcionalidade de Escrituração dos Documentos do ZALSALIX." & vbCrLf & vbCrLf &
                       "Funcionalidade Indisponível!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            Dim CentralizadorPK As String = DataGridView1.Rows(e.RowIndex).Cells("CentralizadorPK").Value.ToString.Trim
            Dim CaixaEntradaPK As String = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntradaPK").Value.ToString.Trim
            Dim DataMovimento As String = DataGridView1.Rows(e.RowIndex).Cells("DataMovimento").Value.ToString.Trim
            Dim COD_MOD As String = DataGridView1.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString.Trim
            ' Only the first character of the operation type is kept. An empty cell makes
            ' Substring throw.
            Dim IND_OPER As String = DataGridView1.Rows(e.RowIndex).Cells("IND_OPER").Value.ToString.Trim.Substring(0, 1)
            Dim TSPED As New TORROREXFuncoes.TSPED

            Dim MySettingsConnectionStringCENTRALIZADOR As String = TSPED.RemontarStringConexaoComCentralizador(ConnectionStringDB2, UsuarioLogin, CentralizadorPK)
            If MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then
                MsgBox("Centralizador/Caixa de Entrada Não Localizado ou com Status Bloqueado/Cancelado", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            ' This overwrites the shared ConnectionStringDB. It must be set before CaixaEntradaWS
            ' is built from it and before the same value is handed to the child form.
            ConnectionStringDB = MySettingsConnectionStringCENTRALIZADOR

            Dim CadProdWS As New CadProd
            If Not CadProdWS.SelectRegistro(CaixaEntradaPK) Then
                Exit Sub
            End If

            Dim frm As New frmTurboSpedImpMovDOC

            frm.WorkStation = frmGadgetMenu.lblWorkstation.Text
            frm.DefaulUsoNFEntrada = CadProdWS.DefaulUsoNFEntrada
            frm.IndAtivSPEDFederal = CadProdWS.IndAtivSPEDFederal
            frm.OptanteSimplesNacional = "N"
            frm.CaixaEntrada = CaixaEntradaPK
            frm.GCD = CadProdWS.GCD

            Dim CaixaEntradaWS As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            CaixaEntradaWS.DB.ConnectionString = ConnectionStringDB
            CaixaEntradaWS.Identificacao = frm.CaixaEntrada
            If Not CaixaEntradaWS.SelectRegistro() Then
                Exit Sub
            End If

            frm.RegimeTributario = CadProdWS.RegimeTributario
            frm.NomeCaixaEntrada = CadProdWS.NomeCaixaEntrada
            frm.NomeRegraConversaoICMS = CadProdWS.NomeRegraConversaoICMS
            frm.NomeRegraConversaoIPI = CadProdWS.NomeRegraConversaoIPI
            frm.CodContribuicaoDefault = CadProdWS.CodContribuicao
            frm.MinhaCaixaEntradaBaseRelacionaProduto = CadProdWS.CaixaEntradaBaseRelacionaProduto
            frm.MySettingsUsuarioLogin = UsuarioLogin
            frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            frm.ConnectionStringSPED = ConnectionStringSPED
            frm.TSPED = "S"
            frm.INV = INV

            frm.WSProducaoPRD = WSProducaoPRD
            frm.COD_AJ_APUR = CaixaEntradaWS.COD_AJ_APUR_11
            frm.COD_AJ_APUR_ENTRADA = CaixaEntradaWS.COD_AJ_APUR_12
            frm.COD_AJ_APUR_13 = CaixaEntradaWS.COD_AJ_APUR_13
            frm.IndAtiv = CaixaEntradaWS.IndAtiv
            frm.UF = CaixaEntradaWS.UF
            frm.COD_AJ_APUR_19 = CaixaEntradaWS.COD_AJ_APUR_19
            frm.PRD = PRD
            frm.COD_AJ_APUR_36 = CaixaEntradaWS.COD_AJ_APUR_36
            frm.COD_AJ_APUR_37 = CaixaEntradaWS.COD_AJ_APUR_37
            frm.WSProducaoPRD = WSProducaoPRD
            ' The grid text must parse as a date, or CDate throws.
            frm.TicketDataMovimento = CDate(DataMovimento)
            frm.TicketModeloDocumento = COD_MOD
            frm.TicketIND_OPER = IND_OPER
            frm.TicketCaptionTela = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntrada").Value.ToString.Trim
            frm.ShowDialog()

            ' The grid reloads after the dialog closes, so tickets handled there drop out of or
            ' change in the list.
            btnRefresh_Click(sender, e)
        Else
            grpLOG.Visible = True
        End If

    End Sub
End Class
