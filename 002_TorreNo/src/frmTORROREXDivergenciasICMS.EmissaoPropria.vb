' Builds printable reports from the rows currently shown in the form's grid dtg. Each public
' method copies the grid's cells into a typed report DataTable, one row per grid row in grid
' order, and wraps that table in a DataSet. It binds the DataSet to a Crystal report and sets its
' formula fields: inbox code and name, competence month, title, or an empty-report message. It
' then shows the report modally in rptViewer. All methods share dtpCompetencia, CaixaEntrada,
' NomeCaixaEntrada and dtg, and every failure is caught and shown in a message box.
#Region " Imports "

Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports TORROREXFuncoes.UI

' Referente ao Relatório.
Imports TorreNo.Relatorio
Imports TORROREXFuncoes.CriarTabelas

#End Region ' Imports

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region " Variáveis Globais do Relatório "

#End Region ' Variáveis Globais

#Region " Controles "

#End Region ' Controles

#Region " Relatório "

#Region " Impressão de Devoluções "

    ''' <summary>
    ''' Prints one report line per grid row, comparing the credit values shown in the grid, and
    ''' splits the credit value by the E113 flag.
    ''' </summary>
    Public Sub RelDevolucaoSimplesNacional()

        ' This text becomes the report's Title formula.
        Dim Metodo As String = "10 - Relatório de Devoluções do Simples Nacional (Saída)"

        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Try

            'INSTANCIANDO O DATATABEL DO RELATÓRIO.
            Dim Dtb_DTE113 As New Relatorio.DTE113DataTable
            Dtb_DTE113.Namespace = "DTE113"

            Dim Dtr_DTE113 As Relatorio.DTE113Row = Nothing

            ' Fills the report table with one row per grid row, in grid order.
            For i As Int32 = 0 To dtg.Rows.Count - 1

                Dtr_DTE113 = CType(Dtb_DTE113.NewRow, DTE113Row)

                ' Builds the ordering key from the document number, twenty spaces and the
                ' participant code. Document 123 with participant P01 gives "123" followed by 20
                ' spaces and "P01".
                Dtr_DTE113.NumeroOrdem = dtg.Rows(i).Cells("NUM_DOC").Value.ToString & Space(20) & _
                 dtg.Rows(i).Cells("COD_PART").Value.ToString

                ' CDate parses the cell text with the current culture and the result is
                ' reformatted as dd/MM/yyyy. Blank or non-date text throws, so the whole report
                ' goes to the Catch and nothing is shown.
                Dtr_DTE113.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                Dtr_DTE113.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
                Dtr_DTE113.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
                Dtr_DTE113.NOM_PART = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
                Dtr_DTE113.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
                Dtr_DTE113.DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString
                Dtr_DTE113.CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString

                ' The blank checks let empty base or rate cells leave these decimal fields unset
                ' instead of making CDec("") throw.
                If dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString <> "" Then _
                 Dtr_DTE113.VL_BC_ICMS_ST = CDec(dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString)
                If dtg.Rows(i).Cells("AliqCredICMSSimplesNac").Value.ToString <> "" Then _
                 Dtr_DTE113.ALIQ_ST = CDec(dtg.Rows(i).Cells("AliqCredICMSSimplesNac").Value.ToString)

                Dtr_DTE113.SER = dtg.Rows(i).Cells("RegimeTributario").Value.ToString

                ' E113 is optional here. When it exists, VL_Diferenca gets the credit value only
                ' for rows flagged "S".
                If dtg.Columns.Contains("E113") Then
                    Dtr_DTE113.E113 = dtg.Rows(i).Cells("E113").Value.ToString
                    If dtg.Rows(i).Cells("E113").Value.ToString = "S" Then _
                     Dtr_DTE113.VL_Diferenca = CDec(dtg.Rows(i).Cells("ValorCredICMSSimplesNac").Value.ToString)

                    ' The OrigemTela cell is stored in the CFOP_ITEM field.
                    Dtr_DTE113.CFOP_ITEM = dtg.Rows(i).Cells("OrigemTela").Value.ToString

                End If

                If dtg.Rows(i).Cells("ValorICMSSimplesNac_XML").Value.ToString <> "" Then _
                 Dtr_DTE113.VL_OPR = CDec(dtg.Rows(i).Cells("ValorICMSSimplesNac_XML").Value.ToString)

                ' These three conversions have no blank check, so an empty BaseCalculo_XML,
                ' ValorCredICMSSimplesNac or Diferenca cell throws and aborts the report.
                Dtr_DTE113.VL_BC_ICMS_Calc = CDec(dtg.Rows(i).Cells("BaseCalculo_XML").Value.ToString)
                Dtr_DTE113.VL_ICMS = CDec(dtg.Rows(i).Cells("ValorCredICMSSimplesNac").Value.ToString)
                Dtr_DTE113.VL_Creditar = CDec(dtg.Rows(i).Cells("Diferenca").Value.ToString)

                If dtg.Columns.Contains("CST_ESC") Then _
                 Dtr_DTE113.CSTVar = dtg.Rows(i).Cells("CST_ESC").Value.ToString

                If dtg.Columns.Contains("CST_XML") Then _
                 Dtr_DTE113.SAIDACSTpEstorno = dtg.Rows(i).Cells("CST_XML").Value.ToString

                ' Here E113 is read without a Columns.Contains check, so the grid needs that
                ' column for this method to finish. Each row's credit goes to exactly one of
                ' E113_S or E113_N. A row flagged "S" with credit 150 sets E113_S to 150 and
                ' leaves E113_N unset, and any other flag does the reverse.
                If dtg.Rows(i).Cells("E113").Value.ToString = "S" Then _
                 Dtr_DTE113.E113_S = CDec(dtg.Rows(i).Cells("ValorCredICMSSimplesNac").Value.ToString)

                If dtg.Rows(i).Cells("E113").Value.ToString <> "S" Then _
                 Dtr_DTE113.E113_N = CDec(dtg.Rows(i).Cells("ValorCredICMSSimplesNac").Value.ToString)

                Dtr_DTE113.DescricaoEvento = dtg.Rows(i).Cells("Observacao").Value.ToString


                Dtb_DTE113.Rows.Add(Dtr_DTE113)

            Next

            Dim rptRelDTE113 As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rpt1 As New rpt_Diverge_CreditoSimplesNacional_Saidas()
            Dim rpt2 As New rpt_Diverge_CreditoSimplesNacional_Saidas_COM_OBS()

            ' The layout with observations is the one that gets bound and shown.
            rptRelDTE113 = rpt2

            Dim ds_Rel_DTE113 As New DataSet

            ' The report reads its data from this single table in the DataSet passed to
            ' SetDataSource.
            ds_Rel_DTE113.Tables.Add(Dtb_DTE113)

            rptRelDTE113.SetDataSource(ds_Rel_DTE113)

            ' Formula text is a Crystal string literal between single quotes, so apostrophes are
            ' removed from the name.
            rptRelDTE113.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            ' Month and year are zero-padded, so month 3 is written as "03", followed by the
            ' four-digit year, inside single quotes.
            rptRelDTE113.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            rptRelDTE113.DataDefinition.FormulaFields("Title").Text = "'" & Metodo & "'"

            ' With an empty grid the report still opens, showing this message instead of rows.
            If Dtb_DTE113.Rows.Count = 0 Then

                rptRelDTE113.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            End If


            'AQUI ECISTE A NECESSIDADE DE CRIAR UM CONTROLE. PARA PERMITIR QUE SE POSSA ABRIR O RELATÓRIO EM 
            'DUAS JANELAS DISTINTAS AO MESMO TEMPO E WTOP!!!! AQUI SE RESOLVEU ESTE PROBLEMA.
            Dim rv As New rptViewer
            ' ShowDialog blocks this method until the viewer window is closed.
            rv.rptDocument = rptRelDTE113
            rv.ShowDialog()

        Catch ex As Exception
            ' Any failure, including a bad date or number in a cell, shows only the exception
            ' message, and no report is opened.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the issued-invoice report from the grid and marks in the report which status filters
    ''' were checked on the form.
    ''' </summary>
    Public Sub RelNotasEmissaoPropria()

        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Try

            'INSTANCIANDO O DATATABEL DO RELATÓRIO.
            Dim Dtb_DTE113 As New Relatorio.DTE113DataTable
            Dtb_DTE113.Namespace = "DTE113"

            Dim Dtr_DTE113 As Relatorio.DTE113Row = Nothing

            For i As Int32 = 0 To dtg.Rows.Count - 1

                Dtr_DTE113 = CType(Dtb_DTE113.NewRow, DTE113Row)

                'CHAVE E REFERENCIA PARA O CRYSTAL REPORT
                With Dtr_DTE113

                    ' The ordering key is the raw document number, untrimmed, unlike NUM_DOC
                    ' below.
                    .NumeroOrdem = dtg.Rows(i).Cells("NUM_DOC").Value.ToString

                    ' Optional columns are checked with Columns.Contains. When a column is absent,
                    ' its field stays unset and the row is still added.
                    If dtg.Columns.Contains("SER") Then .SER = dtg.Rows(i).Cells("SER").Value.ToString.Trim

                    If dtg.Columns.Contains("DT_DOC") Then
                        ' IsDate guards the value, so non-date text leaves DT_DOC unset. The
                        ' trimmed text is stored as it is, not reformatted.
                        If IsDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim) Then .DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    End If

                    If dtg.Columns.Contains("DataHoraEvento") Then
                        ' The value is validated trimmed but stored untrimmed.
                        If IsDate(dtg.Rows(i).Cells("DataHoraEvento").Value.ToString.Trim) Then .DataHoraEvento = dtg.Rows(i).Cells("DataHoraEvento").Value.ToString
                    End If

                    ' DescricaoEvento, NUM_DOC, Situacao, COD_SIT and JustificativaCorrecao are
                    ' read without a Contains check, so the grid must have all of them.
                    .DescricaoEvento = dtg.Rows(i).Cells("DescricaoEvento").Value.ToString.Trim

                    If dtg.Columns.Contains("COD_PART") Then .COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim

                    If dtg.Columns.Contains("R150_PART_NOME") Then .NOM_PART = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString.Trim

                    ' VL_OPR is filled only when Funcoes.MyVal of the text is greater than zero.
                    ' Zero, negative or blank amounts leave it unset.
                    If dtg.Columns.Contains("VL_DOC") Then If Funcoes.MyVal(dtg.Rows(i).Cells("VL_DOC").Value.ToString.Trim) > 0 Then .VL_OPR = CDec(dtg.Rows(i).Cells("VL_DOC").Value.ToString.Trim)

                    If dtg.Columns.Contains("Acima24") Then .Acima24 = dtg.Rows(i).Cells("Acima24").Value.ToString.Trim

                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim

                    ' The report's COD_SIT field takes the Situacao column, while the grid's
                    ' COD_SIT column goes to Ativ39ICMS below.
                    .COD_SIT = dtg.Rows(i).Cells("Situacao").Value.ToString.Trim

                    ' Val reads the leading number and CStr writes it back, so "02" becomes "2"
                    ' and text with no leading digits becomes "0".
                    .Ativ39ICMS = CStr(Val(dtg.Rows(i).Cells("COD_SIT").Value.ToString.Trim))

                    .obs1 = dtg.Rows(i).Cells("JustificativaCorrecao").Value.ToString.Trim

                End With

                Dtb_DTE113.Rows.Add(Dtr_DTE113)

            Next

            Dim ds_Rel_DTE113 As New DataSet

            ds_Rel_DTE113.Tables.Add(Dtb_DTE113)

            Dim rptRelDTE113 As New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim rpt1 As New TORROREXFuncoes.rpt_Diverge_NFEmissaoPropria()

            rptRelDTE113 = rpt1

            rptRelDTE113.SetDataSource(ds_Rel_DTE113)

            ' The message is built from the checked filters and is used only if no rows were
            ' produced.
            Dim TextoSubMensagem As String = "Não houveram ocorrências de "

            ' Each checked filter adds its label to the message and sets its one-letter formula to
            ' 'X', which marks that filter in the report. Unchecked filters leave their formulas
            ' as the report defines them.
            If btnCOD_SITValidadas.Checked = True Then
                TextoSubMensagem = TextoSubMensagem & "Validadas, "
                rptRelDTE113.DataDefinition.FormulaFields("v").Text = "'X'"
            End If

            If btnCOD_SITCanceladas.Checked = True Then
                TextoSubMensagem = TextoSubMensagem & "Canceladas, "
                rptRelDTE113.DataDefinition.FormulaFields("c").Text = "'X'"
            End If

            If btnCOD_SITInutilizadas.Checked = True Then
                TextoSubMensagem = TextoSubMensagem & "Inutilizadas, "
                rptRelDTE113.DataDefinition.FormulaFields("i").Text = "'X'"
            End If

            If btnCOD_SITDenegadas.Checked = True Then
                TextoSubMensagem = TextoSubMensagem & "Denegadas, "
                rptRelDTE113.DataDefinition.FormulaFields("d").Text = "'X'"
            End If

            If btnComQuebras.Checked = True Then
                TextoSubMensagem = TextoSubMensagem & "Com Quebras de Sequencial, "
                rptRelDTE113.DataDefinition.FormulaFields("cq").Text = "'X'"
            End If

            If btnSomenteQuebras.Checked = True Then
                TextoSubMensagem = TextoSubMensagem & "Quebras de Sequencial, "
                rptRelDTE113.DataDefinition.FormulaFields("q").Text = "'X'"
            End If

            ' TrimEnd drops the trailing comma and space, so with Validadas and Canceladas checked
            ' the message reads "Não houveram ocorrências de Validadas, Canceladas". It is set
            ' only when no rows were built.
            If ds_Rel_DTE113.Tables(0).Rows.Count = 0 Then _
             rptRelDTE113.DataDefinition.FormulaFields("SubMensagem").Text = "'" & TextoSubMensagem.TrimEnd(","c, " "c) & "'"

            ' Here the inbox is written as name then code in parentheses, the reverse of the
            ' devolution report.
            rptRelDTE113.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "") & " (" & CaixaEntrada & ") '"
            ' Uses the zero-padded month and four-digit year computed at the start.
            rptRelDTE113.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            'AQUI ECISTE A NECESSIDADE DE CRIAR UM CONTROLE. PARA PERMITIR QUE SE POSSA ABRIR O RELATÓRIO EM 
            'DUAS JANELAS DISTINTAS AO MESMO TEMPO E WTOP!!!! AQUI SE RESOLVEU ESTE PROBLEMA.
            Dim rv As New rptViewer
            rv.rptDocument = rptRelDTE113
            rv.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Prints the used-vehicle report, which compares PIS and COFINS values from the XML with the
    ''' calculated and registered ones.
    ''' </summary>
    Public Sub RelVeiculosUsados()

        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Try

            'INSTANCIANDO O DATATABEL DO RELATÓRIO.
            Dim DtbDivergenciasVeiculosUsados As New DivergenciasVeiculosUsadosDataTable
            DtbDivergenciasVeiculosUsados.Namespace = "DivergenciasVeiculosUsados"

            Dim DtrDivergenciasVeiculosUsados As DivergenciasVeiculosUsadosRow = Nothing

            For i As Int32 = 0 To dtg.Rows.Count - 1

                DtrDivergenciasVeiculosUsados = CType(DtbDivergenciasVeiculosUsados.NewRow, DivergenciasVeiculosUsadosRow)

                With DtrDivergenciasVeiculosUsados

                    ' Every column is read by name with no Contains check, so each must exist in
                    ' the grid or the Catch shows the error. Values are copied as trimmed text.
                    .Numero = dtg.Rows(i).Cells("Numero").Value.ToString.Trim
                    .DataEmissao = dtg.Rows(i).Cells("DataEmissao").Value.ToString.Trim
                    .CodigoProduto = dtg.Rows(i).Cells("CodigoProduto").Value.ToString.Trim
                    .Descricao = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    .CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString.Trim
                    .BasePisXML = dtg.Rows(i).Cells("BasePisXML").Value.ToString.Trim
                    .AliqPIS = dtg.Rows(i).Cells("AliqPIS").Value.ToString.Trim
                    .ValorPIS = dtg.Rows(i).Cells("ValorPIS").Value.ToString.Trim
                    .BaseCofinsXML = dtg.Rows(i).Cells("BaseCofinsXML").Value.ToString.Trim
                    .AliqCOFINS = dtg.Rows(i).Cells("AliqCOFINS").Value.ToString.Trim
                    .ValorCOFINS = dtg.Rows(i).Cells("ValorCOFINS").Value.ToString.Trim
                    .BasePisCalculada = dtg.Rows(i).Cells("BasePisCalculada").Value.ToString.Trim
                    .ValorPisCalculado = dtg.Rows(i).Cells("ValorPisCalculado").Value.ToString.Trim
                    .BaseCofinsCalculada = dtg.Rows(i).Cells("BaseCofinsCalculada").Value.ToString.Trim
                    .ValorCofinsCalculado = dtg.Rows(i).Cells("ValorCofinsCalculado").Value.ToString.Trim
                    .DiferencaBasePis = dtg.Rows(i).Cells("DiferencaBasePis").Value.ToString.Trim
                    .DiferencaValorPis = dtg.Rows(i).Cells("DiferencaValorPis").Value.ToString.Trim
                    .DiferencaBaseCofins = dtg.Rows(i).Cells("DiferencaBaseCofins").Value.ToString.Trim
                    .DiferencaValorCofins = dtg.Rows(i).Cells("DiferencaValorCofins").Value.ToString.Trim
                    .AliqCofinsCadastro = dtg.Rows(i).Cells("AliqCofinsCadastro").Value.ToString.Trim
                    .AliqPISCadastro = dtg.Rows(i).Cells("AliqPISCadastro").Value.ToString.Trim

                End With

                DtbDivergenciasVeiculosUsados.Rows.Add(DtrDivergenciasVeiculosUsados)

            Next

            Dim ds_Rel_DivergenciasDeclaUnificada As New DataSet

            ds_Rel_DivergenciasDeclaUnificada.Tables.Add(DtbDivergenciasVeiculosUsados)

            ' This report class is bound directly, with no ReportClass placeholder.
            Dim rptRelDivergenciasDeclaUnificada As New rpt_Diverge_VeiculosUsados()

            rptRelDivergenciasDeclaUnificada.SetDataSource(ds_Rel_DivergenciasDeclaUnificada)

            rptRelDivergenciasDeclaUnificada.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "") & " (" & CaixaEntrada & ") '"
            ' This layout takes the competence in a formula named Periodo rather than Competencia.
            rptRelDivergenciasDeclaUnificada.DataDefinition.FormulaFields("Periodo").Text = "'" & Mes & "/" & Ano & "'"

            'AQUI ECISTE A NECESSIDADE DE CRIAR UM CONTROLE. PARA PERMITIR QUE SE POSSA ABRIR O RELATÓRIO EM 
            'DUAS JANELAS DISTINTAS AO MESMO TEMPO E WTOP!!!! AQUI SE RESOLVEU ESTE PROBLEMA.
            Dim rv As New rptViewer
            rv.rptDocument = rptRelDivergenciasDeclaUnificada
            rv.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub
