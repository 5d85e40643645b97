' Checks the incoming-invoice data loaded in DataGridView1 against tax conversion rules, stamps an
' accounting timestamp on selected records, and previews how selected invoices would be
' integrated. The rules check and the preview share the same gates: not a historical-database
' connection, entry movement type, and a configured default product use. Both then read form state
' (Identificacao, the NomeRegraConversao* fields, DefaulUsoNFEntrada) that must be set before any
' button is pressed. The rules check replaces the grid's contents with missing rules, while the
' timestamp and preview routines read the rows the user has currently selected in that same grid.
Imports System.Data.OleDb
Partial Public Class frm08
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' One handler serves four buttons; the button's Name picks the tax code and its matching rule
    ''' name, and the rest of the flow is shared. The grid ends either holding the missing rules
    ''' (user declines inclusion) or with its columns cleared (nothing missing, or after the
    ''' conversion dialog closes).
    ''' </summary>
    Private Sub ConsultarRegrasConversao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConsultarRegrasConversaoICMS.Click, btnConsultarRegrasConversaoIPI.Click, btnConsultarRegrasConversaoPISCOFINS.Click, btnConsultarRegrasConversaoICMSSN.Click

        ' A setting value of "S" marks a connection to the historical database, where this lookup
        ' is blocked.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Only the first character of the movement-type combo is tested, so any entry starting
        ' with "E" passes.
        If Mid(Me.cmbTipoMovimento.Text, 1, 1) <> "E" Then
            MsgBox("Funcionalidade Disponível Apenas para NFEs de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Missing rules are looked up against a default product use, so an empty or blank value
        ' stops here before any database work.
        If Me.DefaulUsoNFEntrada.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Uso Default dos Produtos na Entrada! Faça Primeiro a Configuração Desta Informação na Caixa de Entrada!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Stays empty if the sender matches none of the four names; the blank-rule check below
        ' then ends the routine.
        Dim CodigoImposto As String = ""
        Dim NomeRegraIntegracao As String = ""
        If sender.name = "btnConsultarRegrasConversaoICMS" Then
            CodigoImposto = "ICMS"
            NomeRegraIntegracao = Me.NomeRegraConversaoICMS
        ElseIf sender.name = "btnConsultarRegrasConversaoICMSSN" Then
            CodigoImposto = "ICMS-SN"
            NomeRegraIntegracao = Me.NomeRegraConversaoICMSSN
        ElseIf sender.name = "btnConsultarRegrasConversaoIPI" Then
            CodigoImposto = "IPI"
            NomeRegraIntegracao = Me.NomeRegraConversaoIPI
        ElseIf sender.name = "btnConsultarRegrasConversaoPISCOFINS" Then
            CodigoImposto = "PIS/COFINS"
            NomeRegraIntegracao = Me.NomeRegraConversaoPISCOFINS
        End If

        ' The input mailbox may have no rule configured for this tax, and then there is nothing to
        ' compare against.
        If NomeRegraIntegracao.Trim.Length = 0 Then
            MsgBox("Não Existe Regras Para Este Imposto Especificada no Cadastro da Caixa de Entrada", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Verificar as Regras Ausentes de " & CodigoImposto & " do Período de Datas Acima Selecionados? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Uses both configured connection strings and fills DataGridView1 with the rules missing
        ' for the mailbox, the txtDe–txtAte range, the tax and the default use.
        Dim ConversaoRegras As New TORROREXFuncoes.ConversaoRegras(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        ConversaoRegras.PopulaGridRegrasFaltantes(Me.DataGridView1, Identificacao, Me.txtDe.Text, Me.txtAte.Text, CodigoImposto, NomeRegraIntegracao, Me.DefaulUsoNFEntrada)

        ' The code below treats the grid's DataSource as a DataSet whose first table holds the
        ' missing rules, and later hands that same DataSet to the conversion dialog.
        Dim dsDataSet As New DataSet
        dsDataSet = CType(Me.DataGridView1.DataSource, DataSet)

        ' With no missing rules, the message is shown and the jump to Limpar clears the grid's
        ' columns.
        If dsDataSet.Tables(0).Rows.Count = 0 Then
            MsgBox("Não Existem Regras Faltantes Para o Imposto " & CodigoImposto & " no Período de Datas Acima Selecionado", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            GoTo Limpar
        End If

        ' The grid shows the outgoing CFOP/CST pair and the application code; the DE/PARA target
        ' columns and audit columns are hidden below.
        Me.DataGridView1.Columns("CFOP").HeaderText = "CFOP de Saída"
        Me.DataGridView1.Columns("CFOP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.Columns("CFOP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.DataGridView1.Columns("Descricao").HeaderText = "Descrição"
        Me.DataGridView1.Columns("Descricao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.Columns("Descricao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Me.DataGridView1.Columns("CST").HeaderText = "CST de Saída"
        Me.DataGridView1.Columns("CST").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.Columns("CST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.DataGridView1.Columns("Aplicacao").HeaderText = "Aplicação (até 9999)"
        Me.DataGridView1.Columns("Aplicacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.Columns("Aplicacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' These columns must exist in the returned table; a missing name makes the Columns lookup
        ' fail.
        Me.DataGridView1.Columns("CFOPPara").Visible = False
        Me.DataGridView1.Columns("CSTPara").Visible = False
        Me.DataGridView1.Columns("AplicacaoComportamento").Visible = False
        Me.DataGridView1.Columns("CodContIntegracao").Visible = False
        Me.DataGridView1.Columns("CodContAux1").Visible = False
        Me.DataGridView1.Columns("UsuarioManutencao").Visible = False
        Me.DataGridView1.Columns("DataHoraManutencao").Visible = False


        ' Every column sizes to its displayed cells except the one with the highest index, which
        ' fills the remaining width; with 12 columns, index 11 gets Fill.
        For i As Integer = 0 To Me.DataGridView1.ColumnCount - 1
            If i = Me.DataGridView1.ColumnCount - 1 Then
                Me.DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                Me.DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        ' Null cells display as blank, and long descriptions wrap onto extra lines.
        Me.DataGridView1.DefaultCellStyle.NullValue = ""
        Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False

        ' Every other row gets a light blue background to make long lists easier to read.
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        Me.DataGridView1.MultiSelect = True
        Me.DataGridView1.ReadOnly = True

        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Me.DataGridView1.RowHeadersVisible = True

        ' Answering No leaves the missing rules visible in the grid through Exit Sub; answering
        ' Yes opens the conversion dialog and then clears the grid.
        If MsgBox("Existem Regras Ausentes de " & CodigoImposto & " do Período de Datas Acima Selecionados. Deseja Inclui-las Neste Momento? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then

            ' The dialog receives everything it needs through properties: tax code, rule name,
            ' default use, Simples Nacional flag, the missing-rules DataSet, connection strings
            ' and login. It does not read this form's settings itself.
            Dim TelaConversao As New TORROREXFuncoes.frm08ConvINTE
            TelaConversao.TipoImpostoIntegracao = CodigoImposto.Trim
            TelaConversao.NomeRegraIntegracao = NomeRegraIntegracao.Trim
            TelaConversao.DefaulUsoNFEntrada = Me.DefaulUsoNFEntrada
            TelaConversao.OptanteSimplesNacional = Me.OptanteSimplesNacional
            TelaConversao.DataSet = dsDataSet
            TelaConversao.VindoTelaIntegracao = True
            TelaConversao.MySettingsConnectionStringDB2 = My.Settings.ConnectionStringDB2
            TelaConversao.MySettingsConnectionStringDB = My.Settings.ConnectionStringDB
            TelaConversao.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
            TelaConversao.TSPED = Me.TSPED
            ' Modal, so the grid is cleared only after the user closes the conversion dialog.
            TelaConversao.ShowDialog()
            GoTo Limpar
        End If
        Exit Sub
' Shared exit for the "nothing missing" and "dialog closed" paths; only the column definitions are
' removed.
Limpar:
        DataGridView1.Columns.Clear()


    End Sub


    ''' <summary>
    ''' Sets DataHoraContabil to the database server's current time for each selected grid row,
    ''' using the RFDNFE table when the model combo reads "NFe" and TORROREXArquivos when it reads
    ''' "ECF". Any other model value loops without updating. There is no transaction, so an
    ''' exception ends the loop and rows already updated stay updated.
    ''' </summary>
    Private Sub GravarDataHoraIntegracao()

        Dim ConnDB As New OleDbConnection
        Dim cmdTemp2 As New OleDbCommand

        Try

            Dim comando As String
            Dim SeqRecepcao As String
            Dim ChaveNFE As String

            ConnDB.ConnectionString = My.Settings.ConnectionStringDB
            cmdTemp2.Connection = ConnDB
            If ConnDB.State = ConnectionState.Closed Then ConnDB.Open()

            ' The progress bar counts selected rows; with 10 selected, the status moves from
            ' "Registro: 1/10" to "Registro: 10/10".
            Me.lblStatusProgressBar.Maximum = Me.DataGridView1.SelectedRows.Count
            Me.lblStatusProgressBar.Value = 0
            Me.lblStatus.Text = "Atualizando a Data Hora de Geração da Integração..."
            Me.lblStatusProgressBar.Visible = True
            ' Each UPDATE may run up to 90 seconds before timing out.
            cmdTemp2.CommandTimeout = 90
            For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1

                Me.lblStatusProgressBar.Value = i + 1
                Me.lblStatus.Text = "Registro: " & Me.lblStatusProgressBar.Value & "/" & Me.lblStatusProgressBar.Maximum
                ' Lets the form repaint the progress bar and status text while the loop holds the
                ' UI thread.
                Application.DoEvents()

                If Me.cmbModelo.Text = "NFe" Then
                    SeqRecepcao = Me.DataGridView1.SelectedRows(i).Cells("SeqRecepcao").Value.ToString.Trim
                    ChaveNFE = Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                    comando = "update RFDNFE set DataHoraContabil = getdate()"
                    comando = comando & " where ChaveAcessoNFE = ?"
                    ' SeqRecepcao is inserted as a number through Val, which reads leading digits
                    ' and yields 0 for text with none.
                    comando = comando & " and SeqRecepcao = " & Val(Me.DataGridView1.SelectedRows(i).Cells("SeqRecepcao").Value.ToString.Trim)
                    comando = comando & " and CaixaEntrada = ?"
                    cmdTemp2.CommandText = comando
                    ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue
                    ' calls must follow the order of the "?" marks in the command text; here that
                    ' is access key first, then mailbox.
                    cmdTemp2.Parameters.Clear()
                    cmdTemp2.Parameters.AddWithValue("@ChaveAcessoNFE", Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim)
                    ' A Nothing Identificacao is sent as an empty string, because a null value
                    ' would not match the mailbox column in the comparison.
                    cmdTemp2.Parameters.AddWithValue("@CaixaEntrada", If(Identificacao, ""))
                    cmdTemp2.ExecuteNonQuery()

                ElseIf Me.cmbModelo.Text = "ECF" Then
                    comando = "update TORROREXArquivos set DataHoraContabil = getdate()"
                    comando = comando & " where Identificacao = ?"
                    comando = comando & " and modelo = " & Funcoes.aspas("ECF")
                    comando = comando & " and NroFabricacao = ?"
                    comando = comando & " and DataMovimento = ?"
                    comando = comando & " and DataMovimentoAte = ?"
                    comando = comando & " and SeqRecepcao = " & Val(Me.DataGridView1.SelectedRows(i).Cells("SeqRecepcao").Value.ToString.Trim)
                    cmdTemp2.CommandText = comando
                    cmdTemp2.Parameters.Clear()
                    cmdTemp2.Parameters.AddWithValue("@Identificacao", If(Identificacao, ""))
                    cmdTemp2.Parameters.AddWithValue("@NroFabricacao", Me.DataGridView1.SelectedRows(i).Cells("NroFabricacao").Value.ToString.Trim)
                    ' Cell text is parsed with CDate under the current culture and re-emitted as
                    ' yyyy/MM/dd, a year-first form the database can read regardless of its own
                    ' date format.
                    cmdTemp2.Parameters.AddWithValue("@DataMovimento", Format(CDate(Me.DataGridView1.SelectedRows(i).Cells("DataMovimento").Value.ToString.Trim), "yyyy/MM/dd"))
                    cmdTemp2.Parameters.AddWithValue("@DataMovimentoAte", Format(CDate(Me.DataGridView1.SelectedRows(i).Cells("DataMovimentoAte").Value.ToString.Trim), "yyyy/MM/dd"))
                    cmdTemp2.ExecuteNonQuery()

                End If

            Next

        Catch ex As Exception
            ' Any failure, whether connection, SQL or date parsing, is shown to the user rather
            ' than raised to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
        Finally
            ' Runs on success and failure alike, restoring the status area and releasing the
            ' command and connection.
            Me.lblStatusProgressBar.Visible = False
            Me.lblStatus.Text = ""
            Me.Cursor = Cursors.Default
            cmdTemp2.Dispose()
            ConnDB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds one preview row per item of each selected invoice and shows them in the DE/PARA
    ''' preview dialog without writing anything. It repeats the three gates of the rules check and
    ''' also needs at least one selected row.
    ''' </summary>
    Private Sub bntPreviaNFEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntPreviaNFEntrada.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If Mid(Me.cmbTipoMovimento.Text, 1, 1) <> "E" Then
            MsgBox("Funcionalidade Disponível Apenas para NFEs de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If Me.DefaulUsoNFEntrada.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Uso Default dos Produtos na Entrada! Faça Primeiro a Configuração Desta Informação na Caixa de Entrada!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma NF Selecionada para a Integração", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If


        If MsgBox("Deseja Visualizar a Previa de Integração das Notas Selecionadas ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim dsDataSet As DataSet

        ' All columns are untyped strings; numbers are stored already formatted as text for
        ' display.
        Dim Tabela As New DataTable("Tabela")
        Dim Linha As DataRow
        Dim ChaveNFE, NumeroNF, Serie, Numero, CNPJCPFEmitente As String

        Tabela.Columns.Add("CNPJCPFEmitente")
        Tabela.Columns.Add("Serie")
        Tabela.Columns.Add("Numero")
        Tabela.Columns.Add("Data Entrada")
        Tabela.Columns.Add("Produto")
        Tabela.Columns.Add("Descricao")
        Tabela.Columns.Add("Valtot")
        Tabela.Columns.Add("CFOPItem")
        Tabela.Columns.Add("CST")
        Tabela.Columns.Add("Aplicacao")
        Tabela.Columns.Add("ValorBaseICMS")
        Tabela.Columns.Add("ICMS")
        Tabela.Columns.Add("ReducaoBaseICMS")
        Tabela.Columns.Add("ValorICMS")
        Tabela.Columns.Add("ValorBaseICMSSubs")
        Tabela.Columns.Add("IcmsSubs")
        Tabela.Columns.Add("ValorICMSSubs")
        Tabela.Columns.Add("CSTIpi")
        Tabela.Columns.Add("ValorIPI")
        Tabela.Columns.Add("CSTPisCofins")
        Tabela.Columns.Add("BaseCalculoPisCofins")
        Tabela.Columns.Add("PIS")
        Tabela.Columns.Add("ValorPIS")
        Tabela.Columns.Add("COFINS")
        Tabela.Columns.Add("ValorCOFINS")

        ' Selected rows must carry Serie, Numero, CNPJCPFEmitente, NumeroNFE and ChaveAcessoNFE
        ' cells.
        For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1

            Serie = Me.DataGridView1.SelectedRows(i).Cells("Serie").Value.ToString.Trim
            Numero = Me.DataGridView1.SelectedRows(i).Cells("Numero").Value.ToString.Trim
            CNPJCPFEmitente = Me.DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
            NumeroNF = Me.DataGridView1.SelectedRows(i).Cells("NumeroNFE").Value.ToString.Trim
            ChaveNFE = Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim

            ' Each invoice is passed to GeraNovaContabilizacaoNF with the ICMS, IPI and PIS/COFINS
            ' rule names, the default use and the product-registry rule. Its RS header and
            ' DataItens item table are then read to build the rows.
            Dim SaidaS10 As New GeraNovaContabilizacaoNF(My.Settings.ConnectionStringDB, CNPJCPFEmitente, Serie, Numero, NumeroNF, ChaveNFE, "S", Identificacao, Me.NomeRegraConversaoICMS, Me.NomeRegraConversaoIPI, Me.NomeRegraConversaoPISCOFINS, Me.DefaulUsoNFEntrada, Me.RegraConversaoCadProdutos)
            ' Header fields (emitter, series, number, entry date) repeat on every item row of the
            ' same invoice.
            For a As Integer = 0 To SaidaS10.DataItens.Rows.Count - 1

                Linha = Tabela.NewRow()
                Linha("CNPJCPFEmitente") = SaidaS10.RS.CNPJCPFEmitente.Trim
                Linha("Serie") = SaidaS10.RS.Serie.Trim
                Linha("Numero") = SaidaS10.RS.Numero.Trim
                Linha("Data Entrada") = SaidaS10.RS.DataEntradaSaidaApuracao
                Linha("Produto") = SaidaS10.DataItens.Rows(a).Item("CodigoProdutoEfetivado").ToString.Trim
                ' The effective product code is preferred; when it is blank, the invoice's own
                ' product code is shown instead.
                If Linha("Produto").ToString.Trim.Length = 0 Then Linha("Produto") = SaidaS10.DataItens.Rows(a).Item("CodigoProduto").ToString.Trim
                Linha("Descricao") = SaidaS10.DataItens.Rows(a).Item("Descricao").ToString.Trim
                ' Val only accepts a period as the decimal separator, so commas are converted
                ' first: "1234,5" becomes 1234.5 and formats with two decimals, using the current
                ' culture's separator in the output.
                Linha("Valtot") = Format(Val(SaidaS10.DataItens.Rows(a).Item("Valtot").Replace(",", ".")), "#0.00")
                Linha("CFOPItem") = SaidaS10.DataItens.Rows(a).Item("CFOPItem").ToString.Trim
                Linha("CST") = SaidaS10.DataItens.Rows(a).Item("Tributacao").ToString.Trim
                Linha("Aplicacao") = SaidaS10.DataItens.Rows(a).Item("UsoNFEntrada").ToString.Trim
                Linha("ValorBaseICMS") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ValorBaseICMS").ToString.Replace(",", ".")), "#0.00")
                Linha("ICMS") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ICMS").ToString.Replace(",", ".")), "#0.00")
                Linha("ReducaoBaseICMS") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ReducaoBaseICMS").ToString.Replace(",", ".")), "#0.00")
                Linha("ValorICMS") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ValorICMS").ToString.Replace(",", ".")), "#0.00")
                Linha("ValorBaseICMSSubs") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ValorBaseICMSSubs").ToString.Replace(",", ".")), "#0.00")
                Linha("IcmsSubs") = Format(Val(SaidaS10.DataItens.Rows(a).Item("IcmsSubs").ToString.Replace(",", ".")), "#0.00")
                Linha("ValorICMSSubs") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ValorICMSSubs").ToString.Replace(",", ".")), "#0.00")
                Linha("CSTIpi") = SaidaS10.DataItens.Rows(a).Item("TributacaoIPI").ToString.Trim
                Linha("ValorIPI") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ValorIPI").ToString.Replace(",", ".")), "#0.00")
                Linha("CSTPisCofins") = SaidaS10.DataItens.Rows(a).Item("TributacaoPIS").ToString.Trim
                Linha("BaseCalculoPisCofins") = Format(Val(SaidaS10.DataItens.Rows(a).Item("BaseCalculoPisCofins").ToString.Replace(",", ".")), "#0.00")
                ' The PIS and COFINS rates keep four decimals, while the amounts beside them keep
                ' two.
                Linha("PIS") = Format(Val(SaidaS10.DataItens.Rows(a).Item("PIS").ToString.Replace(",", ".")), "#0.0000")
                Linha("ValorPIS") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ValorPIS").ToString.Replace(",", ".")), "#0.00")
                Linha("COFINS") = Format(Val(SaidaS10.DataItens.Rows(a).Item("COFINS").ToString.Replace(",", ".")), "#0.0000")
                Linha("ValorCOFINS") = Format(Val(SaidaS10.DataItens.Rows(a).Item("ValorCOFINS").ToString.Replace(",", ".")), "#0.00")
                Tabela.Rows.Add(Linha)

            Next

        Next

        ' The preview dialog expects a DataSet, so the single table is wrapped in one.
        dsDataSet = New DataSet
        dsDataSet.Tables.Add(Tabela)

        ' Origem "PREVIA" tells the shared DE/PARA form it is in preview mode for this data.
        Dim frm08PreviaReclassificacao As New frm08ConvINTERegraNFE
        frm08PreviaReclassificacao.Text = "(08) - Previa Integração NF Entradas 'DE/PARA'"
        frm08PreviaReclassificacao.Origem = "PREVIA"
        frm08PreviaReclassificacao.DataSet = dsDataSet
        frm08PreviaReclassificacao.ShowDialog()

    End Sub


    ''' <summary>
    ''' Trims the text, then pads it with spaces or cuts it to exactly Tamanho characters: ("AB", 5)
    ''' gives "AB" plus three spaces, and ("ABCDEFG", 3) gives "ABC".
    ''' </summary>
    Private Function EspacosDireita(ByVal Conteudo As String, ByVal Tamanho As Integer) As String
        EspacosDireita = Mid(Conteudo.Trim & Space(Tamanho), 1, Tamanho)
    End Function


End Class
