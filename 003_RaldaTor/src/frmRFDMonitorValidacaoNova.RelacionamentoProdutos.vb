' Drives the product-relationship stage of document validation: the items grid, the search
' filters, bulk assignment of effective product codes, the invoice grid and the C112
' collection-document fields. DataGridItens_CellEnter records the entered row's NCM, EAN, tax EAN,
' description, unit and index in shared fields. The filter checkboxes, the search button and the
' double-click handler then read those fields to set up the modal TORROREXFuncoes.frmPRD search. A
' product chosen there is written back to the CodigoProdutoEfetivado cell only when
' MySettingsDigitarProdutoRelacionado is "S". The invoice grid's validation rebuilds txtFaturas
' after each accepted edit, and the C112 value boxes keep the total box recalculated.
Imports System.IO
Imports System.Xml
Imports TORROREXFuncoes
Imports System.Data.OleDb 'SPED
Imports System.Data.Odbc 'DB2
Imports System.Text 'sqlserver
Imports System.Data.SqlClient 'sqlserver

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports RalvaNia.wsPlanilhaExcel

Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

#Region "Metodos Responsabilidade"

    ''' <summary>
    ''' Writes the responsibility-validation XML built by Funcoes to ConsultaNFe-rec.XML and marks
    ''' the query status "V". It then either reloads the item grid (integration on, NFE or CTE) or
    ''' runs the classification save handler with the caller's sender and arguments. Every path
    ''' returns False: Exit Function returns the Boolean default and mOperNoRegular is never set.
    ''' LoadXml throws if the built text is not well-formed XML, so nothing is saved in that case.
    ''' </summary>
    Private Function ExecutaOperacaoNaoRegular(ByVal sender As Object, ByVal e As Object) As Boolean
        Dim mOperNoRegular As Boolean = False

        NfeXMLInnerXml = Funcoes.MontaXMLValidacaoResponsabilidade(msgAlertaNaoRegular, MySettingsUsuarioLogin, txtMensagemResposta.Text.Trim())
        Dim doc As New XmlDocument()
        doc.LoadXml(NfeXMLInnerXml)
        doc.Save(MySettingsPathNFeXML + "\ConsultaNFe-rec.XML")

        StatusConsultaNFe = "V"

        ' When the XML check fails the screen is cleared and neither the grid load nor the save
        ' runs.
        If Not VerificaXMLExiste() Then
            LimparTela()
            Exit Function
        End If

        If MySettingsINTE = "S" And (TipoXML = "NFE" Or TipoXML = "CTE") Then
            If CarregarGridItens() = False Then Exit Function
        Else
            btnSalvaClassificacao_Click(sender, e)
        End If

        Return mOperNoRegular
    End Function

#End Region

#Region "Grid Itens e Botões Relacionamento de Produtos"

    Private Sub btnPesqProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesqProduto.Click
        ' At least one filter must be chosen, because frmPRD receives only the filters whose boxes
        ' are checked.
        If (Not chkFiltroEAN.Checked And Not chkFiltroEANTrib.Checked And Not chkFiltroNCM.Checked And Not chkFiltroDesc.Checked) Then
            MsgBox("Selecione Pelo Menos Uma Opção de Filtro", MsgBoxStyle.Information, "MENASGEM")
            Exit Sub
        End If

        If chkFiltroDesc.Checked And txtFiltroDesc.Text.Trim.Length = 0 Then
            MsgBox("Entre Com Descrição/parte da Descrição para a Pesquisa", MsgBoxStyle.Information, "MENASGEM")
            Exit Sub
        End If

        ' The search dialog reads its connections, permissions and the current row's NCM, EAN,
        ' description and unit as shortcut values. These come from the fields that
        ' DataGridItens_CellEnter filled, so a row must have been entered first.
        Dim formPRD As New TORROREXFuncoes.frmPRD
        formPRD.ConnectionStringDB2 = ConnectionStringDB2
        formPRD.ConnectionStringDBCentralizador = ConnectionStringDBCentralizador
        formPRD.MySettingsDigitarProdutoRelacionado = MySettingsDigitarProdutoRelacionado
        formPRD.MySettingsPermCadastroProdutos = MySettingsPermCadastroProdutos

        ' When the physical SPED base is not used, the centralizer connection stands in as the
        ' SPED connection.
        If UsarBaseFisicaSPED = True Then
            formPRD.ConnectionStringSPED = MySettingsConnectionStringSPED
        Else
            formPRD.ConnectionStringSPED = ConnectionStringDBCentralizador
        End If

        formPRD.NomeDatabaseSPED = NomeDatabaseSPED
        formPRD.Identificacao = Identificacao
        formPRD.PRD = MySettingsPRD
        formPRD.TSPED = MySettingsTSPED
        formPRD.INV = INV
        formPRD.WSProducaoPRD = WSProducaoPRD
        formPRD.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        formPRD.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        formPRD.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT
        formPRD.MySettingsIDCentralizador = MySettingsIDCentralizador
        formPRD.NomeCentralizador = NomeCaixaEntrada
        formPRD.NomeCaixaEntrada = NomeCaixaEntrada
        formPRD.IndAtiv = IndAtiv
        formPRD.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        formPRD.MySettingsPermSincronizacaoCad = MySettingsPermSincronizacaoCad
        formPRD.AtalhoNCMFabricante = NCMCorrente
        formPRD.AtalhoEANFabricante = EANCorrente
        formPRD.AtalhoDescricaoFabricante = DescricaoCorrente
        formPRD.AtalhoUnidadeFabricante = UnidadeCorrente
        formPRD.AtalhoPLUdaGrid = ""
        formPRD.MySettingsValidaNCM = MySettingsValidaNCM
        formPRD.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
        formPRD.EstaServidorHistorico = My.Settings.EstaServidorHistorico

        If chkFiltroEAN.Checked Then formPRD.FiltroEAN = EANCorrente
        If chkFiltroEANTrib.Checked Then formPRD.FiltroEANTrib = EANTribCorrente
        If chkFiltroNCM.Checked Then formPRD.FiltroNCM = NCMCorrente
        ' The description filter is trimmed and upper-cased, so "parafuso " is sent as "PARAFUSO".
        If chkFiltroDesc.Checked And txtFiltroDesc.Text.Trim.Length > 0 Then formPRD.FiltroDesc = txtFiltroDesc.Text.Trim.ToUpper
        formPRD.ShowDialog()
        ' The choice is written to the row stored in LinhaCorrente by DataGridItens_CellEnter.
        ' Nothing is written without the "S" permission or when the dialog returns an empty code.
        If formPRD.SelecionadoCodigoProduto.Length <> 0 And MySettingsDigitarProdutoRelacionado = "S" Then
            DataGridItens.Rows(LinhaCorrente).Cells("CodigoProdutoEfetivado").Value = formPRD.SelecionadoCodigoProduto
        End If

    End Sub

    Private Sub txtC112_VL_DA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC112_VL_DA.LostFocus
        ' The comma is turned into a dot so Val can read it, because Val stops at the first
        ' character it cannot parse. For example, "1234,5" becomes 1234.5 and is shown with two
        ' decimals in the current culture's separator. The text change also fires the C112 total
        ' handler.
        txtC112_VL_DA.Text = Format(Val(txtC112_VL_DA.Text.Replace(",", ".")), "########0.00")
    End Sub

    Private Sub chkFiltroEAN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFiltroEAN.CheckedChanged

        ' Setting Checked back to False raises this handler again, and it exits at once because
        ' the EAN is still empty.
        If EANCorrente.Trim.Length = 0 Then chkFiltroEAN.Checked = False : Exit Sub
        If EANTribCorrente.Trim.Length = 0 Then chkFiltroEANTrib.Checked = False

        ' The EAN filter excludes the NCM and description filters. Unchecking chkFiltroDesc also
        ' runs its own handler, which clears and disables the text box. Unchecking EAN re-enables
        ' only the checkboxes, and the text box stays disabled until the description box is
        ' checked again.
        If chkFiltroEAN.Checked = True Then
            chkFiltroNCM.Checked = False
            chkFiltroDesc.Checked = False
            txtFiltroDesc.Text = ""
            chkFiltroNCM.Enabled = False
            chkFiltroDesc.Enabled = False
            txtFiltroDesc.Enabled = False
        Else
            chkFiltroNCM.Enabled = True
            chkFiltroDesc.Enabled = True
        End If
    End Sub

    Private Sub chkFiltroDesc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFiltroDesc.CheckedChanged
        ' Checking the description filter pre-fills the text with the current row's description so
        ' the user can trim it to a fragment.
        If chkFiltroDesc.Checked = True Then
            txtFiltroDesc.Enabled = True
            txtFiltroDesc.Text = DescricaoCorrente
        Else
            txtFiltroDesc.Text = ""
            txtFiltroDesc.Enabled = False
        End If
    End Sub

    Private Sub DataGridItens_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridItens.CellEnter

        ' Every cell entry first resets the filters, disables the filter group and clears the
        ' shared row fields, setting LinhaCorrente to -1. A row whose CodigoProdutoEfetivado value
        ' is Nothing therefore leaves them cleared.
        chkFiltroEAN.Checked = False
        chkFiltroNCM.Checked = False
        chkFiltroDesc.Checked = False
        txtFiltroDesc.Text = ""
        grpFiltroProduto.Enabled = False
        NCMCorrente = ""
        EANCorrente = ""
        DescricaoCorrente = ""
        LinhaCorrente = -1

        If DataGridItens.Rows(e.RowIndex).Cells("CodigoProdutoEfetivado").Value Is Nothing Then
        Else
            ' The filter group is enabled only when at least one of the PRD, INTE or TSPED
            ' settings is "S". The row values are copied regardless.
            If MySettingsPRD = "S" Or MySettingsINTE = "S" Or MySettingsTSPED = "S" Then
                grpFiltroProduto.Enabled = True
            End If
            NCMCorrente = DataGridItens.Rows(e.RowIndex).Cells("NCM").Value.ToString
            EANCorrente = DataGridItens.Rows(e.RowIndex).Cells("EAN").Value.ToString
            EANTribCorrente = DataGridItens.Rows(e.RowIndex).Cells("EANTrib").Value.ToString
            DescricaoCorrente = DataGridItens.Rows(e.RowIndex).Cells("Descricao").Value.ToString
            UnidadeCorrente = DataGridItens.Rows(e.RowIndex).Cells("Unidade").Value.ToString
            LinhaCorrente = e.RowIndex
        End If

    End Sub

    Private Sub chkFiltroNCM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFiltroNCM.CheckedChanged
        ' The NCM filter cannot stay checked when the current row has no NCM.
        If NCMCorrente.Trim.Length = 0 Then chkFiltroNCM.Checked = False : Exit Sub
    End Sub

#End Region

#Region "Eventos de Modalidade"

    Private Sub cmbC112_COD_DA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbC112_COD_DA.SelectedIndexChanged
        ' A blank collection-document code clears every C112 field and resets both dates to now.
        ' Each cleared value box fires the total handler, which writes a zero total, so the total
        ' box is cleared last to leave it empty.
        If cmbC112_COD_DA.Text.Trim = "" Then
            cmbC112_UF.SelectedIndex = -1
            txtC112_NUM_DA.Text = ""
            txtC112_COD_REC.Text = ""
            txtC112_DT_VCTO.Value = Now
            txtC112_DT_PGTO.Value = Now
            txtC112_VL_DA.Text = ""
            txtC112_COD_AUT.Text = ""
            txtC112_VL_JUROS_DA.Text = ""
            txtC112_VL_MULTA_DA.Text = ""
            txtC112_VL_TOT_DA.Text = ""
        End If
    End Sub

    Private Sub cmbModalidade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbModalidade.SelectedIndexChanged

    End Sub

#End Region

#Region "Updates"

    Private Sub DataGridItens_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridItens.CellDoubleClick

        ' Double-click actions exist only with the physical SPED base. Header clicks (row -1) are
        ' ignored.
        If Not UsarBaseFisicaSPED Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        ' On the effective-code column the dialog opens with the cell's code as the PLU shortcut
        ' and only the NCM as a manufacturer shortcut. The result goes back to the double-clicked
        ' row, not LinhaCorrente.
        If DataGridItens.Columns(e.ColumnIndex).Name = "CodigoProdutoEfetivado" Then
            Dim intLinhaCorrente As Integer = e.RowIndex
            Dim strCodigoProduto As String = DataGridItens.Rows(intLinhaCorrente).Cells(e.ColumnIndex).Value.ToString.Trim
            ' An empty effective code shows a message and opens no dialog.
            If strCodigoProduto.Trim.Length = 0 Then MsgBox("Nenhum Codigo de Produto Informado na Célula", MsgBoxStyle.Information, "MENASGEM") : Exit Sub
            Dim formPRD As New TORROREXFuncoes.frmPRD
            formPRD.ConnectionStringDB2 = ConnectionStringDB2
            formPRD.ConnectionStringDBCentralizador = ConnectionStringDBCentralizador
            formPRD.ConnectionStringSPED = MySettingsConnectionStringSPED
            formPRD.Identificacao = Identificacao
            formPRD.MySettingsPRD = MySettingsPRD
            formPRD.MySettingsIDCentralizador = MySettingsIDCentralizador
            formPRD.MySettingsUsuarioLogin = MySettingsUsuarioLogin
            formPRD.AtalhoNCMFabricante = NCMCorrente
            formPRD.AtalhoEANFabricante = ""
            formPRD.AtalhoDescricaoFabricante = ""
            formPRD.AtalhoUnidadeFabricante = ""
            formPRD.AtalhoPLUdaGrid = strCodigoProduto
            formPRD.MySettingsPermCadastroProdutos = MySettingsPermCadastroProdutos
            formPRD.MySettingsDigitarProdutoRelacionado = MySettingsDigitarProdutoRelacionado
            formPRD.MySettingsValidaNCM = MySettingsValidaNCM
            formPRD.MySettingsPerfilUsuario = My.Settings.PerfilUsuario
            formPRD.EstaServidorHistorico = My.Settings.EstaServidorHistorico
            formPRD.INV = INV
            formPRD.WSProducaoPRD = WSProducaoPRD
            formPRD.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
            formPRD.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
            formPRD.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

            If chkFiltroEAN.Checked Then formPRD.FiltroEAN = EANCorrente
            If chkFiltroEANTrib.Checked Then formPRD.FiltroEANTrib = EANTribCorrente
            If chkFiltroNCM.Checked Then formPRD.FiltroNCM = NCMCorrente
            If chkFiltroDesc.Checked And txtFiltroDesc.Text.Trim.Length > 0 Then formPRD.FiltroDesc = txtFiltroDesc.Text.Trim.ToUpper

            formPRD.ShowDialog()

            If formPRD.SelecionadoCodigoProduto.Length <> 0 And MySettingsDigitarProdutoRelacionado = "S" Then
                DataGridItens.Rows(intLinhaCorrente).Cells("CodigoProdutoEfetivado").Value = formPRD.SelecionadoCodigoProduto
            End If

        ElseIf DataGridItens.Columns(e.ColumnIndex).Name = "FatorConvEstoque" Then
            ' The conversion-factor calculator reads the factor and quantity from the row stored
            ' in LinhaCorrente. A calculated factor of zero or less leaves the cell unchanged.
            Dim formCalcFatorConv As New frmCalculadoraFatorConv
            formCalcFatorConv.FatorConvGrid = CDec(DataGridItens.Rows(LinhaCorrente).Cells("FatorConvEstoque").Value)
            formCalcFatorConv.QtdeProduto = CDec(DataGridItens.Rows(LinhaCorrente).Cells("Qtde").Value)
            formCalcFatorConv.ShowDialog()
            If formCalcFatorConv.FatorConvCalc > 0 Then DataGridItens.Rows(LinhaCorrente).Cells("FatorConvEstoque").Value = formCalcFatorConv.FatorConvCalc
        End If
    End Sub

#End Region

#Region "Eventos Button"

    Private Sub btnVisualizarLOGRelacionamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarLOGRelacionamento.Click

        ' The log query needs a selected cell in the emitter's product-code column. Its trimmed
        ' value becomes the product filter, together with the emitter CNPJ/CPF.
        If DataGridItens.Rows.Count = 0 Then Exit Sub

        If DataGridItens.CurrentCell Is Nothing Then
            MsgBox("Selecione a Célula em que se Encontra o Código Produto do Emitente", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If DataGridItens.Columns(DataGridItens.CurrentCell.ColumnIndex).Name <> "CodigoProduto" Then
            MsgBox("Selecione a Célula em que se Encontra o Código Produto do Emitente", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If DataGridItens.CurrentCell.RowIndex < 0 Then Exit Sub
        Dim strCodigoProduto As String = DataGridItens.CurrentCell.Value.ToString.Trim

        Dim formConsultaLOG As TORROREXFuncoes.frmSPEDConsultaLOG = New TORROREXFuncoes.frmSPEDConsultaLOG(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, MySettingsConnectionStringSPED)
        formConsultaLOG.CaixaEntrada = Identificacao
        formConsultaLOG.Text = "Consulta LOG Importação/Exclusão de Documentos no SPED "
        formConsultaLOG.TipoDocumento = "55"
        formConsultaLOG.OrigemConsulta = "GFE_VALIDACAO"
        formConsultaLOG.CNPJCPFEmitente = txtCNPJCPFEmitente.Text
        formConsultaLOG.ProdutoEmitente = strCodigoProduto
        formConsultaLOG.ShowDialog()

    End Sub

    Private Sub btnAssumirPLUEfetivado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssumirPLUEfetivado.Click
        ' Only users allowed to enter related products may bulk-assign codes.
        If Not MySettingsDigitarProdutoRelacionado = "S" Then
            MsgBox("Voce Não Tem Permissão 'Informar Produtos no Relacionamento'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim mMensagemNoMomentoSalvar As String = ""

        ' cmbEfetivado picks the source of the code for rows still without an effective code.
        ' "Produto Emitente" uses the emitter's product code; any other text uses the item's EAN,
        ' but only for rows whose emitter code is not empty.
        If cmbEfetivado.Text.Trim = "Produto Emitente" Then
            mMensagemNoMomentoSalvar = "Deseja Assumir o Codigo do Produto do Emitente para o Código Efetivado para todos os itens ainda sem Código Efetivado ?"
        Else
            mMensagemNoMomentoSalvar = "Deseja Assumir o Codigo do EAN do Emitente para o Código Efetivado para todos os itens ainda sem Código Efetivado ?"
        End If

        If MsgBox(mMensagemNoMomentoSalvar, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ' With the physical SPED base each candidate is checked against Produtos before
        ' assignment. Without it, candidates are copied into the grid unchecked.
        If UsarBaseFisicaSPED Then
            Dim cnSped As New Data.OleDb.OleDbConnection
            Dim cmm As New Data.OleDb.OleDbCommand
            Dim rsSped As Data.OleDb.OleDbDataReader
            Dim strSql As String = ""
            cnSped.ConnectionString = MySettingsConnectionStringSPED
            cmm.Connection = cnSped
            ' One connection and one command serve the whole loop. The Finally block closes and
            ' disposes the connection even if a query throws.
            If cnSped.State = ConnectionState.Closed Then cnSped.Open()
            Dim strProduto As String = ""
            Dim strCodigoProdutoRelacionar As String = ""
            Try
            For i As Integer = 0 To DataGridItens.Rows.Count - 1
                strCodigoProdutoRelacionar = ""
                ' Rows that already have an effective code are never overwritten.
                If DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value.ToString.Trim.Length = 0 Then
                    If cmbEfetivado.Text.Trim = "Produto Emitente" Then
                        strCodigoProdutoRelacionar = DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim
                    Else
                        If DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim.Length <> 0 Then
                            strCodigoProdutoRelacionar = DataGridItens.Rows(i).Cells("EAN").Value.ToString.Trim
                        End If
                    End If
                    If strCodigoProdutoRelacionar.Trim.Length <> 0 Then
                        Dim mExisteProduto As Boolean = False
                        ' A product counts as existing when its right-trimmed code matches and
                        ' Desativado is 'N' or null. OleDb binds the "?" placeholder by position,
                        ' so the "@Produto" name is not used for matching, and clearing the
                        ' parameters keeps exactly one bound per query.
                        strSql = "SELECT 1 FROM Produtos (nolock)"
                        strSql += " WHERE rtrim(Produto)=?"
                        strSql += " and isnull(Desativado,'N') = 'N'"
                        cmm.CommandText = strSql
                        cmm.Parameters.Clear()
                        cmm.Parameters.AddWithValue("@Produto", strCodigoProdutoRelacionar.Trim)
                        rsSped = cmm.ExecuteReader
                        If rsSped.Read Then
                            mExisteProduto = True
                        End If
                        ' The reader is closed before the next iteration, because the connection
                        ' can carry only one open reader.
                        rsSped.Close()
                        ' An unknown or deactivated product leaves the cell empty and is added to
                        ' a comma-separated list for the warning.
                        If Not mExisteProduto Then
                            DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value = ""
                            strProduto += strCodigoProdutoRelacionar + ","
                        Else
                            DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value = strCodigoProdutoRelacionar
                        End If
                    End If
                End If
            Next
            Finally
                If cnSped.State = ConnectionState.Open Then cnSped.Close()
                cnSped.Dispose()
            End Try
            If strProduto.Trim.Length <> 0 Then
                ' The trailing comma is removed, so "A1,B2," becomes "A1,B2".
                strProduto = Mid(strProduto, 1, strProduto.Trim.Length - 1)
                MsgBox("Produtos Não Existe no Cadastro ou Existe Mas Está Desativado!" & vbCrLf & vbCrLf & strProduto, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        Else
            For i As Integer = 0 To DataGridItens.Rows.Count - 1
                If DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value.ToString.Trim.Length = 0 Then
                    If cmbEfetivado.Text.Trim = "Produto Emitente" Then
                        DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value = DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim
                    Else
                        If DataGridItens.Rows(i).Cells("CodigoProduto").Value.ToString.Trim.Length <> 0 Then
                            DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Value = DataGridItens.Rows(i).Cells("EAN").Value.ToString.Trim
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    Private Sub btnLimparGridFaturas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimparGridFaturas.Click
        ' Resets the invoice grid through Funcoes and clears the invoice string that the grid
        ' rebuilds.
        Funcoes.FaturaFormataDataGridFaturas(DataGridFaturas, "")
        txtFaturas.Text = ""
    End Sub

    Private Sub DataGridFaturas_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridFaturas.CellValidating

        ' Validation applies only to cells the user is editing, not to cells that simply lose
        ' focus unedited.
        If DataGridFaturas.IsCurrentCellInEditMode = False Then Exit Sub

        ' An invoice number may have up to 8 characters. An empty number is accepted and stored as
        ' empty text.
        If DataGridFaturas.Columns(e.ColumnIndex).Name = "Numero" Then
            If e.FormattedValue.ToString.Length <> 0 Then
                If e.FormattedValue.ToString.Length > 8 Then
                    DataGridFaturas.Rows(e.RowIndex).ErrorText = "Numero da(s) Duplicata(s) Deve Ter No Máximo 8 Caracteres"
                    e.Cancel = True : GoTo FimValidacao
                End If
            End If
            DataGridFaturas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString()
        End If

        If DataGridFaturas.Columns(e.ColumnIndex).Name = "Vencimento" Then
            If e.FormattedValue.ToString.Length <> 0 Then
                ' The due date must be exactly 10 characters and parse as a date, which matches
                ' the dd/mm/aaaa layout.
                If e.FormattedValue.ToString.Length <> 10 Or Not IsDate(e.FormattedValue.ToString) Then
                    DataGridFaturas.Rows(e.RowIndex).ErrorText = "Data Inválida e Deve Ser No Formato dd/mm/aaaa"
                    e.Cancel = True : GoTo FimValidacao
                End If
            End If
            DataGridFaturas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString()
        End If

        If DataGridFaturas.Columns(e.ColumnIndex).Name = "Valor" Then
            If e.FormattedValue.ToString.Length <> 0 Then
                ' The value is limited by the length of its two-decimal text: 999999999.99 has 12
                ' characters and passes, while 1000000000 gives 13 and is rejected. A value
                ' parsing to zero is rejected, but an empty cell skips both checks and is stored
                ' as 0.00.
                If Format(Val(e.FormattedValue.ToString.Replace(",", ".")), "########0.00").Length > 12 Then
                    DataGridFaturas.Rows(e.RowIndex).ErrorText = "Valor Deve Ser no Máximo de 999999999,99"
                    e.Cancel = True : GoTo FimValidacao
                ElseIf Val(e.FormattedValue.ToString.Replace(",", ".")) = 0 Then
                    DataGridFaturas.Rows(e.RowIndex).ErrorText = "Valor Inválido"
                    e.Cancel = True : GoTo FimValidacao
                End If
            End If
            DataGridFaturas.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(e.FormattedValue.ToString.Replace(",", ".")), "#########0.00")
        End If

' Each failure sets the row's ErrorText and cancels the edit, so the user stays in the cell.
' ErrorText is shown in a message and then cleared so it does not linger on the row.
FimValidacao:
        If DataGridFaturas.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel = True Then
                MsgBox(DataGridFaturas.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                DataGridFaturas.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            ' After a valid edit the grid refreshes the edited cell and rebuilds txtFaturas from
            ' all invoice rows.
            DataGridFaturas.RefreshEdit()
            txtFaturas.Text = Funcoes.FaturaAjustaParaStringPodendoTrocaNumeroFaturaNFE(DataGridFaturas, "", "")
        End If

    End Sub

#End Region

#Region "Cosmético"

    Private Sub DataGridItens_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridItens.ColumnHeaderMouseClick
        ' On every header click, every row's read-only state and its red marking are applied
        ' again.
        For i As Integer = 0 To DataGridItens.Rows.Count - 1
            If MySettingsBloqueioAplicacao = "S" Then
                DataGridItens.Rows(i).Cells("UsoNFEntrada").ReadOnly = True
                ' When blocking is on, UsoNFEntrada is editable only if the row's CFOP appears in
                ' the block list with dots removed. For example, "1.102" in the list matches CFOP
                ' "1102". The test is a substring match, and InStr returns 1 for an empty CFOP, so
                ' an empty CFOP also counts as listed.
                If InStr(MySettingsCfopBloqueio.Trim.Replace(".", ""), DataGridItens.Rows(i).Cells("CFOPItem").Value.ToString.Trim) > 0 Then
                    DataGridItens.Rows(i).Cells("UsoNFEntrada").ReadOnly = False
                End If
            End If

            'DATAGRID VERMELHO PRODUTO SALVO ANTERIORMENTE
            If DataGridItens.Rows(i).Cells("VeioSalvo").Value.ToString.Trim = "S" Then
                'FONTE VERMELHO
                DataGridItens.Rows(i).Cells("CodigoProdutoEfetivado").Style.ForeColor = Color.Red
                ' Rows that came from a previous save are shown in red, and the legend labels are
                ' made visible. This handler never hides the labels again.
                DataGridItens.Rows(i).Cells("VeioSalvo").Style.ForeColor = Color.Red
                lblVermelho.Visible = True
                lblVermelho2.Visible = True
                lblDataHoraConsultaNFe.Visible = True
                lblVermelho3.Visible = True
                lblDataApuracao.Visible = True
            End If
        Next
    End Sub

    Private Sub frmTORROREXMonitorValidacao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If MySettingsDigitarProdutoRelacionado = "S" Then
            If MySettingsINTE = "S" And Me.ActiveControl.Name = "DataGridItens" Then
                ' Ctrl+V pastes the same clipboard text into every selected item cell. It applies
                ' only with the related-product permission, the integration setting and the items
                ' grid active.
                If e.Control And e.KeyCode = Keys.V Then
                    For i As Integer = 0 To DataGridItens.SelectedCells.Count - 1
                        DataGridItens.SelectedCells(i).Value = Clipboard.GetText()
                    Next
                ElseIf e.Control And e.KeyCode = Keys.C Then
                End If
            End If
        End If
    End Sub

    Private Sub btnVisualizarXMLCadEmitente_Click(sender As Object, e As EventArgs) Handles btnVisualizarXMLCadEmitente.Click

        If txtRazaoSocialEmitente.Text.Trim.Length = 0 Then Exit Sub

        ' The emitter-registry reply must already be in the XML folder; otherwise the user is told
        ' to run the query again.
        Dim strNomeArqXMLRetornoEvento As String = MySettingsPathNFeXML + "\ConsultaCAD-rec.XML"

        If Not System.IO.File.Exists(strNomeArqXMLRetornoEvento) Then
            MsgBox("Não localizado na Pasta o XML de Retorno! Para visualizar, refaça a Consulta!", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        End If

        Dim formBrowseXMLRet As New TORROREXFuncoes.frmTORROREXBrowseIE
        formBrowseXMLRet.NomeArquivoVisualizar = strNomeArqXMLRetornoEvento
        formBrowseXMLRet.ShowDialog()

    End Sub

#End Region

#Region "CT-e Novos Layouts"

    Private Sub dtPicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtPicker.ValueChanged
        ' Mirrors the picker's date into the text box as dd/MM/yyyy.
        txtDataEntradaSaidaApuracao.Text = Format(dtPicker.Value, "dd/MM/yyyy")
    End Sub

    Private Sub txtC112_VL_TOT_DA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtC112_VL_DA.TextChanged, txtC112_VL_JUROS_DA.TextChanged, txtC112_VL_MULTA_DA.TextChanged
        ' The total is recalculated whenever the value, interest or fine box changes. Each box is
        ' read with Val after turning commas into dots, and an empty box counts as 0. For example,
        ' "100,5", "2" and an empty box give 102.5, shown with two decimals.
        txtC112_VL_TOT_DA.Text = Format(Val(txtC112_VL_DA.Text.Replace(",", ".")) + Val(txtC112_VL_JUROS_DA.Text.Replace(",", ".")) + Val(txtC112_VL_MULTA_DA.Text.Replace(",", ".")), "#0.00")
    End Sub

#End Region

End Class
