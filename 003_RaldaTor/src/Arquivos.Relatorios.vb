' Builds four reports for the class and shows each one in a modal report viewer. They are an audit
' of changes to ECF records with the tax recomputed, a list of ECF files with their processing
' protocol taken from a grid, ECF receipts that carry a consumer CPF, and SAT receipts with their
' items. Each method fills a typed table row by row, wraps it in a DataSet, binds the report to it
' and, for three of the reports, sets header formulas from NomeCaixaentrada, Identificacao, DataDe
' and DataAte. The database methods share the instance's DB connection, command cmd, reader RS and
' SQL string; each opens DB when it is closed and closes it in Finally. Errors raised inside the
' Try blocks are shown in a message box and are not passed back to the caller.
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO.StringReader
Imports System.Text.RegularExpressions


Imports System.Net.Mail
Imports System.Windows.Forms.ComponentModel
Imports HtmlAgilityPack

Partial Public Class Arquivos

    ''' <summary>
    ''' Lists the audit-log changes to ECF files of Identificacao between DataDe and DataAte. Each
    ''' line also gets the product description, the tax setting registered for the product, and the
    ''' tax the item value would bear under the previous content and under the current content.
    ''' </summary>
    Public Sub RelatorioErro08Auditoria()

        ' A second connection for the lookups made for each row, so they can run through cmd1
        ' while RS is still open and being read on the shared command.
        Dim ConnDB As New OleDbConnection
        Dim cmd1 As New OleDbCommand

        Dim linha As String
        Dim DescricaoProduto As String

        Dim found As Boolean
        Dim cf As Decimal
        Dim al As Decimal

        Dim ds As New ZALSALIX_Relatorios.ZALSALIX_RelArqAuditoriaECFDataTable
        Dim inforow As ZALSALIX_Relatorios.ZALSALIX_RelArqAuditoriaECFRow


        Try

            If Me.DB.State = ConnectionState.Closed Then
                Me.DB.Open()
            End If
            ' An SPED connection string takes priority when it is set; a blank one falls back to
            ' the application setting.
            If Me.ConnectionStringSPED.Trim.Length <> 0 Then
                ConnDB.ConnectionString = ConnectionStringSPED
            Else
                ConnDB.ConnectionString = My.Settings.ConnectionStringDB
            End If

            cmd1.Connection = ConnDB
            If ConnDB.State = ConnectionState.Closed Then
                ConnDB.Open()
            End If

            SQL = " Select  "
            SQL = SQL & " Identificacao,"
            SQL = SQL & " Modelo,"
            SQL = SQL & " Datamovimento,"
            SQL = SQL & " NroFabricacao,"
            SQL = SQL & " SeqRecepcao,"
            SQL = SQL & " Produto,"
            ' Rows that agree on every grouped column collapse into one line whose ValorItem is
            ' the sum, with nulls counted as zero. The grouped columns include the change time,
            ' which the smalldatetime conversion rounds to the minute.
            SQL = SQL & " Sum(isnull(ValorItem,0)) ValorItem, "
            SQL = SQL & " ErroAuditoria,"
            SQL = SQL & " ConteudoAnterior,"
            SQL = SQL & " ConteudoAtual,"
            SQL = SQL & " CONVERT(smalldatetime,DataHoraAlteracao ) as DataHoraAlteracao ,"
            SQL = SQL & " UsuarioAlteracao"

            SQL = SQL & " From RFDArquivosAuditLogAlteracao with(nolock)"
            SQL = SQL & " Where identificacao = " & Funcoes.aspas(Identificacao)
            SQL = SQL & " And   modelo = 'ECF'"
            SQL = SQL & " And   Datamovimento between" & Funcoes.SQLDate(Me.DataDe, "S", "smalldatetime") & "and" & Funcoes.SQLDate(Me.DataAte, "S", "smalldatetime")
            SQL = SQL & " Group By Produto,  NroFabricacao, ConteudoAnterior, ConteudoAtual, UsuarioAlteracao, CONVERT(smalldatetime,DataHoraAlteracao ) , Modelo, "
            SQL = SQL & " DataMovimento, SeqRecepcao, Identificacao, ErroAuditoria"

            ' The main query runs on the shared cmd, not on cmd1, and stays open as RS for the
            ' whole loop.
            cmd.CommandText = SQL
            Me.RS = cmd.ExecuteReader

            While Me.RS.Read

                ' The logged Produto may be a barcode. The first lookup replaces it with the
                ' product code when produtosCB has a row for that CB; otherwise linha keeps the
                ' logged value.
                linha = Me.RS.Item("Produto").ToString.Trim

                'pesquisar na tabela de produtosConv
                Dim ConteudoCadastro As String = ""


                DescricaoProduto = ""
                found = False


                SQL = " Select Produto"
                SQL = SQL & " From produtosCB with (NOLOCK)"
                SQL = SQL & " Where	CB = " & Funcoes.aspas(linha)
                cmd1.CommandText = SQL
                Dim RS1 = cmd1.ExecuteReader
                If RS1.Read Then
                    linha = RS1.Item("Produto").ToString.Trim
                    found = True
                End If
                ' RS1 must be closed before cmd1 runs again on ConnDB.
                RS1.Close()

                
                ' The registered setting is SaidaCST plus the ECF ICMS rate, taken from the
                ' ProdutosSefaz row for UF whose validity window contains the movement date. With
                ' no such row the left join leaves SaidaCST null, and isnull supplies the
                ' placeholder text.
                SQL = " Select descricao,  ConteudoCadastro = isnull(SaidaCST + ' - Aliq: ' + convert(varchar(10),SaidaICMSAliqECF) + '%','<sem_sincronizacao_sefaz>')"
                SQL = SQL & " from	Produtos p with (NOLOCK) "
                SQL = SQL & " Left Join ProdutosSefaz s with (NOLOCK) "
                SQL = SQL & " ON (s.Produto = p.Produto and  s.UF = " & Funcoes.aspas(Me.UF)
                SQL = SQL & " and " & Funcoes.SQLDate(Me.RS.Item("DataMovimento").ToString, "S", "smalldatetime") & " between s.VigenciaInicio and s.VigenciaFinal " & Funcoes.AjustaAtividade(Me.IndAtiv, "s") & ")"
                ' Matches linha against either the barcode or the product code read as bigint;
                ' try_convert gives null for non-numeric values, so those products never match.
                ' Only the first matching row is read, and when none matches the description and
                ' the setting stay empty.
                SQL = SQL & " Where ( try_convert(bigint,p.CB) = " & Funcoes.aspas(linha) & " OR try_convert(bigint,p.Produto)  = " & Funcoes.aspas(linha) & ")"

                cmd1.CommandText = SQL
                RS1 = cmd1.ExecuteReader
                If RS1.Read Then
                    ConteudoCadastro = RS1.Item("ConteudoCadastro").ToString.Trim
                    DescricaoProduto = RS1.Item("descricao").ToString.Trim
                End If
                RS1.Close()


                ' The rate is whatever follows the first T, divided by 100: a content such as
                ' T1800 splits into an empty part and 1800, so cf = 18. Can-T also splits in two
                ' (Can- and an empty part), so it is excluded explicitly. Content with no T leaves
                ' the rate at 0.
                If Me.RS.Item("ConteudoAnterior").ToString.Split("T").Count > 1 And Me.RS.Item("ConteudoAnterior").ToString.Trim <> "Can-T" Then
                    cf = CDec(Me.RS.Item("ConteudoAnterior").ToString.Split("T")(1) / 100)
                Else
                    cf = 0
                End If

                ' The current content is parsed the same way to give al.
                If Me.RS.Item("ConteudoAtual").ToString.Split("T").Count > 1 And Me.RS.Item("ConteudoAtual").ToString.Trim <> "Can-T" Then
                    al = CDec(Me.RS.Item("ConteudoAtual").ToString.Split("T")(1) / 100)
                Else
                    al = 0
                End If

                inforow = ds.NewRow

                inforow.Identificacao = Me.Identificacao
                inforow.Modelo = Me.RS.Item("modelo").ToString
                ' CDate must be able to read DataMovimento; a value it cannot read raises, and the
                ' generic handler then ends the whole report.
                inforow.DataMovimento = Format(CDate(Me.RS.Item("DataMovimento").ToString), "dd/MM/yyyy")

                inforow.Produto = Me.RS.Item("Produto").ToString
                inforow.ValorItem = CDec(Me.RS.Item("ValorItem").ToString)
                inforow.SeqRecepcao = Me.RS.Item("SeqRecepcao").ToString

                inforow.DescricaoProduto = DescricaoProduto
                ' The tax is ValorItem times the rate as a percentage: ValorItem 50 with cf 18
                ' gives 50 × 0.18 = 9.00, formatted with two decimals. A zero rate gives 0.00.
                inforow.ImpostoAnterior = Format(CDec(Me.RS.Item("ValorItem").ToString) * (cf / 100), "#0.00")
                inforow.ImpostoAtual = Format(CDec(Me.RS.Item("ValorItem").ToString) * (al / 100), "#0.00")

                inforow.ConteudoAnterior = Me.RS.Item("ConteudoAnterior").ToString
                inforow.ConteudoAtual = Me.RS.Item("ConteudoAtual").ToString
                inforow.ConteudoCadastro = ConteudoCadastro

                inforow.NroFabricacao = Me.RS.Item("NroFabricacao").ToString
                inforow.DataHoraAlteracao = Me.RS.Item("DataHoraAlteracao").ToString
                inforow.UsuarioAlteracao = Me.RS.Item("UsuarioAlteracao").ToString

                ds.Rows.Add(inforow)

            End While

            Me.RS.Close()

            Dim oReport As New rptArquivosAuditLogAlteracao_
            Dim oViewer As New TorreNo.rptViewer

            Dim oDS As New DataSet
            oDS.Tables.Add(ds)
            oReport.SetDataSource(oDS.Tables(0))

            ' Formula text is a Crystal string literal in single quotes, so a single quote in the
            ' name is doubled.
            oReport.DataDefinition.FormulaFields("NomeEmpresa").Text = "'" & Me.NomeCaixaentrada.ToString.Trim.Replace("'", "''") & "'"
            oReport.DataDefinition.FormulaFields("CNPJ").Text = "'" & Me.Identificacao.ToString.Trim & "'"
            ' Mid takes up to eight characters starting at the fourth: a DataDe written as
            ' dd/MM/yyyy becomes MM/yyyy.
            oReport.DataDefinition.FormulaFields("Data").Text = "'" & Microsoft.VisualBasic.Mid(Me.DataDe, 4, 8) & "'"
            oViewer.rptDocument = oReport
            ' ShowDialog blocks until the viewer is closed, so both connections stay open until
            ' then.
            oViewer.ShowDialog()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' Both connections are closed whether the report was shown or an error was caught. DB
            ' is closed even if it was already open on entry.
            If Me.DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If

            If ConnDB.State = ConnectionState.Open Then
                ConnDB.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Builds the protocol report from rows already loaded in the given grid, without any query.
    ''' The grid must have every column named below.
    ''' </summary>
    Public Sub RelatorioECFcomProtocolo(ByRef DataGridView As DataGridView)

        Dim ds As New ZALSALIX_Relatorios.ZALSALIX_RelECFcomProtocoloDataTable()
        Dim inforow As ZALSALIX_Relatorios.ZALSALIX_RelECFcomProtocoloRow
        Dim linha As Integer

        Try

            ' Every grid row is copied, with each cell trimmed to text. A cell whose Value is
            ' Nothing raises on ToString, and the generic handler ends the report with a message.
            For linha = 0 To DataGridView.Rows.Count - 1

                inforow = ds.NewRow
                inforow.DataMovimento = DataGridView.Rows(linha).Cells("DataMovimento").Value.ToString.Trim
                inforow.DataHoraProcessamentoSefaz = DataGridView.Rows(linha).Cells("DataHoraProcessamentoSefaz").Value.ToString.Trim
                inforow.DataHoraRecepcao = DataGridView.Rows(linha).Cells("DataHoraRecepcao").Value.ToString.Trim
                inforow.NomeArquivo = DataGridView.Rows(linha).Cells("NomeArquivo").Value.ToString.Trim
                inforow.NroFabricacao = DataGridView.Rows(linha).Cells("NroFabricacao").Value.ToString.Trim
                inforow.ProtocoloSefaz = DataGridView.Rows(linha).Cells("ProtocoloSefaz").Value.ToString.Trim
                inforow.Modelo = DataGridView.Rows(linha).Cells("Modelo").Value.ToString.Trim
                inforow.QtdeCupomProcesadoSefaz = DataGridView.Rows(linha).Cells("QtdeCupomProcesadoSefaz").Value.ToString.Trim
                inforow.QtdeRegistros = DataGridView.Rows(linha).Cells("QtdeRegistros").Value.ToString.Trim
                inforow.SeqRecepcao = DataGridView.Rows(linha).Cells("SeqRecepcao").Value.ToString.Trim
                inforow.UltimaMensagemSefaz = DataGridView.Rows(linha).Cells("UltimaMensagemSefaz").Value.ToString.Trim
                inforow.DataMovimentoAte = DataGridView.Rows(linha).Cells("DataMovimentoAte").Value.ToString.Trim
                ds.Rows.Add(inforow)

            Next


            Dim oReport As New rptECFProcotolo_
            Dim oViewer As New TorreNo.rptViewer

            Dim oDS As New DataSet
            oDS.Tables.Add(ds)
            oReport.SetDataSource(oDS.Tables(0))
            oReport.DataDefinition.FormulaFields("NomeEmpresa").Text = "'" & Me.NomeCaixaentrada.ToString.Trim.Replace("'", "''") & "'"
            oReport.DataDefinition.FormulaFields("CNPJ").Text = "'" & Me.Identificacao.ToString.Trim & "'"
            ' This report carries the whole of DataDe in Data and adds DataAte as DataFinal, so
            ' the header shows the full range.
            oReport.DataDefinition.FormulaFields("Data").Text = "'" & Me.DataDe & "'"
            oReport.DataDefinition.FormulaFields("DataFinal").Text = "'" & Me.DataAte & "'"
            oViewer.rptDocument = oReport
            oViewer.ShowDialog()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' DB is closed here as in the other reports, so an open DB connection that a caller
            ' relies on is closed after this runs.
            If Me.DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Lists ECF receipt records of type E14 for NroFabricacao and the date range. Value, CPF,
    ''' name, COO and NroFabricacao are cut out of the fixed-position text in registro.
    ''' </summary>
    Public Sub RelatorioCuponsPorCPF()

        Dim ds As New ZALSALIX_Relatorios.ZALSALIX_CuponsComCPFDataTable()
        Dim inforow As ZALSALIX_Relatorios.ZALSALIX_CuponsComCPFRow

        Try
            If Me.DB.State = ConnectionState.Closed Then
                Me.DB.Open()
            End If

            SQL = "Select"
            ' Each field is a fixed slice of the record text (start, length); a change to the
            ' record layout means changing these offsets and lengths together.
            SQL = SQL + " ValorLiq  = substring(registro, 109,14),"
            SQL = SQL + " Datamovimento,"
            SQL = SQL + " CPF = substring(registro, 178,14),"
            SQL = SQL + " Nome = substring(registro, 138,40),"
            SQL = SQL + " COO = substring(registro,53,6),"
            SQL = SQL + " NroFabricacao = substring(registro, 4,20)"
            SQL = SQL + " FROM	RFDREGISTROS with(nolock) "
            SQL = SQL + " where identificacao = " & Funcoes.aspas(Me.Identificacao)
            SQL = SQL + " And modelo  = 'ECF'"
            SQL = SQL + " And Datamovimento between" & Funcoes.SQLDate(Me.DataDe, "S", "smalldatetime") & "and" & Funcoes.SQLDate(Me.DataAte, "S", "smalldatetime")
            SQL = SQL + " And NroFabricacao  =" & Funcoes.aspas(Me.NroFabricacao)
            SQL = SQL + " And modelo = 'ECF'"
            SQL = SQL + " And tipo = 'E14'"
            ' COO is a substring, so the rows are sorted as text.
            SQL = SQL + " Order By COO "

            Me.cmd.CommandText = SQL
            Me.RS = cmd.ExecuteReader
            While Me.RS.Read

                inforow = ds.NewRow
                inforow.DataMovimento = Format(CDate(Me.RS.Item("DataMovimento").ToString), "dd/MM/yyyy")
                ' The value slice is read as a number of cents: a slice of 00000000001250 gives
                ' 1250 / 100 = 12.50.
                inforow.ValorLiq = CDec(Funcoes.MyVal(Me.RS.Item("ValorLiq").ToString) / 100)
                inforow.COO = Me.RS.Item("COO").ToString
                inforow.Nome = Me.RS.Item("Nome").ToString
                inforow.NroFabricacao = Me.RS.Item("NroFabricacao").ToString
                inforow.CPF = Me.RS.Item("CPF").ToString
                ds.Rows.Add(inforow)

            End While
            Me.RS.Close()

            Dim oReport As New rptCuponsComCPF_
            Dim oViewer As New TorreNo.rptViewer

            Dim oDS As New DataSet
            oDS.Tables.Add(ds)
            oReport.SetDataSource(oDS.Tables(0))

            oReport.DataDefinition.FormulaFields("NomeEmpresa").Text = "'" & Me.NomeCaixaentrada.ToString.Trim.Replace("'", "''") & "'"
            oReport.DataDefinition.FormulaFields("CNPJ").Text = "'" & Me.Identificacao.ToString.Trim & "'"
            oReport.DataDefinition.FormulaFields("Data").Text = "'" & Microsoft.VisualBasic.Mid(Me.DataDe, 4, 8) & "'"
            oViewer.rptDocument = oReport
            oViewer.ShowDialog()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If Me.DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Prints SAT receipts with their items for one CaixaEntrada and a comma-separated list of
    ''' access keys. A single batch of two statements does the work: it first copies the receipt
    ''' headers into the temporary table #RFDSAT, then joins that table to RFDSATITEM so every item
    ''' line carries its receipt's header fields.
    ''' </summary>
    Public Sub RelatorioCupomSAT(ByRef CaixaEntrada As String, ByRef Chaves As String)

        Dim ds As New ZALSALIX_Relatorios.ZALSALIX_CupomSATDataTable()
        Dim inforow As ZALSALIX_Relatorios.ZALSALIX_CupomSATRow

        Try
            If Me.DB.State = ConnectionState.Closed Then
                Me.DB.Open()
            End If

            SQL = " SELECT 'CUPOM FISCAL ELETRONICO - SAT' AS TIPODOCUMENTO "
            SQL &= "        ,DOC.CAIXAENTRADA "
            SQL &= " 	     ,DOC.CHAVEACESSONFE AS CHAVE"
            SQL &= " 	     ,DOC.NSERIESAT AS SERIE"
            SQL &= "        ,DOC.NUMERONFE  "
            SQL &= "        ,CAD.NOMEINTERVENTOR "
            SQL &= "  	     ,''                     AS NOME_FANTASIA "
            SQL &= "        ,'Endereço: ' + UPPER(RTRIM(CAD.ENDERECO))  + ', Nº' + RTRIM(CAD.NRO) + ' - Não Informado ' + ' - Bairro: ' + UPPER(RTRIM(CAD.BAIRRO)) + ' - CEP: ' + RTRIM(CAD.CEP)  + ' - ' + UPPER(RTRIM(CAD.CIDADE))  + ' - ' + RTRIM(CAD.UF) AS ENDERECO"
            SQL &= " 	     ,CAD.IDENTIFICACAO      "
            SQL &= " 	     ,CAD.IE              "
            SQL &= " 	     ,CAD.INSCRICAOMUNICIPAL "
            SQL &= " 	     ,DOC.CNPJCPF "
            SQL &= "  	     ,DOC.RAZAOSOCIAL  "
            SQL &= " 	     ,DOC.VALORTOTAL "
            SQL &= " 	     ,DOC.VDESCSUBTOT        "
            SQL &= " 	     ,DOC.VACRESSUBTOT	"
            SQL &= " 	     ,DOC.VCFELEI12741"
            SQL &= " 	     ,0.00 AS VALDINHEIRO"
            SQL &= " 	     ,0.00 AS VALTROCO"
            SQL &= " 	     ,DOC.OBSCONTRIBUINTE "
            ' Styles 103 and 8 give dd/mm/yyyy and hh:mi:ss, joined by a space into one text
            ' field.
            SQL &= "        ,convert(varchar, DATAEMISSAO ,103) + ' ' + convert(varchar, HORAEMISSAO ,8) AS DATAHORA"
            SQL &= "   INTO #RFDSAT"
            SQL &= "   FROM RFDSAT AS DOC WITH (NOLOCK) JOIN RFDCAIXAENTRADA AS CAD WITH (NOLOCK) ON (DOC.CAIXAENTRADA = CAD.IDENTIFICACAO)"
            ' Single quotes in CaixaEntrada are doubled inside the literal.
            SQL &= "  WHERE DOC.CAIXAENTRADA   = '" & Replace(CaixaEntrada, "'", "''") & "'"
            Dim MarcadoresChaves As String = ""
            ' The parameters are cleared first, so any left over from another use of the shared
            ' cmd cannot shift the placeholders.
            Me.cmd.Parameters.Clear()
            ' A key may arrive bare or wrapped in single quotes with its inner quotes doubled; the
            ' wrapping is removed and blank keys are skipped. For Chaves = 'A1', B2, , the loop
            ' builds ?,? bound to A1 and B2.
            For Each ItemChave As String In Chaves.Split(","c)
                Dim ValorChave As String = ItemChave.Trim
                If ValorChave.Length >= 2 AndAlso ValorChave.StartsWith("'") AndAlso ValorChave.EndsWith("'") Then
                    ValorChave = ValorChave.Substring(1, ValorChave.Length - 2).Replace("''", "'")
                End If
                If ValorChave.Length = 0 Then
                    Continue For
                End If
                If MarcadoresChaves.Length <> 0 Then
                    MarcadoresChaves &= ","
                End If
                MarcadoresChaves &= "?"
                ' OLE DB binds ? placeholders by position, so the order of the parameters must
                ' match the order of the placeholders. The name only has to be distinct, numbered
                ' from the current count as @Chave0, @Chave1 and so on.
                Me.cmd.Parameters.AddWithValue("@Chave" & Me.cmd.Parameters.Count.ToString, ValorChave)
            Next
            SQL &= "    AND DOC.CHAVEACESSONFE IN (" & MarcadoresChaves & ")"
            ' This second SELECT sits in the same command text as the SELECT INTO, which is what
            ' lets it see #RFDSAT.
            SQL &= " SELECT TIPODOCUMENTO AS TIPODOCUMENTO"
            SQL &= "        ,DOC.NUMERONFE          AS EXTRATO"
            SQL &= "        ,DOC.CHAVE              AS CHAVE"
            SQL &= "        ,DOC.SERIE              AS SERIE"
            SQL &= "        ,DOC.NOMEINTERVENTOR    AS NOME_RAZAOSOCIAL"
            SQL &= " 	     ,''                     AS NOME_FANTASIA"
            SQL &= "        ,DOC.ENDERECO           AS ENDERECO"
            SQL &= " 	     ,DOC.IDENTIFICACAO      AS CNPJCPF"
            SQL &= " 	     ,DOC.IE                 AS IE"
            SQL &= " 	     ,DOC.INSCRICAOMUNICIPAL AS IM"
            SQL &= " 	     ,DOC.CNPJCPF            AS CNPJ_CONSUMIDOR"
            SQL &= "  	     ,DOC.RAZAOSOCIAL        AS NOME_CONSUMIDOR"
            SQL &= " 	     ,DOC_ITEM.SEQUENCIAL    AS SEQ_ITEM"
            SQL &= " 	     ,DOC_ITEM.CODIGOPRODUTO AS CODIGO"
            SQL &= " 	     ,DOC_ITEM.DESCRICAO     AS DESCRICAO"
            SQL &= " 	     ,DOC_ITEM.QTDE          AS QTDE"
            SQL &= " 	     ,DOC_ITEM.UNIDADE       AS UNIDADE"
            SQL &= " 	     ,DOC_ITEM.VALUNI        AS VAL_ITEM"
            ' VAL_TR is always 0, and VAL_DINHEIRO and VAL_TROCO come from the 0.00 constants
            ' stored in #RFDSAT.
            SQL &= " 	     ,0                      AS VAL_TR"
            SQL &= "  	     ,DOC_ITEM.VALTOT        AS VAL_TOTAL_ITEM"
            SQL &= " 	     ,DOC.VALORTOTAL         AS VAL_TOTAL_NF"
            SQL &= " 	     ,DOC.VDESCSUBTOT        AS VAL_DESCONTO"
            SQL &= " 	     ,DOC.VACRESSUBTOT	     AS VAL_ACRESCIMO"
            SQL &= " 	     ,DOC.VCFELEI12741       AS VAL_TRIBUTOS"
            SQL &= " 	     ,DOC.VALDINHEIRO        AS VAL_DINHEIRO"
            SQL &= " 	     ,DOC.VALTROCO           AS VAL_TROCO"
            SQL &= "        ,DOC_ITEM.DescontoItem  AS Desconto"
            SQL &= " 	     ,DOC.OBSCONTRIBUINTE    AS OBS_CONTRIBUINTE"
            SQL &= " 	     ,DOC.DATAHORA          AS DATAHORA"
            ' Because this is an inner join, a receipt with no item rows produces no report lines.
            SQL &= "   FROM #RFDSAT AS DOC WITH (NOLOCK) JOIN RFDSATITEM      AS DOC_ITEM WITH (NOLOCK) ON (DOC.CAIXAENTRADA = DOC_ITEM.CAIXAENTRADA "
            SQL &= "                                                                                    AND DOC.CHAVE        = DOC_ITEM.CHAVEACESSONFE)  "

            Me.cmd.CommandText = SQL
            Me.RS = cmd.ExecuteReader

            While Me.RS.Read

                inforow = ds.NewRow
                inforow.TIPODOCUMENTO = Me.RS.Item("TIPODOCUMENTO").ToString
                inforow.EXTRATO = Me.RS.Item("EXTRATO").ToString
                inforow.CHAVE = Me.RS.Item("CHAVE").ToString
                inforow.SERIE = Me.RS.Item("SERIE").ToString
                inforow.NOME_RAZAOSOCIAL = Me.RS.Item("NOME_RAZAOSOCIAL").ToString
                inforow.NOME_FANTASIA = Me.RS.Item("NOME_FANTASIA").ToString
                inforow.ENDERECO = Me.RS.Item("ENDERECO").ToString
                inforow.CNPJCPF = Me.RS.Item("CNPJCPF").ToString
                inforow.IE = Me.RS.Item("IE").ToString
                inforow.IM = Me.RS.Item("IM").ToString
                inforow.CNPJ_CONSUMIDOR = Me.RS.Item("CNPJ_CONSUMIDOR").ToString
                inforow.NOME_CONSUMIDOR = Me.RS.Item("NOME_CONSUMIDOR").ToString
                inforow.SEQ_ITEM = Me.RS.Item("SEQ_ITEM").ToString
                inforow.CODIGO = Me.RS.Item("CODIGO").ToString
                inforow.DESCRICAO = Me.RS.Item("DESCRICAO").ToString
                inforow.QTDE = Me.RS.Item("QTDE").ToString
                inforow.UNIDADE = Me.RS.Item("UNIDADE").ToString
                inforow.VAL_ITEM = Me.RS.Item("VAL_ITEM").ToString
                inforow.VAL_TR = Me.RS.Item("VAL_TR").ToString
                inforow.VAL_TOTAL_ITEM = Me.RS.Item("VAL_TOTAL_ITEM").ToString
                inforow.VAL_TOTAL_NF = Me.RS.Item("VAL_TOTAL_NF").ToString
                ' VAL_DESCONTO is filled from the item discount column Desconto, not from the
                ' subtotal discount that the query aliases as VAL_DESCONTO.
                inforow.VAL_DESCONTO = Me.RS.Item("Desconto").ToString
                inforow.VAL_ACRESCIMO = Me.RS.Item("VAL_ACRESCIMO").ToString
                inforow.VAL_TRIBUTOS = Me.RS.Item("VAL_TRIBUTOS").ToString
                inforow.VAL_DINHEIRO = Me.RS.Item("VAL_DINHEIRO").ToString
                inforow.VAL_TROCO = Me.RS.Item("VAL_TROCO").ToString
                inforow.OBS_CONTRIBUINTE = Me.RS.Item("OBS_CONTRIBUINTE").ToString
                inforow.DATAHORA = Me.RS.Item("DATAHORA").ToString
                ds.Rows.Add(inforow)

            End While

            Me.RS.Close()

            Dim oReport As New rptCupomSAT
            Dim oViewer As New TorreNo.rptViewer

            Dim oDS As New DataSet
            oDS.Tables.Add(ds)
            ' No formula fields are set for this report; all header data come from the rows
            ' themselves.
            oReport.SetDataSource(oDS.Tables(0))
            oViewer.rptDocument = oReport
            oViewer.ShowDialog()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' The parameters are cleared again so the key values are not sent with the next query
            ' that uses the shared cmd.
            If Me.cmd IsNot Nothing Then
                Me.cmd.Parameters.Clear()
            End If
            If Me.DB.State = ConnectionState.Open Then
                Me.DB.Close()
            End If
        End Try

    End Sub

End Class
