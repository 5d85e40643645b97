' Turns data held by the form into Crystal Reports documents and shows each one in a modal
' rptViewer. The entry-credit report copies every row of the dtg grid into a typed DIVERGENCIAS
' table, converting dates and decimals on the way. It then puts the mailbox, the competence period
' and the title into the report's formula fields. The help methods do something simpler: each
' writes a fixed block of rule text into one DTE113 row and renders that row through
' rpt_Help_Regras. Every method catches its own exceptions and shows them in a message box, so no
' error reaches the caller.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Xml

Imports TorreNo.Relatorio

Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds report 3 from the rows currently in dtg, so the grid must already be filled. The
    ''' method queries nothing itself and prints exactly what the grid shows. Several target fields
    ''' carry different names from the grid columns they receive; for example, DT_DOC is filled from
    ''' the CFOP cell. The report layout reads the target field names, so any remapping has to keep
    ''' both sides in step.
    ''' </summary>
    Private Sub Relatorio_NFEntradasComCreditoProdutoEssencial()
        Dim _Titulo As String = "3 - Notas de Entradas com Crédito de Pis/Cofins ( Produto Essencial)"
        Dim dsCompleto As System.Data.DataSet
        Dim Anobase As String
        Dim _dt As Relatorio.DIVERGENCIASDataTable
        Dim _row As Relatorio.DIVERGENCIASRow
        Dim _Competencia As String
        Dim _cryRpt As ReportClass
        Dim rptfrm As TorreNo.rptViewer


        Try
            ' The month is padded to two digits and the year to four, so month 3 becomes "03".
            ' These two strings are joined later as MM/yyyy for the Competencia formula.
            _Competencia = Format(Me.dtpCompetencia.Value.Month, "00")
            Anobase = Format(Me.dtpCompetencia.Value.Year, "0000")

            'FDT 
            _dt = New Relatorio.DIVERGENCIASDataTable()
            _dt.Namespace = "DIVERGENCIAS"

            ' The loop sets Value from 0 to Count - 1, which always stays below Maximum and is
            ' therefore a legal value. With an empty grid the loop body never runs, and an empty
            ' table still reaches the report.
            Me.ProgressBar1.Maximum = Me.dtg.Rows.Count

            For _ct As Integer = 0 To Me.dtg.Rows.Count - 1
                Me.ProgressBar1.Value = _ct
                ' Lets the form repaint the progress bar during a long copy. It also means user
                ' input can be processed while the loop runs.
                Application.DoEvents()

                _row = _dt.NewRow()
                ' CDate parses the trimmed cell text using the current culture, and Format stores
                ' the result as dd/MM/yyyy text. An empty or unparsable cell throws, which aborts
                ' the whole report and reaches the message box in Catch.
                _row.DT_E_S = Format(CDate(Me.dtg.Rows(_ct).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                _row.COD_PART = Me.dtg.Rows(_ct).Cells("COD_PART").Value.ToString.Trim
                _row.R150_PART_NOME = Me.dtg.Rows(_ct).Cells("R150_PART_NOME").Value.ToString.Trim


                ' Text fields are trimmed copies of the cell values. Calling ToString on a DBNull
                ' cell gives an empty string, so these assignments do not fail on missing values.
                _row.SER = Me.dtg.Rows(_ct).Cells("SER").Value.ToString.Trim
                _row.NUM_DOC = Me.dtg.Rows(_ct).Cells("NUM_DOC").Value.ToString.Trim
                _row.COD_ITEM = Me.dtg.Rows(_ct).Cells("COD_ITEM").Value.ToString.Trim

                _row.C170_DESCR_COMPL = Me.dtg.Rows(_ct).Cells("Descricao").Value.ToString.Trim
                _row.C170_CFOP = Me.dtg.Rows(_ct).Cells("CFOP_XML").Value.ToString.Trim
                _row.DT_DOC = Me.dtg.Rows(_ct).Cells("CFOP").Value.ToString.Trim


                ' The PIS and COFINS CST codes from the grid are written into fields whose names
                ' mention the XML and outgoing COFINS. The report shows these fields under its own
                ' labels.
                _row.XML_CSTCofins = Me.dtg.Rows(_ct).Cells("CST_PIS_ESCRT").Value.ToString.Trim
                _row.CSTCofinsSaida = Me.dtg.Rows(_ct).Cells("CST_COFINS_ESCRT").Value.ToString.Trim


                ' Every numeric column goes through CDec on trimmed text. A blank cell throws,
                ' unlike the text columns above, so one row without a value prevents the whole
                ' report from being shown.
                _row.VL_OPER = CDec(Me.dtg.Rows(_ct).Cells("VL_ITEM").Value.ToString.Trim)
                _row.C170_VL_PIS = CDec(Me.dtg.Rows(_ct).Cells("VL_BC_PIS_ESCRT").Value.ToString.Trim)
                _row.C170_ALIQ_PIS = CDec(Me.dtg.Rows(_ct).Cells("ALIQ_PIS_ESCRT").Value.ToString.Trim)
                _row.CALC_PIS = CDec(Me.dtg.Rows(_ct).Cells("VL_PIS_ESCRT").Value.ToString.Trim)

                _row.C170_VL_COFINS = CDec(Me.dtg.Rows(_ct).Cells("VL_BC_COFINS_ESCRT").Value.ToString.Trim)
                _row.C170_ALIQ_COFINS = CDec(Me.dtg.Rows(_ct).Cells("ALIQ_COFINS_ESCRT").Value.ToString.Trim)
                _row.CALC_COFINS = CDec(Me.dtg.Rows(_ct).Cells("VL_COFINS_ESCRT").Value.ToString.Trim)


                ' The essential-product flag is copied as plain text, with no conversion.
                _row.Ativ39ICMS = Me.dtg.Rows(_ct).Cells("FlagProdutoEssencial").Value.ToString.Trim

                ' A row is added only after every field has been assigned. A failed conversion
                ' therefore leaves that row out of the table before the exception stops the
                ' method.
                _dt.Rows.Add(_row)

            Next

            ' The wait cursor is set only after the copy loop has finished. Finally restores it on
            ' both the success path and the error path.
            Me.Cursor = Cursors.WaitCursor

            ' The table is wrapped in a DataSet because SetDataSource receives the whole set.
            dsCompleto = New DataSet
            dsCompleto.Tables.Add(_dt)


            '----------------------|
            ' Carregar Relatorio   |
            '----------------------|
            _cryRpt = New ReportClass
            ' The typed report instance replaces the blank ReportClass created on the line above.
            ' All later formula and data calls act on this instance.
            Dim rpt As New TORROREXFuncoes.rpt_Diverge_PISCOFINS_ProdutoEssencial
            _cryRpt = rpt
            ' Formula text is wrapped in single quotes so Crystal reads it as a string literal.
            ' Apostrophes are removed from the mailbox name because one would end the literal
            ' early. A mailbox 10 named X gives '10 (X)'.
            _cryRpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")'"
            _cryRpt.DataDefinition.FormulaFields("Competencia").Text = "'" & _Competencia & "/" & Anobase & "'"
            ' The title is quoted the same way but is not sanitised, so adding an apostrophe to
            ' _Titulo would break this formula.
            _cryRpt.DataDefinition.FormulaFields("Titulo").Text = "'" & _Titulo & "'"

            ' An empty grid still produces a report; this only adds a notice line to it.
            If _dt.Rows.Count = 0 Then
                _cryRpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            _cryRpt.SetDataSource(dsCompleto)


            rptfrm = New TorreNo.rptViewer
            rptfrm.rptDocument = _cryRpt
            ' ShowDialog blocks until the user closes the viewer, so the cleanup in Finally runs
            ' only after that.
            rptfrm.ShowDialog()

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            Me.Cursor = Cursors.Default

            ' Closes the shared DB connection if something left it open. This happens whether the
            ' report succeeded or failed.
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.lblStatus.Text = ""
            ' The progress bar and status label are reset and hidden, ready for the next run.
            Me.ProgressBar1.Minimum = 0
            Me.ProgressBar1.Maximum = 0
            Me.ProgressBar1.Value = 0
            Me.ProgressBar1.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Shows the help page for the outgoing-invoice version of report 6.1. The text lists the
    ''' filters, the F100 freight and expense adjustment, and the difference formula. vbCrLf triples
    ''' space out the paragraphs, and ChrW(160) inserts a non-breaking space.
    ''' </summary>
    Public Sub HelpDivergenciaBaseCalculoOuValorPisCofinsEscrituradoVsXML_Saidas()
        Dim _titulo As String = "6.1 - Divergência de Base de Cálculo e Valor de Pis/Cofins Escriturado x XML (Saídas)"
        Dim Texto As String = ""

        Texto = "" & _
            "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf & _
            "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "a-" & vbTab & "Notas Fiscais/Item de Saídas Modelo 55.   " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "b-" & vbTab & "Ignora Cod_Sit igual a 02,03,04 e 05. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "c-" & vbTab & "Os CFOPs analisados são os parametrizados na Caixa de Entrada." & ChrW(160) & " " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "d-" & vbTab & "O relatório analisa Itens com as CSTs escrituradas iguais a 01,02,03 e 49. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "e-" & vbTab & "Apresenta somente itens com valor de ICMS maior que zero." & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "f-" & vbTab & "Ignora diferenças até 0,05 centavos." & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "g-" & vbTab & "O Valor de Frete, Seguros e Outras Despesas são escriturados no Registro F100, deixando o Valor das Bases de Cálculos Escrituradas diferente do Cadastro de Produtos." & ChrW(160) & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "h-" & vbTab & "Para CFOP 5411/6411 não será considerado no calculo Dif. de BC PIS/COFINS o valor de outras despesas, por se tratar de operação com Substituição Tributária." & ChrW(160) & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "i-" & vbTab & " Operações com CST 49 que consideram a exclusão de ICMS da Base de PIS/COFINS no processo de Importação (CFOPS 5152, 5201, 5202, 5203, 5204,5209, 5410, 5411, 5413, 5556, 5660, 5661, 5662, 6152, 6201, 6202, 6209, 6410, 6411, 6413, 6660, 6661, 6662, 5927, 6556) " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "Desenvolvemos uma regra na análise das Bases de Cálculo e Valor para que os valores escriturados no Registro F100" & ChrW(160) & "não causem diferença." & vbCrLf & vbCrLf & vbCrLf & _
            "" & vbCrLf & vbCrLf & _
            "2- Segue a regra aplicada na coluna Diferença:" & ChrW(160) & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "a-" & vbTab & "Valor da Base de Cálculo de Pis/Cofins escriturada + Frete + Seguros + Outras Despesas (-) Valor da Base de Cálculo XML" & ChrW(160) & "= Dif. Bc. Pis/Cofins. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "b-" & vbTab & "Valor da nova Base de Cálculo calculada na alínea (a) x Alíquota de Pis/Cofins Escriturado" & ChrW(160) & "= Valor de Pis/Cofins Escriturado. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "Resultado da Regra:" & ChrW(160) & "Valor do Pis/Cofins Escriturado" & ChrW(160) & "(-) Valor de Pis/Cofins XML" & ChrW(160) & "= Dif. Valor Pis/Cofins.  " & vbCrLf & vbCrLf & vbCrLf & _
            ""

        ' The whole help text goes into the COD_PART field of a single row. This one-row table is
        ' the only data given to rpt_Help_Regras.
        Dim s_dt1 = New Relatorio.DTE113DataTable()
        s_dt1.Namespace = "DTE113"

        Dim s_row1 As Relatorio.DTE113Row = s_dt1.NewRow()
        s_row1.COD_PART = Texto
        s_dt1.Rows.Add(s_row1)
        '------------------------------------------------------------------------------------------------------

        Try
            ' Built inside Try so that report loading or rendering errors end up in the message
            ' box. Building the text and the row happens before Try and is not covered.
            Dim dsCompleto As New DataSet()
            dsCompleto.Tables.Add(s_dt1)

            Dim c_report1 As New ReportClass()
            Dim MCFdoc = New rpt_Help_Regras()
            ' The typed help report replaces the blank ReportClass, and its data source is set
            ' before the formula fields are filled.
            c_report1 = MCFdoc
            c_report1.SetDataSource(dsCompleto)

            'Titulo 
            c_report1.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(_titulo)
            'Valida Dados 
            If s_dt1.Rows.Count = 0 Then c_report1.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            ' The viewer runs modally. After it closes, the viewer and the report are released in
            ' order. These calls are skipped if an earlier step throws, because there is no
            ' Finally block.
            Dim frmRTP6 As New rptViewer()
            frmRTP6.rptDocument = c_report1
            frmRTP6.ShowDialog()
            frmRTP6.Dispose()
            c_report1.Close()
            c_report1.Dispose()

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the outgoing version, but the text describes model 65 consumer invoices with
    ''' CSTs 01 to 03. Rule i about CST 49 and the list of CFOPs is left out.
    ''' </summary>
    Public Sub HelpDivergenciaBaseCalculoOuValorPisCofinsEscrituradoVsXML_NFC()
        Dim _titulo As String = "6.1 - Divergência de Base de Cálculo e Valor de Pis/Cofins Escriturado x XML (NFC)"
        Dim Texto As String = ""

        Texto = "" & _
            "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf & _
            "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "a-" & vbTab & "Notas fiscais de Venda ao Consumidor NFC-e (Mod.65).   " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "b-" & vbTab & "Ignora Cod_Sit igual a 02,03,04 e 05. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "c-" & vbTab & "O relatório analisa Itens com CSTs 01,02 e 03. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "d-" & vbTab & "Apresenta somente itens com valor de ICMS maior que zero." & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "e-" & vbTab & "Ignora diferenças até 0,05 centavos." & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "f-" & vbTab & "O Valor de Frete, Seguros e Outras Despesas são escriturados no Registro F100, deixando o Valor das Bases de Cálculos Escrituradas diferente do Cadastro de Produtos." & ChrW(160) & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "Desenvolvemos uma regra na análise das Bases de Cálculo e Valor para que os valores escriturados no Registro F100" & ChrW(160) & "não causem diferença." & vbCrLf & vbCrLf & vbCrLf & _
            "" & vbCrLf & vbCrLf & _
            "2- Segue a regra aplicada na coluna Diferença:" & ChrW(160) & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "a-" & vbTab & "Valor da Base de Cálculo de Pis/Cofins escriturada + Frete + Seguros + Outras Despesas (-) Valor da Base de Cálculo XML" & ChrW(160) & "= Dif. Bc. Pis/Cofins. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "b-" & vbTab & "Valor da nova Base de Cálculo calculada na alínea (a) x Alíquota de Pis/Cofins Escriturado" & ChrW(160) & "= Valor de Pis/Cofins Escriturado. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "Resultado da Regra:" & ChrW(160) & "Valor do Pis/Cofins Escriturado" & ChrW(160) & "(-) Valor de Pis/Cofins XML" & ChrW(160) & "= Dif. Valor Pis/Cofins.  " & vbCrLf & vbCrLf & vbCrLf & _
            ""

        ' One row holds the whole NFC text in COD_PART, as in the other help methods.
        Dim s_dt1 = New Relatorio.DTE113DataTable()
        s_dt1.Namespace = "DTE113"

        Dim s_row1 As Relatorio.DTE113Row = s_dt1.NewRow()
        s_row1.COD_PART = Texto
        s_dt1.Rows.Add(s_row1)
        '------------------------------------------------------------------------------------------------------

        Try
            Dim dsCompleto As New DataSet()
            dsCompleto.Tables.Add(s_dt1)

            ' The NFC help uses the same rpt_Help_Regras layout, so only the title and the text
            ' differ from the other help pages.
            Dim c_report1 As New ReportClass()
            Dim MCFdoc = New rpt_Help_Regras()
            c_report1 = MCFdoc
            c_report1.SetDataSource(dsCompleto)

            'Titulo 
            c_report1.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(_titulo)
            'Valida Dados 
            If s_dt1.Rows.Count = 0 Then c_report1.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            ' Closed and disposed only on the success path, like the other help pages.
            Dim frmRTP6 As New rptViewer()
            frmRTP6.rptDocument = c_report1
            frmRTP6.ShowDialog()
            frmRTP6.Dispose()
            c_report1.Close()
            c_report1.Dispose()

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' SAT (model 59) version of the 6.1 help. Its text stops after the filter list and has no F100
    ''' section or difference formula.
    ''' </summary>
    Public Sub HelpDivergenciaBaseCalculoOuValorPisCofinsEscrituradoVsXML_SAT()
        Dim _titulo As String = "6.1 - Divergência de Base de Cálculo e Valor de Pis/Cofins Escriturado x XML (SAT)"
        Dim Texto As String = ""

        Texto = "" & _
            "Neste Relatório são apresentadas Notas Fiscais/Itens que atendam os seguintes critérios:  " & vbCrLf & vbCrLf & vbCrLf & _
            "1- Critérios/Regras de listagem das Notas no Relatório:  " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "a-" & vbTab & "Cupom Fiscal Eletrônico SAT (Mod.59)." & ChrW(160) & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "b-" & vbTab & "Ignora Cod_Sit igual a 02,03,04 e 05. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "c-" & vbTab & "O relatório analisa Itens com CSTs 01,02 e 03. " & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "d-" & vbTab & "Apresenta somente itens com valor de ICMS maior que zero." & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "e-" & vbTab & "Ignora diferenças até 0,05 centavos." & vbCrLf & vbCrLf & vbCrLf & _
            ""

        ' COD_PART again carries the full text in a single row.
        Dim s_dt1 = New Relatorio.DTE113DataTable()
        s_dt1.Namespace = "DTE113"

        Dim s_row1 As Relatorio.DTE113Row = s_dt1.NewRow()
        s_row1.COD_PART = Texto
        s_dt1.Rows.Add(s_row1)
        '------------------------------------------------------------------------------------------------------

        Try
            Dim dsCompleto As New DataSet()
            dsCompleto.Tables.Add(s_dt1)

            ' Same help layout, loaded and filled in the same order as the other help methods.
            Dim c_report1 As New ReportClass()
            Dim MCFdoc = New rpt_Help_Regras()
            c_report1 = MCFdoc
            c_report1.SetDataSource(dsCompleto)

            'Titulo 
            c_report1.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(_titulo)
            'Valida Dados 
            If s_dt1.Rows.Count = 0 Then c_report1.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            ' The viewer is modal, and disposal follows only when no exception was raised.
            Dim frmRTP6 As New rptViewer()
            frmRTP6.rptDocument = c_report1
            frmRTP6.ShowDialog()
            frmRTP6.Dispose()
            c_report1.Close()
            c_report1.Dispose()

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub


    ''' <summary>
    ''' Help for report 7, the NCM comparison between the bookkeeping entries and the product
    ''' register. The text describes the document types covered and which source fills each column.
    ''' Doubled quotes inside the literals produce the quotation marks around column names.
    ''' </summary>
    Public Sub HelpNCM_Escrituracao_vs_Cadastro()
        Dim _titulo As String = "7 - Divergência de NCM Escriturado x Cadastro de Produtos"
        Dim Texto As String = ""

        Texto = "" & _
            "Neste Relatório são apresentados itens que atendam os seguintes critérios:" & vbCrLf & vbCrLf & vbCrLf & _
            "Na rotina do Turbo SPED, esta divergência é apresentada na Geração do EFD Contribuições, o intuito do Relatório é que o Analista consiga validar estas inconsistências durante o mês. " & vbCrLf & vbCrLf & vbCrLf & _
            "1 - Crtitérios/Regras de listagem das Notas no Relatório:" & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "a- Neste relatório é analisado Documentos de Entradas e Saídas ( NFE Saídas, SAT, NFC-e e ECF)." & ChrW(160) & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "b- Serão apresentados somente itens que tenham Divergência de NCM entre a Escrituração e o Cadastro de Produtos." & vbCrLf & vbCrLf & vbCrLf & _
            "2 - Como são Preenchidas as Colunas:" & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "a- As Colunas: ""Modelo, Nº Documento, Data Emissão, Código Produto, Descrição Produto, CFOP e NCM (Cadastro) Escriturado"", são preenchidas de Acordo com a Escrituração." & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "b- A Coluna: ""NCM Cadastro"", é preenchida de acordo com o Cadastro de Produtos." & vbCrLf & vbCrLf & vbCrLf & _
            vbTab & "c- A Coluna: ""Tipo E/S"", indica se o Documento refere-se a ""Entrada"" ou ""Saída"" na escrituração." & vbCrLf & vbCrLf & vbCrLf & _
            ""

        ' The text is stored as the single COD_PART value, like the 6.1 help pages.
        Dim s_dt1 = New Relatorio.DTE113DataTable()
        s_dt1.Namespace = "DTE113"

        Dim s_row1 As Relatorio.DTE113Row = s_dt1.NewRow()
        s_row1.COD_PART = Texto
        s_dt1.Rows.Add(s_row1)
        '------------------------------------------------------------------------------------------------------

        Try
            Dim dsCompleto As New DataSet()
            dsCompleto.Tables.Add(s_dt1)

            ' Uses the same help report as the 6.1 pages, so a change to rpt_Help_Regras affects
            ' all four help texts.
            Dim c_report1 As New ReportClass()
            Dim MCFdoc = New rpt_Help_Regras()
            c_report1 = MCFdoc
            c_report1.SetDataSource(dsCompleto)

            'Titulo 
            c_report1.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(_titulo)
            'Valida Dados 
            If s_dt1.Rows.Count = 0 Then c_report1.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            ' Shown modally, then the viewer and the report are released, provided nothing threw
            ' before this point.
            Dim frmRTP6 As New rptViewer()
            frmRTP6.rptDocument = c_report1
            frmRTP6.ShowDialog()
            frmRTP6.Dispose()
            c_report1.Close()
            c_report1.Dispose()

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

End Class
