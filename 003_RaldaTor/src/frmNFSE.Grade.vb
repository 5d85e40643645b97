' Lists NFS-e (service invoice) notes in a grid and lets the user filter by number, import XML
' files, load a clicked note into the edit fields and export notes to a text file. Import and both
' exports each build a new TORROREXFuncoes.RFDNFS from the connection settings and CaixaEntrada,
' then call it in order. For import the order is: create the import table, process the folder's
' XMLs, then save. For export it loads notes for one operation type and date range and passes them
' to ExportaArquivo. The operation type in cmbTipoOperacao, whose text starts with "0" or "1",
' decides which buttons and menu items are enabled and which party the grid headers name. Handlers
' reuse each other by direct calls, such as btnRefresh_Click after a filter or import.
Partial Public Class frmNFSE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a note number and runs the refresh while that number sits in the form-level
    ''' NumeroEspecifico. The field holds a value only during the btnRefresh_Click call and is
    ''' cleared on both the reject path and the normal path, so later refreshes run without it.
    ''' </summary>
    Private Sub btnNumero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumero.Click

        NumeroEspecifico = InputBox("Entre Com o Número da Nota para Pesquisar:", "Filtrar Número da Nota")

        ' Val reads only the leading digits, so an empty reply from a cancelled InputBox, or text
        ' that starts with a non-digit, gives 0 and is rejected here before any refresh, and so
        ' is a number with a comma.
        If Val(NumeroEspecifico) = 0 Or InStr(NumeroEspecifico, ",") > 0 Then
            NumeroEspecifico = ""
            MsgBox("Número Inválido Ou Não Informado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        ' Called with Nothing for sender and e, so the refresh handler must not depend on them.
        ' The raw reply is what is held, not the parsed number: a reply such as "123abc" passes
        ' the check above, because Val gives 123, and reaches the refresh as typed.
        btnRefresh_Click(Nothing, Nothing)

        NumeroEspecifico = ""

    End Sub

    ''' <summary>
    ''' Only shows a notice; no web service is called for received notes.
    ''' </summary>
    Private Sub btnWSGinfesRecebidas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWSGinfesRecebidas.Click
        MsgBox("Funcionalidade para Notas Recebidas (Serviços Tomados) é um Serviço Ainda Não Disponibilizado pela GINFES via Web Services!", _
            MsgBoxStyle.Exclamation, "MENSAGEM")

    End Sub

    ''' <summary>
    ''' Imports NFS-e XML files from a chosen folder on one RFDNFS instance. ProcessarArquivosXML
    ''' fills TabelaRFDNFS and the skipped-record count, which both messages report as records where
    ''' CaixaEntrada is neither provider nor taker. After a second confirmation
    ''' SalvarRegistrosZALSALIXLight stores the rows and the grid is refreshed.
    ''' </summary>
    Private Sub btnImportarArquivosXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportarArquivosXML.Click

        Dim fbd As New FolderBrowserDialog
        Dim vDir As String = ""
        Dim vRFD As TORROREXFuncoes.RFDNFS
        Dim vQtdeRegistrosIgnorados As Integer

        fbd.Description = "Diretorio Para Ler os XMLs da NFSe a Serem Importados"

        ' Cancelling the folder dialog leaves before any RFDNFS is built, so no database work is
        ' done.
        If fbd.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        Else
            vDir = fbd.SelectedPath.Trim
        End If

        If MsgBox("Importar os XMLs de NFSe da pasta abaixo: " & vbCrLf & vbCrLf & vDir & vbCrLf & vbCrLf & "CONFIRMA ?", _
                  MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Built only after the folder is confirmed, so answering No to the prompt above costs no
        ' database work.
        vRFD = New TORROREXFuncoes.RFDNFS(My.Settings.ConnectionStringDB2, _
                                         My.Settings.ConnectionStringDB, _
                                         My.Settings.ConnectionStringDB, _
                                         CaixaEntrada)

        ' Called before the Try, so an error while creating the table is not caught by the message
        ' box below.
        vRFD.CriarTabelaImportacaoGINFES()

        Try
            ' Reset just before the call because the value is read back after ProcessarArquivosXML
            ' and shown in both messages.
            vQtdeRegistrosIgnorados = 0
            vRFD.ProcessarArquivosXML(vDir, vQtdeRegistrosIgnorados)

            ' With no rows read there is nothing to save, but the skipped count is still shown so
            ' the user can see why the files gave nothing.
            If vRFD.TabelaRFDNFS.Rows.Count = 0 Then
                MsgBox("Nenhuma NFS-e Retornada para o Período de Datas Processado!" & vbCrLf & vbCrLf & _
                       "Encontrado(s) " & vQtdeRegistrosIgnorados & " registro(s) ignorado(s) porque a Caixa de Entrada " & _
                       "Não é Prestador ou Tomador no(s) arquivo(s) processado(s)." _
                       , MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            Dim MENSAGEM As String

            MENSAGEM = "Existe(m) " & vQtdeRegistrosIgnorados & " registro(s) ignorado(s) porque Caixa de Entrada " & _
                       "Não é Prestador ou Tomador no(s) arquivo(s) processado(s)"
            MENSAGEM = MENSAGEM & vbCrLf & vbCrLf & "Deseja Salvar ( " & vRFD.TabelaRFDNFS.Rows.Count & " ) Notas Lida(s) " & _
                     "do(s) Arquivo(s) referente a Caixa de Entrada ?"
            ' SalvarRegistrosZALSALIXLight has not run yet, so answering No leaves without saving
            ' the rows read.
            If MsgBox(MENSAGEM, MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            vRFD.SalvarRegistrosZALSALIXLight(Workstation)
            MsgBox("Processamento Efetuado com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

            ' Passes this click's own sender and e through, unlike btnNumero_Click, which passes
            ' Nothing.
            btnRefresh_Click(sender, e)

        Catch ex As Exception
            ' Shows only the exception message, whereas the two export handlers show ex.ToString.
            MsgBox(ex.Message, vbExclamation, "ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Sets captions, alignment and behaviour of DataGridView1 by column name, so every named
    ''' column must already be in the grid when this runs. The party columns, CPFCNPJ through CEP,
    ''' are labelled Prestador or Tomador from the operation type. CNPJCPFEmitente and TipoOperacao
    ''' are hidden after their captions are set.
    ''' </summary>
    Private Sub FormataDataGrid()

        DataGridView1.Columns("CNPJCPFEmitente").HeaderText = "Emitente"
        DataGridView1.Columns("CNPJCPFEmitente").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("TipoOperacao").HeaderText = "Tipo"
        DataGridView1.Columns("TipoOperacao").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("NumeroNFe").HeaderText = "Número NFSe"
        DataGridView1.Columns("NumeroNFe").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("DataEmissao").HeaderText = "Emissão"
        DataGridView1.Columns("DataEmissao").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter

        ' The first character of the combo text is the operation code. For example, "0-Serviço
        ' Contratado" gives "0" and the provider labels, while "1-Serviço Prestado" or an empty
        ' text falls to the taker labels.
        If Mid(cmbTipoOperacao.Text, 1, 1) = "0" Then
            DataGridView1.Columns("CPFCNPJ").HeaderText = "CNPJ Prestador"
            DataGridView1.Columns("RazaoSocial").HeaderText = "Razao Social Prestador"
            DataGridView1.Columns("Endereco").HeaderText = "Endereco Prestador"
            DataGridView1.Columns("NumeroEndereco").HeaderText = "Número"
            DataGridView1.Columns("ComplementoEndereco").HeaderText = "Complemento Prestador"
            DataGridView1.Columns("Bairro").HeaderText = "Bairro Prestador"
            DataGridView1.Columns("Cidade").HeaderText = "Cidade Prestador"
            DataGridView1.Columns("UF").HeaderText = "UF Prestador"
            DataGridView1.Columns("CEP").HeaderText = "CEP Prestador"
        Else
            DataGridView1.Columns("CPFCNPJ").HeaderText = "CNPJ Tomador"
            DataGridView1.Columns("RazaoSocial").HeaderText = "Razao Social Tomador"
            DataGridView1.Columns("Endereco").HeaderText = "Endereco Tomador"
            DataGridView1.Columns("NumeroEndereco").HeaderText = "Número"
            DataGridView1.Columns("ComplementoEndereco").HeaderText = "Complemento Tomador"
            DataGridView1.Columns("Bairro").HeaderText = "Bairro Tomador"
            DataGridView1.Columns("Cidade").HeaderText = "Cidade Tomador"
            DataGridView1.Columns("UF").HeaderText = "UF Tomador"
            DataGridView1.Columns("CEP").HeaderText = "CEP Tomador"
        End If


        DataGridView1.Columns("CPFCNPJ").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("RazaoSocial").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("Endereco").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("NumeroEndereco").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("ComplementoEndereco").DefaultCellStyle.Alignment = _
           System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("Bairro").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("Cidade").DefaultCellStyle.Alignment = _
           System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("UF").DefaultCellStyle.Alignment = _
           System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("CEP").DefaultCellStyle.Alignment = _
           System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("StatusNFe").HeaderText = "Status NFSe"
        DataGridView1.Columns("StatusNFe").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("DataCancelamento").HeaderText = "Data Cancelamento"
        DataGridView1.Columns("DataCancelamento").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("TributacaoNFe").HeaderText = "Tipo Tributacao"
        DataGridView1.Columns("TributacaoNFe").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("OpcaoSimples").HeaderText = "Tipo Opção Simples Nac."
        DataGridView1.Columns("OpcaoSimples").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("ValorServicos").HeaderText = "Valor dos Serviços"
        DataGridView1.Columns("ValorServicos").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ValorDeducoes").HeaderText = "Valor Deduções"
        DataGridView1.Columns("ValorDeducoes").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ValorPIS").HeaderText = "Valor Retido PIS"
        DataGridView1.Columns("ValorPIS").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ValorCOFINS").HeaderText = "Valor Retido COFINS"
        DataGridView1.Columns("ValorCOFINS").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ValorINSS").HeaderText = "Valor Retido INSS"
        DataGridView1.Columns("ValorINSS").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ValorIR").HeaderText = "Valor Retido I.R."
        DataGridView1.Columns("ValorIR").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ValorCSLL").HeaderText = "Valor Retido CSLL"
        DataGridView1.Columns("ValorCSLL").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("CodigoServico").HeaderText = "Codigo Serviço"
        DataGridView1.Columns("CodigoServico").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("AliquotaServicos").HeaderText = "% ISS"
        DataGridView1.Columns("AliquotaServicos").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ValorISS").HeaderText = "Valor do ISS"
        DataGridView1.Columns("ValorISS").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ValorCredito").HeaderText = "Valor do Crédito"
        DataGridView1.Columns("ValorCredito").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ISSRetido").HeaderText = "ISS Retido"
        DataGridView1.Columns("ISSRetido").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("Discriminacao").HeaderText = "Descrição dos Serviços"
        DataGridView1.Columns("Discriminacao").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("DataHoraGravacao").HeaderText = "Data/Hora da Importação"
        DataGridView1.Columns("DataHoraGravacao").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft

        DataGridView1.Columns("Microcomputador").HeaderText = "Usuário"
        DataGridView1.Columns("Microcomputador").DefaultCellStyle.Alignment = _
            System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        ' Cells holding null display as empty text.
        DataGridView1.DefaultCellStyle.NullValue = ""

        ' Hidden rather than removed, so DataGridView1_CellClick can still read TipoOperacao from
        ' the clicked row.
        DataGridView1.Columns("CNPJCPFEmitente").Visible = False
        DataGridView1.Columns("TipoOperacao").Visible = False

        ' Every column, the last one included, is sized to fit the contents of all its cells.
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
            Else
                DataGridView1.Columns(i).AutoSizeMode = Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next

        DataGridView1.ScrollBars = ScrollBars.Both

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False


        Dim style As New DataGridViewCellStyle
        style.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        DataGridView1.MultiSelect = True
        ' Read-only with full-row selection, so a click selects a whole note, which
        ' DataGridView1_CellClick then copies into the edit fields.
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Copies the clicked note into the edit fields. Three related handlers run straight after
    ''' their field is filled: cmbCOD_SIT_SelectedIndexChanged after the status,
    ''' btnCodigoServico_Click after the service code and txtCOD_PART_LostFocus after the party
    ''' document. Cells are read by name from hidden and visible columns alike, including Serie,
    ''' CodigoVerificacao and ValorTotalRecebido, which FormataDataGrid does not configure.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' A click on the column header row gives index -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub

        txtNUM_DOC.Text = DataGridView1.Rows(e.RowIndex).Cells("NumeroNFe").Value.ToString.Trim

        txtSER.Text = DataGridView1.Rows(e.RowIndex).Cells("Serie").Value.ToString.Trim

        txtDT_DOC.Text = DataGridView1.Rows(e.RowIndex).Cells("DataEmissao").Value.ToString.Trim
        ' A blank cancellation date shows the current date and time instead. A blank cell puts Now
        ' into txtDataCancelamento, while a filled cell is copied as it is.
        txtDataCancelamento.Text = IIf(DataGridView1.Rows(e.RowIndex).Cells("DataCancelamento").Value.ToString.Trim.Length = 0, Now(), DataGridView1.Rows(e.RowIndex).Cells("DataCancelamento").Value)

        ' Values other than "0" and "1" leave cmbIND_OPER at whatever it showed for the previous
        ' row.
        If DataGridView1.Rows(e.RowIndex).Cells("TipoOperacao").Value.ToString.Trim = "0" Then
            cmbIND_OPER.SelectedIndex = 0
        ElseIf DataGridView1.Rows(e.RowIndex).Cells("TipoOperacao").Value.ToString.Trim = "1" Then
            cmbIND_OPER.SelectedIndex = 1
        End If

        ' "C" maps to index 1 and "N" to index 0. Any other status leaves cmbCOD_SIT unchanged,
        ' but its change handler still runs on the next line.
        If DataGridView1.Rows(e.RowIndex).Cells("StatusNFe").Value.ToString.Trim = "C" Then
            cmbCOD_SIT.SelectedIndex = 1
        ElseIf DataGridView1.Rows(e.RowIndex).Cells("StatusNFe").Value.ToString.Trim = "N" Then
            cmbCOD_SIT.SelectedIndex = 0
        End If
        cmbCOD_SIT_SelectedIndexChanged(sender, e)

        txtCodigoServico.Text = DataGridView1.Rows(e.RowIndex).Cells("CodigoServico").Value.ToString.Trim
        btnCodigoServico_Click(sender, e)

        ' The verification group is shown only when the note carries a code. Both branches set the
        ' text box, so a code from the previously clicked row never remains.
        If DataGridView1.Rows(e.RowIndex).Cells("CodigoVerificacao").Value.ToString.Trim.Length > 0 Then
            grpCodigoVerificacao.Visible = True
            txtCodigoVerificacao.Text = DataGridView1.Rows(e.RowIndex).Cells("CodigoVerificacao").Value.ToString.Trim
        Else
            grpCodigoVerificacao.Visible = False
            txtCodigoVerificacao.Text = ""
        End If


        txtCOD_PART.Text = DataGridView1.Rows(e.RowIndex).Cells("CPFCNPJ").Value.ToString.Trim
        txtCOD_PART_LostFocus(sender, e)

        txtDiscriminacao.Text = DataGridView1.Rows(e.RowIndex).Cells("Discriminacao").Value.ToString.Trim

        txtVL_ISS.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorISS").Value
        txtVL_DOC.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorServicos").Value

        txtValorTotalRecebido.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorTotalRecebido").Value

        txtTotalDeducoes.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorDeducoes").Value
        txtTotalCredito.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorCredito").Value

        ' With ISS withheld ("S"), the withheld value copies the ISS value just placed in
        ' txtVL_ISS, so this step must stay after that assignment. Any other flag gives "0,00".
        If DataGridView1.Rows(e.RowIndex).Cells("ISSRetido").Value.ToString.Trim = "S" Then
            optISSRetidoS.Checked = True
            txtValorISSRetido.Text = txtVL_ISS.Text
        Else
            optISSRetidoN.Checked = True
            txtValorISSRetido.Text = "0,00"
        End If

        txtVL_PIS_RET.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorPIS").Value
        txtVL_COFINS_RET.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorCOFINS").Value
        txtINSS_RET.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorINSS").Value
        txtIRRF_RET.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorIR").Value
        txtCSLL_RET.Text = DataGridView1.Rows(e.RowIndex).Cells("ValorCSLL").Value

        txtAliqServico.Text = DataGridView1.Rows(e.RowIndex).Cells("AliquotaServicos").Value

        ' Locked after a row is loaded, so the number and party stay as read from the grid.
        txtNUM_DOC.Enabled = False
        txtCOD_PART.Enabled = False

    End Sub

    ''' <summary>
    ''' Disables all four web-service buttons first, then enables the pair for the chosen type. The
    ''' match is on the full item text, so any other text leaves all four disabled and both export
    ''' menu items as they were.
    ''' </summary>
    Private Sub cmbTipoOperacao_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoOperacao.SelectedIndexChanged
        btnWSSaoPauloEmitidas.Enabled = False
        btnWSGinfesEmitidas.Enabled = False

        btnWSSaoPauloRecebidas.Enabled = False
        btnWSGinfesRecebidas.Enabled = False

        If cmbTipoOperacao.Text = "0-Serviço Contratado" Then
            btnWSSaoPauloRecebidas.Enabled = True
            btnWSGinfesRecebidas.Enabled = True

            mnuArquivoNFSETomado.Enabled = True
            mnuArquivoNFSEPrestado.Enabled = False
        ElseIf cmbTipoOperacao.Text = "1-Serviço Prestado" Then
            btnWSSaoPauloEmitidas.Enabled = True
            btnWSGinfesEmitidas.Enabled = True

            mnuArquivoNFSETomado.Enabled = False
            mnuArquivoNFSEPrestado.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Exports the notes of type "1" for the txtDe to txtAte period into a text file in a chosen
    ''' folder. The file is named from CaixaEntrada, "NFSe" and the month and year of txtDe. A file
    ''' already at that path is deleted first.
    ''' </summary>
    Private Sub tspExportarArquivoNFSe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArquivoNFSEPrestado.Click

        Try
            Dim vDir As String = ""

            fbd.Description = "Diretorio Para Salvar o arquivo de Serviços Contratados"

            If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The trailing backslash lets the file name be appended directly below.
                vDir = fbd.SelectedPath & "\"
            Else
                vDir = ""
            End If

            If vDir.Length = 0 Then
                MsgBox("Nenhuma Pasta/Diretorio Selecionado para Gerar o Arquivo!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            ' The month is not zero-padded. A txtDe in month 3 gives a name ending in _NFSe_3_
            ' followed by the year and .txt.
            vDir = vDir & CaixaEntrada & "_" & "NFSe" & "_" & txtDe.Value.Month & "_" & txtDe.Value.Year & ".txt"

            If FileIO.FileSystem.FileExists(vDir) Then
                FileIO.FileSystem.DeleteFile(vDir)
                ' Pauses three seconds after the delete, holding the form for that time, before
                ' the export goes on.
                System.Threading.Thread.Sleep(3000)
            End If

            If vDir.Length > 0 Then
                Dim vRFD As TORROREXFuncoes.RFDNFS

                vRFD = New TORROREXFuncoes.RFDNFS(My.Settings.ConnectionStringDB2, _
                                                 My.Settings.ConnectionStringDB, _
                                                 My.Settings.ConnectionStringDB, _
                                                 CaixaEntrada)
                Dim DS As New DataSet
                ' The period is passed as the text of txtDe and txtAte, while the file name above
                ' uses txtDe.Value.
                vRFD.CarregaNotasRFDNFSParaExportar(DS, "1", txtDe.Text, txtAte.Text)
                ' ExportaArquivo runs only when the first table of the loaded DataSet has rows.
                If DS.Tables(0).Rows.Count > 0 Then ExportaArquivo(vDir, DS, "1")
            End If

            MsgBox("Salvo com sucesso!", MsgBoxStyle.Exclamation)
        Catch ex As Exception
            ' ex.ToString shows the exception type and stack trace as well as the message.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "ERROR")
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as the type "1" export, but loads notes of type "0" and uses "NFTSSP"
    ''' in the file name instead of "NFSe".
    ''' </summary>
    Private Sub ExportarArquivoNFSTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArquivoNFSETomado.Click

        Try
            Dim vDir As String = ""
            fbd.Description = "Diretorio Para Salvar o arquivo de Serviços Contratados"
            If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
                vDir = fbd.SelectedPath & "\"
            Else
                vDir = ""
            End If
            If vDir.Length = 0 Then
                MsgBox("Nenhuma Pasta/Diretorio Selecionado para Gerar o Arquivo!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            ' Same naming rule as the other export. A txtDe in month 3 gives a name ending in
            ' _NFTSSP_3_ followed by the year and .txt.
            vDir = vDir & CaixaEntrada & "_" & "NFTSSP" & "_" & txtDe.Value.Month & "_" & txtDe.Value.Year & ".txt"
            If FileIO.FileSystem.FileExists(vDir) Then
                FileIO.FileSystem.DeleteFile(vDir)
                System.Threading.Thread.Sleep(3000)
            End If
            If vDir.Length > 0 Then
                Dim vRFD As TORROREXFuncoes.RFDNFS
                vRFD = New TORROREXFuncoes.RFDNFS(My.Settings.ConnectionStringDB2, _
                                                 My.Settings.ConnectionStringDB, _
                                                 My.Settings.ConnectionStringDB, _
                                                 CaixaEntrada)
                Dim DS As New DataSet
                vRFD.CarregaNotasRFDNFSParaExportar(DS, "0", txtDe.Text, txtAte.Text)
                If DS.Tables(0).Rows.Count > 0 Then ExportaArquivo(vDir, DS, "0")
            End If
            MsgBox("Salvo com sucesso!", MsgBoxStyle.Exclamation)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "ERROR")
        End Try

    End Sub

End Class
