' Saves the product requests shown in DataGridView1 in two passes. The first pass takes each row
' marked Salvar = SIM. It may fill NCM and referential from EFDCOLECAO, refuses referentials whose
' suffix is 900 or higher, derives NCM from the referential, and records products whose
' referential has no current entry for a UF. After the user confirms, the second pass writes the
' data into each row's SPED base, but only under status C-Classificados, and then stamps the row's
' EFDProdutoSolicitacao record. All SQL runs through LerComParametros and ExecutarComParametros
' with positional ? parameters, and there is no transaction, so rows written before a failure stay
' written.
#Region "Namespace"
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
#End Region

Partial Public Class frmSolicitacao3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation and writing happen in one handler. Every early Exit Sub inside a Try still runs
    ''' its Finally, so the connections opened here are closed on each exit path.
    ''' </summary>
    Private Sub btnSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvar.Click
        lblMsg.Text = ""

        ' The permission checks run in order. A user without ClassificarSolicitacao is stopped for
        ' any status. A user who has it but lacks AtenderSolicitacao is stopped only when the
        ' status combo is C-Classificados, which is the only status whose second pass writes into
        ' SPED bases.
        If Diversos.ClassificarSolicitacao = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Classificar ou Atender nesta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        ElseIf cmbStatus.Text = "C-Classificados" And Diversos.AtenderSolicitacao = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Atender Solicitação!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        ElseIf cmbFiltro.Text = "EANs Não Existentes Coleção" Then
            ' Rows listed under this filter have no collection entry to read an NCM from, so
            ' saving is refused outright and the message points the user to the other two filter
            ' options.
            MsgBox("Não é Possível Salvar NCM e Referencias de EANs Sem Existir na Coleção diretamente na Base do Cadastro do Cliente." + vbNewLine + vbNewLine + _
                   "Use agora a opç!ao 'Gerar EAN para Emissor ITWorks' para Adicionar estes EANs com o NCM na Coleção e então revisa-los novamente com a opção 'EANs Existentes na Coleção'.", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Else
            Dim bColuna As DataGridViewColumn
            ' The first pass writes into the NCM and ProdutoReferencialSPED cells, so saving is
            ' refused while either of those columns orders the grid. Sorting by any other column,
            ' or not sorting at all, passes.
            bColuna = Me.DataGridView1.SortedColumn
            'Verificando se está ordenado por coluna que não é permitido classificar.
            If Not bColuna Is Nothing Then
                If bColuna.Name = "NCM" Or bColuna.Name = "ProdutoReferencialSPED" Then
                    MsgBox("Não é Possível Salvar NCM e Referencias de EANs quando as Colunas [NCM] ou [Produto Referencial SPED] estiverem ordenadas." + vbNewLine + vbNewLine + _
                            "Ordene os dados por outra coluna antes de Salvar.", MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If
            End If
            '--------

            'Atualizando a Coleção.
            Dim DR As OleDbDataReader
            ' bSalvar becomes True once any marked row passes the referential check. The two
            ' strings gather "Produto, " and "Produto - UF, " entries for the confirmation prompts
            ' and for the second pass.
            Dim bSalvar As Boolean = False
            Dim vProdutos_Coleção_Não_atualizados As String = ""
            Dim vProdutos_UFs_Não_atualizados As String = ""
            Dim sSelectItWorks As String = ""
            Try
                ' The first pass uses DB and cmd for all its lookups. The Finally below closes DB,
                ' so the second pass opens it again.
                If DB.State = ConnectionState.Closed Then DB.Open()
                Dim nCont As Long = 0
                For Each Row As DataGridViewRow In DataGridView1.Rows
                    nCont += 1
                    ' The counter text and DoEvents keep the label repainting during long grids.
                    ' DoEvents also lets other UI events run while the loop is still going.
                    lblMsg.Text = "Mensagem: Consistindo " & nCont.ToString.Trim & "/" & DataGridView1.Rows.Count & " Registros"
                    Application.DoEvents()
                    ' Only rows whose Salvar cell reads exactly SIM after trimming are checked.
                    ' All other rows are skipped entirely, both here and in the second pass.
                    If Row.Cells("Salvar").Value.ToString.Trim = "SIM" Then

                        If cmbFiltro.Text = "Produtos Não EANs" Then
                            ' A blank ItWorksEAN ends the whole save at once. Nothing has been
                            ' written yet at this point, so the user can fix the row and try
                            ' again.
                            If Row.Cells("ItWorksEAN").Value.ToString.Trim.Length = 0 Then
                                MsgBox("Produto: " & Row.Cells("Produto").Value.ToString.Trim & " Sem Código ITWorksEAN" & vbNewLine & vbNewLine & _
                                   "Processamento de Salvar Atribuições Não Será Continuado", MsgBoxStyle.Information, "MENSAGEM")
                                Exit Sub
                            End If
                            sSelectItWorks = "select NCM, ProdutoReferencialSPED from EFDCOLECAO pe"
                            sSelectItWorks += " where pe.EAN = ?"
                            sSelectItWorks += " and  isnull(pe.ProdutoReferencialSPED,'') <> ''"
                            sSelectItWorks += " and pe.Serie in ('995','996')"
                            ' Val followed by CStr drops leading zeros before the lookup. For
                            ' example, "0078912345" becomes 78912345 and is looked up as
                            ' "78912345". Only collection rows of series 995 or 996 that have a
                            ' non-empty referential match.
                            DR = LerComParametros(cmd, sSelectItWorks, CStr(Val(Row.Cells("ItWorksEAN").Value.ToString.Trim)))
                            ' A product missing from the collection is listed and its Salvar cell
                            ' is set to NAO. The check after the reader is closed then skips it,
                            ' and the second pass ignores it too.
                            If Not DR.Read() Then
                                vProdutos_Coleção_Não_atualizados = vProdutos_Coleção_Não_atualizados & _
                                    Row.Cells("Produto").Value.ToString.Trim & ", "
                                Row.Cells("Salvar").Value = "NAO"
                            Else
                                ' The referential copied here is what the next checks use. The NCM
                                ' copied here is overwritten a few lines below by the first eight
                                ' characters of that referential.
                                Row.Cells("NCM").Value = DR.Item("NCM").ToString.Trim
                                Row.Cells("ProdutoReferencialSPED").Value = DR.Item("ProdutoReferencialSPED").ToString.Trim
                            End If
                            ' The reader must be closed before cmd runs another query on the same
                            ' connection, so every lookup in this file closes its reader before
                            ' the next command.
                            DR.Close()
                            If Row.Cells("Salvar").Value.ToString.Trim <> "SIM" Then Continue For
                        End If

                        ' This compares characters 10 to 12 of the referential as text. For
                        ' "22021000.901" it takes "901", which is not below "900", so the whole
                        ' save stops. For "22021000.001" it takes "001", which passes, and NCM
                        ' becomes "22021000". A referential shorter than ten characters yields "",
                        ' which sorts below "900" and passes.
                        If Mid(Row.Cells("ProdutoReferencialSPED").Value.ToString.Trim, 10, 3) >= "900" Then
                            MsgBox("Não Pode Ser Atribuido Referencial >= '.900'" & vbNewLine & vbNewLine & _
                                    "Processamento de Salvar Atribuições Não Será Continuado", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        Else
                            bSalvar = True
                            Row.Cells("NCM").Value = Mid(Row.Cells("ProdutoReferencialSPED").Value.ToString.Trim, 1, 8)
                        End If
                        '---------------------------------------------------------------------------------------------
                        'Validação das UFs.

                        For i As Integer = 0 To Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Split(",").Length - 1
                            ' Para este CNPJ valida apenas as UFs SP, RJ, MG, PE, DF e PA
                            If Row.Cells("NomeBuffer").Value.ToString.Trim = "05027195000187" Then
                                ' For the two NomeBuffer values tested here, only the UFs in each
                                ' list are checked, and any other UF in the row is ignored. Every
                                ' other NomeBuffer checks each UF in UFCaixaEntrada.
                                If Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Split(",")(i) = "SP" Or _
                                             Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Split(",")(i) = "RJ" Or _
                                             Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Split(",")(i) = "MG" Or _
                                             Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Split(",")(i) = "PE" Or _
                                             Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Split(",")(i) = "DF" Or _
                                             Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Split(",")(i) = "PA" Then
                                    ' A UF passes only if EFDMatrizProdutosSefaz has the
                                    ' referential for that UF with today's date between
                                    ' VigenciaInicio and VigenciaFinal.
                                    sSelectItWorks = "select distinct Produto from EFDMatrizProdutosSefaz with (NOLOCK)"
                                    sSelectItWorks += " where Produto = ?"
                                    sSelectItWorks += " and UF = ?"
                                    sSelectItWorks += " and cast(getdate() as date) between VigenciaInicio AND VigenciaFinal "
                                    DR = LerComParametros(cmd, sSelectItWorks, Row.Cells("ProdutoReferencialSPED").Value.ToString.Trim, Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i))
                                    ' A miss does not stop the row. It only records "Produto - UF,
                                    ' " in the list, which the second pass later uses to send that
                                    ' product to status R instead of writing it.
                                    If Not DR.Read() Then
                                        vProdutos_UFs_Não_atualizados = vProdutos_UFs_Não_atualizados & Row.Cells("Produto").Value.ToString.Trim & " - " & Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) & ", "
                                    End If
                                    DR.Close()
                                End If

                            ElseIf Row.Cells("NomeBuffer").Value.ToString.Trim = "71788319000171" Then
                                If Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) = "SP" Or _
                                            Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) = "RJ" Or _
                                            Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) = "MG" Or _
                                            Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) = "PE" Or _
                                            Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) = "ES" Or _
                                            Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) = "PA" Then
                                    sSelectItWorks = "select distinct Produto from EFDMatrizProdutosSefaz with (NOLOCK)"
                                    sSelectItWorks += " where Produto = ?"
                                    sSelectItWorks += " and UF = ?"
                                    sSelectItWorks += " and cast(getdate() as date) between VigenciaInicio AND VigenciaFinal "
                                    DR = LerComParametros(cmd, sSelectItWorks, Row.Cells("ProdutoReferencialSPED").Value.ToString.Trim, Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i))
                                    If Not DR.Read() Then
                                        vProdutos_UFs_Não_atualizados = vProdutos_UFs_Não_atualizados & Row.Cells("Produto").Value.ToString.Trim & " - " & Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) & ", "
                                    End If
                                    DR.Close()
                                End If
                            Else
                                ' This is the same validity lookup as in the two branches above,
                                ' applied to every UF of the row with no list restriction.
                                sSelectItWorks = "select distinct Produto from EFDMatrizProdutosSefaz with (NOLOCK)"
                                sSelectItWorks += " where Produto = ?"
                                sSelectItWorks += " and UF = ?"
                                sSelectItWorks += " and cast(getdate() as date) between VigenciaInicio AND VigenciaFinal "
                                DR = LerComParametros(cmd, sSelectItWorks, Row.Cells("ProdutoReferencialSPED").Value.ToString.Trim, Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i))
                                If Not DR.Read() Then
                                    vProdutos_UFs_Não_atualizados = vProdutos_UFs_Não_atualizados & Row.Cells("Produto").Value.ToString.Trim & " - " & Row.Cells("UFCaixaEntrada").Value.ToString.Trim().Trim().Split(",")(i) & ", "
                                End If
                                DR.Close()
                            End If
                        Next

                    End If

                Next

            Catch ex As OleDbException
                ' A database error during validation shows its message and abandons the save.
                ' Nothing has been written to any table yet, although grid cells may already have
                ' been changed.
                MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                If DB.State = ConnectionState.Open Then DB.Close()
            End Try
            ' Clears the progress text left by the validation loop before the result prompts.
            lblMsg.Text = ""


            ' bSalvar stays False when no marked row reached the referential check. That covers an
            ' empty grid, a grid with no SIM rows, and a grid where every SIM row was dropped by
            ' the collection lookup.
            If bSalvar = False Then
                MsgBox("Não Existem Registros Na Grid Para Serem Salvos!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                If vProdutos_Coleção_Não_atualizados.Trim.Length <> 0 Then
                    ' This trims the trailing comma. For "A, B, " the trimmed length is 5, and 5 -
                    ' 1 = 4 characters gives "A, B".
                    vProdutos_Coleção_Não_atualizados = Mid(vProdutos_Coleção_Não_atualizados, 1, vProdutos_Coleção_Não_atualizados.Trim.Length - 1)
                    MsgBox("Produtos abaixo com ITWorksEAN Inexistentes:" & vbNewLine & vbNewLine & _
                           vProdutos_Coleção_Não_atualizados, MsgBoxStyle.Critical, "MENSAGEM")
                    If MsgBox("Deseja Prosseguir com os demais que existam?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
                        Exit Sub
                    End If
                End If
                ' The UF warning and its chance to cancel appear only when the status combo is
                ' R-Falta UF. Under other statuses the list is still used in the second pass
                ' without being shown.
                If vProdutos_UFs_Não_atualizados.Trim.Length <> 0 And cmbStatus.Text = "R-Falta UF" Then
                    vProdutos_UFs_Não_atualizados = Mid(vProdutos_UFs_Não_atualizados, 1, vProdutos_UFs_Não_atualizados.Trim.Length - 1)
                    MsgBox("Produtos abaixo com Referenciais Inexistentes e/ou UFs Inexistentes e/ou Vigencia Inexistentes:" & vbNewLine & vbNewLine & _
                           vProdutos_UFs_Não_atualizados, MsgBoxStyle.Critical, "MENSAGEM")
                    If MsgBox("Deseja Prosseguir com os demais que existam?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = vbNo Then
                        Exit Sub
                    End If
                End If

                ' This is the last chance to cancel. Once the user answers yes, rows are written
                ' one by one with no rollback.
                If MsgBox("Deseja Salvar as Atribuições ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = vbNo Then
                    Exit Sub
                End If

                Dim DBSPED As New OleDb.OleDbConnection
                Dim cmdSPED As New OleDb.OleDbCommand
                Dim vMotivoSolicitação As String = ""

                Dim vIPServidorSPED As String
                ' The UF miss list is split on commas, and each piece is cut at "-" to recover the
                ' product code. A product found in it skips the SPED update and is stamped with
                ' status R.
                Dim vTestaNoFima As String() = vProdutos_UFs_Não_atualizados.Split(",")
                Dim vNomeDatabaseSPED As String
                Dim vNCM As String
                Dim vCodigoBarra As String
                Dim vItWorksEAN As String
                Dim vDescricaoProduto As String
                Dim vDataHoraSolicitacao As String
                Dim vCaixadeEntrada As String
                Dim vProdutoReferencialSPED As String
                Dim vProduto As String
                Dim vNomeCaixadeEntrada As String
                Dim vcProdANP As String
                Dim vflagCombustível As String
                Dim vTipoItem As String
                Dim vUsuarioSolicitante As String


                Try
                    ' The second pass walks the grid by index rather than with For Each, so it can
                    ' scroll to row i and keep the current row visible while it works.
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        ' DB was closed at the end of the first pass and again by any earlier
                        ' failure path. It is reopened here before the solicitation update at the
                        ' end of the row.
                        If DB.State = ConnectionState.Closed Then DB.Open()
                        DataGridView1.FirstDisplayedScrollingRowIndex = i
                        lblMsg.Text = "Mensagem: Executando a Linha " & i.ToString.Trim & "/" & DataGridView1.Rows.Count & " Registros"
                        Application.DoEvents()
                        If DataGridView1.Rows(i).Cells("Salvar").Value.ToString.Trim <> "SIM" Then
                            Continue For
                        End If
                        vIPServidorSPED = DataGridView1.Rows(i).Cells("IPServidorSPED").Value.ToString.Trim
                        vNomeDatabaseSPED = DataGridView1.Rows(i).Cells("NomeBuffer").Value.ToString.Trim
                        vDataHoraSolicitacao = DataGridView1.Rows(i).Cells("DataHoraSolicitacao").Value.ToString.Trim
                        vCaixadeEntrada = DataGridView1.Rows(i).Cells("CaixaEntrada").Value.ToString.Trim
                        vNomeCaixadeEntrada = DataGridView1.Rows(i).Cells("NomeCaixaEntrada").Value.ToString.Trim
                        ' For this one NomeBuffer value, the CaixaEntrada is replaced with a fixed
                        ' value. That value is then used in the RFDCaixaEntrada lookup and in the
                        ' messages.
                        If vNomeDatabaseSPED = "SPED11045284000159" Then
                            vCaixadeEntrada = "11045284001554"
                        End If
                        vProduto = DataGridView1.Rows(i).Cells("Produto").Value.ToString.Trim
                        vCodigoBarra = DataGridView1.Rows(i).Cells("CB").Value.ToString.Trim
                        vDescricaoProduto = DataGridView1.Rows(i).Cells("Descricao").Value.ToString.Trim
                        vNCM = DataGridView1.Rows(i).Cells("NCM").Value.ToString.Trim
                        vProdutoReferencialSPED = DataGridView1.Rows(i).Cells("ProdutoReferencialSPED").Value.ToString.Trim
                        vItWorksEAN = DataGridView1.Rows(i).Cells("ItWorksEAN").Value.ToString.Trim
                        vTipoItem = DataGridView1.Rows(i).Cells("TipoItem").Value.ToString.Trim
                        vUsuarioSolicitante = DataGridView1.Rows(i).Cells("UsuarioSolicitante").Value.ToString.Trim
                        vflagCombustível = DataGridView1.Rows(i).Cells("flagCombustivel").Value.ToString.Trim
                        vcProdANP = DataGridView1.Rows(i).Cells("cProdANP").Value.ToString.Trim
                        ' Rows whose NCM or referential is still blank are skipped entirely. They
                        ' get neither a SPED update nor a status stamp.
                        If vNCM.Trim.Length = 0 Or vProdutoReferencialSPED.Trim.Length = 0 Then
                            Continue For
                        End If
                        ' The flag is declared with an initializer inside the loop body, so it
                        ' resets to False for each row before the miss list is checked.
                        Dim bProdutoNãoAtualizado As Boolean = False
                        If vTestaNoFima.Length <> 0 Then
                            For j As Integer = 0 To vTestaNoFima.Length - 1
                                If DataGridView1.Rows(i).Cells("Produto").Value.ToString.Trim = vTestaNoFima(j).Trim.Split("-")(0).Trim Then
                                    bProdutoNãoAtualizado = True
                                    Exit For
                                End If
                            Next
                            If bProdutoNãoAtualizado = True Then
                                GoTo Eofswhile
                            End If
                        End If

                        ' Under any status other than C-Classificados, the SPED bases are left
                        ' untouched. The row only gets its solicitation stamped, with status C, at
                        ' Eofswhile.
                        If Not cmbStatus.Text = "C-Classificados" Then
                            GoTo Eofswhile
                        End If
                        'LIMPA caso esteja usando de novo o connection.
                        If DBSPED.State = ConnectionState.Open Then DBSPED.Close()

                        'Atualizando os Contribuintes SPED.
                        If cmbCentralizador.Text = "<IMPOSTOCERTO>" Then
                            Dim DBCAT As New OleDbConnection
                            Dim cmdCAT As New OleDbCommand
                            Dim vCNPJGestorCaixaEntradaSolicitação As String
                            Dim ConnectionCAT As String
                            Dim vNomeCaixaEntrada As String
                            Dim sProviderDatabaseSPED As String
                            Dim sSql As String
                            ' This branch opens its own CAT connection for each row and closes it
                            ' once the gestor's server and database have been read.
                            ConnectionCAT = Funcoes.RetornaProviderDatabaseCAT("", My.Settings.UsuarioLogin)
                            DBCAT.ConnectionString = ConnectionCAT
                            If DBCAT.State = ConnectionState.Closed Then DBCAT.Open()
                            cmdCAT.Connection = DBCAT
                            cmdCAT.CommandTimeout = 60
                            If DB.State = ConnectionState.Closed Then DB.Open()
                            '*------------------------------------------------------------
                            'PEGANDO A IP Do SERVIDOR SPED e NOMEDATABASE do registro selecionado para Atualização.
                            vCNPJGestorCaixaEntradaSolicitação = vUsuarioSolicitante
                            ' vNomeCaixaEntrada keeps the NomeBuffer without its "IC_" prefix,
                            ' which is used as the contributor filter below. The two SPED
                            ' variables are blanked so that a gestor missing from IGGestor leaves
                            ' them empty instead of keeping the grid's values.
                            vNomeCaixaEntrada = vNomeDatabaseSPED.Replace("IC_", "")
                            vNomeDatabaseSPED = ""
                            vIPServidorSPED = ""
                            sSelectItWorks = "select g.Servidor, g.NomeDatabase"
                            sSelectItWorks += " from CAT.dbo.IGGestor g with (NOLOCK) "
                            sSelectItWorks += " where g.CNPJ_Gestor = ?"
                            ' The gestor is looked up by the row's UsuarioSolicitante value, and
                            ' its Servidor and NomeDatabase choose the base that receives the
                            ' IGCadProduto update.
                            DR = LerComParametros(cmdCAT, sSelectItWorks, vCNPJGestorCaixaEntradaSolicitação)
                            If DR.Read Then
                                vIPServidorSPED = DR.Item("Servidor").ToString.Trim
                                vNomeDatabaseSPED = DR.Item("NomeDatabase").ToString.Trim
                            End If
                            DR.Close()
                            If DBCAT.State = ConnectionState.Open Then DBCAT.Close()
                            '*------------------------------------------------------------
                            'Tenta conectar ao SERVIDOR DA CAIXA DE ENTRADA.
                            sProviderDatabaseSPED = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(vIPServidorSPED, vNomeDatabaseSPED, "")
                            DBSPED.ConnectionString = sProviderDatabaseSPED
                            If DBSPED.State = ConnectionState.Closed Then DBSPED.Open()
                            cmdSPED.Connection = DBSPED
                            cmdSPED.CommandTimeout = 60

                            ' The parameters are added in the same order as the ? marks in the SQL
                            ' text. When ItWorksEAN is blank, the column is set to NULL and no
                            ' parameter is added, so the list and the marks stay aligned.
                            Dim lParametrosCAT As New System.Collections.Generic.List(Of String)
                            sSql = "UPDATE IGCadProduto SET"
                            sSql += " NCM = ?,"
                            lParametrosCAT.Add(vNCM)
                            If vItWorksEAN.Trim.Length = 0 Then
                                sSql += " ItWorksEAN = NULL,"
                            Else
                                sSql += " ItWorksEAN = ?,"
                                lParametrosCAT.Add(vItWorksEAN)
                            End If
                            sSql += " Status	= '3',"
                            sSql += " ProdutoReferencialSPED = ?"
                            lParametrosCAT.Add(vProdutoReferencialSPED)
                            sSql += " where IGCadProduto.Produto = ?"
                            lParametrosCAT.Add(vProduto)
                            sSql += " and IGCadProduto.CNPJ_Contribuinte IN ("
                            sSql += " ( select c.CNPJ_Contribuinte from IGContribuinte c with (NOLOCK)"
                            ' The iif takes the contributor's CNPJ_ContribuinteMaeCadProd when it
                            ' is neither null nor empty, and otherwise its own CNPJ_Contribuinte.
                            ' The product is updated for every contributor whose resulting key
                            ' equals vNomeCaixaEntrada.
                            sSql += "  where iif(isnull(c.CNPJ_ContribuinteMaeCadProd, c.CNPJ_Contribuinte) = '', c.CNPJ_Contribuinte, isnull(c.CNPJ_ContribuinteMaeCadProd, c.CNPJ_Contribuinte)) = ?"
                            lParametrosCAT.Add(vNomeCaixaEntrada)
                            sSql += " ) )"

                            ExecutarComParametros(cmdSPED, sSql, lParametrosCAT.ToArray())

                            ' vNomeDatabaseSPED was overwritten with the gestor's database name.
                            ' It is restored from NomeBuffer because the solicitation update at
                            ' Eofswhile uses it as a key.
                            vNomeDatabaseSPED = DataGridView1.Rows(i).Cells("NomeBuffer").Value.ToString.Trim

                        Else ' Centralizador AUDT ou outro:
                            ' A row with no SPED server or database aborts the whole remaining
                            ' run. Rows already processed keep their updates.
                            If vIPServidorSPED.Trim.Length = 0 Or vNomeDatabaseSPED.Trim.Length = 0 Then
                                MsgBox("Bases SPED da Solicitação " & vDataHoraSolicitacao & " Não Esta Configurada no GCChave (Contratos)", MsgBoxStyle.Critical, "MENSAGEM")
                                MsgBox("Processamento Interrompido!", MsgBoxStyle.Critical, "MENSAGEM")
                                Exit Sub
                            End If
                            ' A match in RFDCaixaEntradaRelacionamentos with relationship type 9
                            ' sets this flag. The Produtos update then sets NaoSincBuffer = 'S'
                            ' and no longer skips rows that already have that flag.
                            Dim bCaixaEntradaNãoMonitorada As Boolean = False
                            sSelectItWorks = "select rel.CaixaEntrada"
                            sSelectItWorks += " from RFDCaixaEntradaRelacionamentos rel WITH (NOLOCK), RFDRelacionamentos r WITH (NOLOCK)"
                            sSelectItWorks += " where rel.IDRelacionamento = r.IDRelacionamento"
                            sSelectItWorks += " and r.IDTipoRelacionamento = '9'"
                            sSelectItWorks += " and CaixaEntrada = ?"
                            DR = LerComParametros(cmd, sSelectItWorks, vNomeDatabaseSPED)
                            If DR.Read() Then
                                bCaixaEntradaNãoMonitorada = True
                            End If
                            DR.Close()

                            Dim sProviderDatabaseSPED As String
                            sProviderDatabaseSPED = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(vIPServidorSPED, vNomeDatabaseSPED, "")
                            DBSPED.ConnectionString = sProviderDatabaseSPED
                            If DBSPED.State = ConnectionState.Closed Then DBSPED.Open()
                            cmdSPED.Connection = DBSPED
                            cmdSPED.CommandTimeout = 60

                            ' The Produtos object receives the same SPED connection string as
                            ' DBSPED. It is later used to write the product log and to resync
                            ' taxes for this product.
                            Dim oProdutos As New TORROREXFuncoes.Produtos(Diversos.ConnectionStringDB2, "", sProviderDatabaseSPED)
                            Dim CaixaEntrada_IndAtiv As String = ""
                            Dim CaixaEntrada_CodReg As String = ""
                            Dim CaixaEntrada_RegBenef As String = ""
                            Dim CE_Literal As String = ""
                            ' CE_Literal identifies the row in the exceptions raised below, so the
                            ' user can find which grid line failed.
                            CE_Literal = "Caixa de Entrada: " & vCaixadeEntrada
                            CE_Literal += vbNewLine & "Nome Caixa Entrada: " & vNomeCaixadeEntrada
                            CE_Literal += vbNewLine & "Produto: " & vProduto
                            CE_Literal += vbNewLine & "Descricao: " & vDescricaoProduto & vbNewLine
                            CE_Literal += vbNewLine & "Verifique TODAS AS LINHAS com o comando de Salvar=SIM"

                            sSelectItWorks = "select IndAtiv, RegimeEspecialICMS, RegimeBenefEspICMS = isnull(RegimeBenefEspICMS,'N') from RFDCaixaEntrada with (nolock) "
                            sSelectItWorks += " where Identificacao = ?"

                            DR = LerComParametros(cmdSPED, sSelectItWorks, vCaixadeEntrada)

                            ' A missing CaixaEntrada record, or one with a blank IndAtiv, throws.
                            ' The outer Catch then shows the message and ends the run, and earlier
                            ' rows stay written.
                            If Not DR.Read Then
                                Throw New Exception("Caixa de Entrada Não Localizada na Base do Centralizador, detectado ao entar Salvar:" & vbNewLine + vbNewLine + CE_Literal)
                            End If

                            If DR.Item("IndAtiv").ToString.Trim.Length = 0 Then
                                Throw New Exception("Campos IndAtiv e/ou RegimeEspecialICMS Não Configurados na Caixa de Entrada, detectado ao entar Salvar:" & vbNewLine + vbNewLine + CE_Literal)
                            Else
                                CaixaEntrada_IndAtiv = DR.Item("IndAtiv").ToString.Trim
                                CaixaEntrada_CodReg = DR.Item("RegimeEspecialICMS").ToString.Trim
                                CaixaEntrada_RegBenef = DR.Item("RegimeBenefEspICMS").ToString.Trim
                            End If
                            DR.Close()
                            '---------------

                            Dim bDesvincularProduto As Boolean = False
                            ' TipoItem values 07, 08, 09, 10 and 99 unlink the product by setting
                            ' NaoSincBuffer to 'S'. They also add a note about this to the log
                            ' reason.
                            If vTipoItem = "07" Or vTipoItem = "08" Or vTipoItem = "09" Or _
                                vTipoItem = "10" Or vTipoItem = "99" Then
                                bDesvincularProduto = True
                            End If


                            ' As above, the parameter list must follow the ? order in the SQL
                            ' text. For example, NCM "22021000" gives capitulo "2202", item "1000"
                            ' and GeneroItem "22".
                            Dim lParametrosProdutos As New System.Collections.Generic.List(Of String)
                            sSelectItWorks = "UPDATE Produtos SET"
                            sSelectItWorks += " capitulo               = ?,"
                            lParametrosProdutos.Add(Mid(vNCM, 1, 4))
                            sSelectItWorks += " item                   = ?,"
                            lParametrosProdutos.Add(Mid(vNCM, 5, 4))
                            sSelectItWorks += " GeneroItem             = ?,"
                            lParametrosProdutos.Add(Mid(vNCM, 1, 2))
                            sSelectItWorks += " ProdutoReferencialSPED = ?,"
                            lParametrosProdutos.Add(vProdutoReferencialSPED)
                            If vItWorksEAN.Trim.Length = 0 Then
                                sSelectItWorks += " ItWorksEAN = NULL,"
                            Else
                                sSelectItWorks += " ItWorksEAN = ?,"
                                lParametrosProdutos.Add(vItWorksEAN)
                            End If
                            sSelectItWorks += " flagCombustivel        = ?,"
                            lParametrosProdutos.Add(vflagCombustível)
                            sSelectItWorks += " cProdANP               = ?,"
                            lParametrosProdutos.Add(vcProdANP)
                            ' A product whose RevisaoDivergRespostaSolucao is 'C' is reactivated
                            ' (Desativado = 'N') and has that field cleared. Other products keep
                            ' both values.
                            sSelectItWorks += " Desativado = case when RevisaoDivergRespostaSolucao = 'C' then 'N' else Desativado end,"
                            sSelectItWorks += " RevisaoDivergRespostaSolucao = case when RevisaoDivergRespostaSolucao = 'C' then '' else  RevisaoDivergRespostaSolucao end,"
                            If bDesvincularProduto = True Or bCaixaEntradaNãoMonitorada Then
                                sSelectItWorks += " NaoSincBuffer = 'S',"
                            End If
                            sSelectItWorks += " DataCadastramento = Getdate(),"
                            ' Every right-hand side of an SQL UPDATE reads the row's values from
                            ' before the statement. So the appended LogEntrega records the old
                            ' NaoSincBuffer, capitulo plus item, and referential, followed by the
                            ' workstation name.
                            sSelectItWorks += " LogEntrega = ltrim(rtrim(isnull(LogEntrega,''))) + ' | ' + convert(varchar(20), GETDATE(),120) + '; ' + isnull(NaoSincBuffer,'N') + '; ' + isnull(Capitulo,'') + isnull(Item,'') + '; ' + ltrim(rtrim(isnull(ProdutoReferencialSPED,''))) + '; P; ' + ?"
                            lParametrosProdutos.Add(My.Settings.WorkStation.Trim)
                            sSelectItWorks += " where cnpjcpfMandatorio = '99999999999999'"
                            sSelectItWorks += " and Produto = ?"
                            lParametrosProdutos.Add(vProduto)
                            ' Normally, products already flagged NaoSincBuffer = 'S' are left
                            ' unchanged. For an unmonitored CaixaEntrada the filter is dropped, so
                            ' those products are updated too.
                            If bCaixaEntradaNãoMonitorada = False Then
                                sSelectItWorks += " and isnull(NaoSincBuffer,'N') <> 'S'"
                            End If
                            ExecutarComParametros(cmdSPED, sSelectItWorks, lParametrosProdutos.ToArray())

                            vMotivoSolicitação = "NCM = " & vNCM & ", Referencial " & vProdutoReferencialSPED & " e ItWorksEAN " & vItWorksEAN & " alterado pela Funçao 'Atendimento de Solicitação' na Equipe CAT."
                            If bDesvincularProduto = True Then
                                vMotivoSolicitação += " Registro foi Desvinculado (NaoSincBuffer=S), em atendimento a regra para o TipoItem 07,08,09,10 ou 99."
                            End If

                            ' The log reason lists the new NCM, referential and ItWorksEAN written
                            ' for this product, including the unlink note when it applies.
                            oProdutos.GravarLOGProduto(cmdSPED, vProduto, vDescricaoProduto, My.Settings.UsuarioLogin, vMotivoSolicitação, "A", False)

                            Dim lb As New Label
                            Dim pbrProgresso As New ToolStripProgressBar
                            Dim lblStatus As New ToolStripLabel

                            ' A tax-sync failure, whether it throws or returns False, is only
                            ' reported. The loop goes on to stamp the solicitation and handle the
                            ' next rows.
                            Try
                                If oProdutos.SincronizaImpostos3(True, True, My.Settings.UsuarioLogin, True, "", vProduto, lb) = False Then
                                    Throw New Exception("Sincronizacao de Impostos Interrompido")
                                End If
                            Catch Ex2 As Exception
                                Dim msg1 As String
                                msg1 = "Erro Sincronizando Impostos abaixo:"
                                msg1 = msg1 + vbNewLine & vbNewLine & " -> Produto: " & vProduto
                                msg1 = msg1 + vbNewLine & " -> NomeDatabaseSPED: " & vNomeDatabaseSPED
                                msg1 = msg1 + vbNewLine & " -> CaixaEntrada: " & vCaixadeEntrada
                                msg1 = msg1 + vbNewLine & " -> Erro: " & Ex2.Message.Trim
                                msg1 = msg1 + vbNewLine & vbNewLine & "O Processamento continuará. Faça depois na Sequencia a Sincronização de Impostos para este(s) Produto(s)"
                                MsgBox(msg1, MsgBoxStyle.Critical, "MENSAGEM")
                            End Try
                        End If
' Every row that reaches this point is stamped here, whether it came from the GoTo jumps or from a
' completed SPED update.
Eofswhile:
                        '// Atualiza o Status de Processado 
                        Dim lParametrosSolicitacao As New System.Collections.Generic.List(Of String)
                        sSelectItWorks = "UPDATE EFDProdutoSolicitacao SET"
                        ' The status is chosen in this order: R if the product is in the UF miss
                        ' list, A if the status combo is C-Classificados, and C otherwise.
                        If bProdutoNãoAtualizado = True Then
                            sSelectItWorks += " Status = 'R',"
                        ElseIf cmbStatus.Text = "C-Classificados" Then
                            sSelectItWorks += " Status = 'A',"
                        Else
                            sSelectItWorks += " Status = 'C',"
                        End If
                        sSelectItWorks += " NCM = ?,"
                        lParametrosSolicitacao.Add(vNCM)
                        sSelectItWorks += " CB = ?,"
                        lParametrosSolicitacao.Add(vCodigoBarra)
                        sSelectItWorks += " flagCombustivel = ?,"
                        lParametrosSolicitacao.Add(vflagCombustível)
                        sSelectItWorks += " cProdANP = ?,"
                        lParametrosSolicitacao.Add(vcProdANP)
                        sSelectItWorks += " ProdutoReferencialSPED = ?,"
                        lParametrosSolicitacao.Add(vProdutoReferencialSPED)
                        If vItWorksEAN.Trim.Length = 0 Then
                            sSelectItWorks += " ItWorksEAN = NULL,"
                        Else
                            sSelectItWorks += " ItWorksEAN = ?,"
                            lParametrosSolicitacao.Add(vItWorksEAN)
                        End If

                        sSelectItWorks += " UsuarioAtendimento = ?,"
                        lParametrosSolicitacao.Add(My.Settings.UsuarioLogin)
                        sSelectItWorks += " DataHoraAtendimento = ?"
                        ' The attendance time is sent as text in yyyy/MM/dd HH:mm:ss form, because
                        ' every parameter is bound as VarChar.
                        lParametrosSolicitacao.Add(Format(Now(), "yyyy/MM/dd HH:mm:ss"))
                        ' The request is identified by DataHoraSolicitacao, NomeBuffer and Produto
                        ' together. NomeBuffer must therefore hold the grid value, not a name
                        ' resolved from the catalog.
                        sSelectItWorks += " where  DataHoraSolicitacao = ?"
                        lParametrosSolicitacao.Add(vDataHoraSolicitacao)
                        sSelectItWorks += " and  NomeBuffer = ?"
                        lParametrosSolicitacao.Add(vNomeDatabaseSPED)
                        sSelectItWorks += " and  Produto = ?"
                        lParametrosSolicitacao.Add(vProduto)

                        ExecutarComParametros(cmd, sSelectItWorks, lParametrosSolicitacao.ToArray())

                    Next
                    ' This success message appears only after every row has been handled. It is
                    ' followed by the handler of btnConsultar2 with the same sender and arguments.
                    MsgBox("Registro(s) Atualizado(s) no Banco de Dados", MsgBoxStyle.Information, "MENSAGEM")
                    btnConsultar2_Click(sender, e)

                Catch ex As OleDbException
                    ' Errors here end the run partway through. Earlier rows keep their SPED and
                    ' status updates, and later rows are left untouched.
                    MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                    Exit Sub
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                    Exit Sub
                Finally
                    ' Both connections are closed on every exit from the second pass, including
                    ' the Exit Sub paths inside the loop.
                    If DB.State = ConnectionState.Open Then DB.Close()
                    If DBSPED.State = ConnectionState.Open Then DBSPED.Close()
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' This clears any earlier parameters and adds one VarChar parameter per value, in array order,
    ''' matching the positional ? marks in sSql.
    ''' </summary>
    Private Sub PrepararParametros(ByVal comando As OleDbCommand, ByVal sSql As String, ByVal valores() As String)
        comando.Parameters.Clear()
        comando.CommandText = sSql
        For Each valor As String In valores
            ' A Nothing value is bound as an empty string rather than NULL. A SQL NULL is only
            ' written through the literal NULL text the callers put into the statement.
            comando.Parameters.Add("?", OleDbType.VarChar).Value = If(valor, String.Empty)
        Next
    End Sub

    ''' <summary>
    ''' The reader is returned still open. The caller must close it before issuing another command
    ''' on the same connection.
    ''' </summary>
    Private Function LerComParametros(ByVal comando As OleDbCommand, ByVal sSql As String, ByVal ParamArray valores() As String) As OleDbDataReader
        PrepararParametros(comando, sSql, valores)
        Dim leitor As OleDbDataReader = comando.ExecuteReader
        ' Parameters are cleared after the reader opens, so the command can be prepared again
        ' without leftover values.
        comando.Parameters.Clear()
        Return leitor
    End Function

    ''' <summary>
    ''' This runs a statement with no result set. The parameters are cleared in Finally, so a
    ''' failing statement leaves nothing behind for the next call.
    ''' </summary>
    Private Sub ExecutarComParametros(ByVal comando As OleDbCommand, ByVal sSql As String, ByVal ParamArray valores() As String)
        PrepararParametros(comando, sSql, valores)
        Try
            comando.ExecuteNonQuery()
        Finally
            comando.Parameters.Clear()
        End Try
    End Sub
End Class