#End Region 'Impressão de Devoluções

#Region "Impressao de Notas"

    ''' <summary>
    ''' Prints the NFe list in one of four layouts, chosen by the form's radio buttons, and closes
    ''' the shared connection when done.
    ''' </summary>
    Public Sub RelGFE_Validadas()

        Dim Metodo As String = "Deseja imprimir a relação das NFe(s) de entrada validadas?"

        If btnGFE_NFeSaiCompl.Checked = True Or btnGFE_NFeSaiSimpl.Checked = True Then Metodo = "Deseja imprimir a relação das NFe(s) de saída?"

        Try

            'INSTANCIANDO O DATATABEL DA GFE de VALIDADA
            Dim DTB_GFE_Val As New Relatorio.RelNFeDataTable
            DTB_GFE_Val.Namespace = "RelNFe"

            Dim DTR_GFE_Val As Relatorio.RelNFeRow = Nothing

            ' Builds one report row per grid row. ModeloDocumento and Observacao are optional, and
            ' every other column is required.
            For i As Int32 = 0 To dtg.Rows.Count - 1

                DTR_GFE_Val = CType(DTB_GFE_Val.NewRow, RelNFeRow)

                DTR_GFE_Val.Serie = dtg.Rows(i).Cells("Serie").Value.ToString

                If dtg.Columns.Contains("ModeloDocumento") Then DTR_GFE_Val.ModeloDocumento = dtg.Rows(i).Cells("ModeloDocumento").Value.ToString

                DTR_GFE_Val.Serie = dtg.Rows(i).Cells("Serie").Value.ToString
                DTR_GFE_Val.Numero = dtg.Rows(i).Cells("Numero").Value.ToString
                ' The text is parsed by CDate and shown as dd/MM/yyyy. A blank emission date
                ' throws and ends the report.
                DTR_GFE_Val.DataEmissao = Format(CDate(dtg.Rows(i).Cells("DataEmissao").Value.ToString), "dd/MM/yyyy")
                DTR_GFE_Val.CnpjCpf = dtg.Rows(i).Cells("CnpjCpf").Value.ToString
                ' Mid keeps at most the first 25 characters, so a 30-character name is cut to 25
                ' while shorter names pass unchanged. The result is then upper-cased.
                DTR_GFE_Val.RazaoSocial = Mid(dtg.Rows(i).Cells("RazaoSocial").Value.ToString, 1, 25).ToUpper
                DTR_GFE_Val.ValorTotal = CDec(dtg.Rows(i).Cells("ValorTotal").Value.ToString)
                DTR_GFE_Val.NumeroNFe = dtg.Rows(i).Cells("NumeroNFE").Value.ToString
                DTR_GFE_Val.ChaveAcessoNFe = dtg.Rows(i).Cells("ChaveAcessoNFE").Value.ToString
                DTR_GFE_Val.SeqRecepcao = dtg.Rows(i).Cells("SeqRecepcao").Value.ToString
                ' Keeps only the first three characters, upper-cased.
                DTR_GFE_Val.AmbienteSubmetido = Mid(dtg.Rows(i).Cells("AmbienteSubmetido").Value.ToString, 1, 3).ToUpper
                DTR_GFE_Val.DataHoraEnvio = dtg.Rows(i).Cells("DataHoraEnvio").Value.ToString
                DTR_GFE_Val.UF = dtg.Rows(i).Cells("UF").Value.ToString
                DTR_GFE_Val.Email = dtg.Rows(i).Cells("Email").Value.ToString.ToLower
                DTR_GFE_Val.CodigoResposta = dtg.Rows(i).Cells("CodigoResposta").Value.ToString
                DTR_GFE_Val.MensagemResposta = dtg.Rows(i).Cells("MensagemResposta").Value.ToString.ToLower
                DTR_GFE_Val.ReciboSefaz = dtg.Rows(i).Cells("ReciboSefaz").Value.ToString
                DTR_GFE_Val.DataHoraRecibo = dtg.Rows(i).Cells("DataHoraRecibo").Value.ToString
                DTR_GFE_Val.ProtocoloSefaz = dtg.Rows(i).Cells("ProtocoloSefaz").Value.ToString
                DTR_GFE_Val.CNPJCPFEmitente = dtg.Rows(i).Cells("CNPJCPFEmitente").Value.ToString
                DTR_GFE_Val.RazaoSocialEmitente = Mid(dtg.Rows(i).Cells("RazaoSocialEmitente").Value.ToString, 1, 25).ToUpper
                DTR_GFE_Val.StatusConsultaNFe = dtg.Rows(i).Cells("StatusConsultaNFe").Value.ToString

                ' The date is formatted only when the cell text is not blank. Format is applied to
                ' the raw cell value, so a date value comes out as dd/MM/yyyy.
                If dtg.Rows(i).Cells("DataEntradaSaida").Value.ToString.Trim.Length <> 0 Then _
                 DTR_GFE_Val.DataHoraConsultaNFe = Format(dtg.Rows(i).Cells("DataEntradaSaida").Value, "dd/MM/yyyy")

                ' When an Observacao column exists, its text replaces the lower-cased e-mail in
                ' the Email field, so that field shows the observation.
                If dtg.Columns.Contains("Observacao") Then DTR_GFE_Val.Email = dtg.Rows(i).Cells("Observacao").Value.ToString

                'ADICIONANDO O RESULTADO NO DATATABELA.
                DTB_GFE_Val.Rows.Add(DTR_GFE_Val)

            Next

            Dim ds_NFe As New DataSet

            ds_NFe.Tables.Add(DTB_GFE_Val)

            'ABRINDO UM RELATÓRIO VAZIO.
            Dim rptRelRetGFE_Val As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptNFe_Entr_Val_Compl As New TORROREXFuncoes.rptNFe_Entr_Val
            Dim rptNFe_Entr_Val_Simpl As New TORROREXFuncoes.rptNFe_Entr_Val_Simpl
            Dim rptNFe_Saida_Compl As New TORROREXFuncoes.rptNFe_Saida
            Dim rptNFe_Saida_Simpl As New TORROREXFuncoes.rptNFe_Saida_Simpl

            ' The checked button picks the layout, tested in this order, and only the two entrance
            ' layouts get a Title set here. If no button is checked, the blank ReportClass created
            ' above stays selected.
            If btnGFE_ValEntCompl.Checked = True Then

                rptRelRetGFE_Val = rptNFe_Entr_Val_Compl
                rptRelRetGFE_Val.DataDefinition.FormulaFields("Title").Text = "'15 - NFe Entrada Validadas ( Completo )'"

            ElseIf btnGFE_ValEntSimpl.Checked = True Then

                rptRelRetGFE_Val = rptNFe_Entr_Val_Simpl
                rptRelRetGFE_Val.DataDefinition.FormulaFields("Title").Text = "'15 - NFe Entrada Validadas ( Simples )'"

            ElseIf btnGFE_NFeSaiCompl.Checked = True Then

                rptRelRetGFE_Val = rptNFe_Saida_Compl

            ElseIf btnGFE_NFeSaiSimpl.Checked = True Then

                rptRelRetGFE_Val = rptNFe_Saida_Simpl

            End If

            rptRelRetGFE_Val.SetDataSource(ds_NFe)

            ' An empty grid still opens the report, with this message in place of rows.
            If ds_NFe.Tables(0).Rows.Count = 0 Then rptRelRetGFE_Val.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            ' Here the inbox is written as "( code ) - name".
            rptRelRetGFE_Val.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & CaixaEntrada & " ) - " & NomeCaixaEntrada.Replace("'", "") & "'"

            'CHAMANDO O RELATÓRIO PARA IMPRESSÃO.
            Dim rv As New rptViewer
            rv.rptDocument = rptRelRetGFE_Val
            rv.ShowDialog()
            ' After the viewer closes, the viewer and all four layouts are disposed, including the
            ' ones that were never shown. This runs only when no exception was raised.
            rv.Dispose()
            rptNFe_Entr_Val_Compl.Dispose()
            rptNFe_Entr_Val_Simpl.Dispose()
            rptNFe_Saida_Compl.Dispose()
            rptNFe_Saida_Simpl.Dispose()

        Catch ex As OleDbException
            ' Database errors and other errors are told apart only by the message prefix.
            MsgBox("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message)
        Finally
            ' The shared connection DB is closed here if it is open, whether the report succeeded
            ' or failed.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

#End Region 'Impressao Notas GFE

#End Region ' Relatório

End Class
