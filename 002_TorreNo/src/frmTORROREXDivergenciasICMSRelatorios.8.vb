Imports TORROREXFuncoes
Imports TorreNo.Relatorio
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one DTE113 row per grid row and shows it in the credit report. The columns read
    ''' without a Contains check must exist in the grid, or the loop throws and only the error box
    ''' appears.
    ''' </summary>
    Public Sub RelDevolucaoSimplesNacional()
        Dim Mensagem As String = "10 - Relatório de Devoluções do Simples Nacional (Saída)"
        Dim Competencia As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Periodo As String = Format(dtpCompetencia.Value.Year, "0000")
        Try

            Dim dttRel As New DTE113DataTable
            dttRel.Namespace = "DTE113"

            Dim drwRel As DTE113Row

            For i As Integer = 0 To dtg.Rows.Count - 1

                drwRel = dttRel.NewRow

                ' Joins the document number and the participant code with 20 spaces, so rows with
                ' the same document number but a different participant get different values here.
                drwRel.NumeroOrdem = dtg.Rows(i).Cells("NUM_DOC").Value.ToString & Space(20) & dtg.Rows(i).Cells("COD_PART").Value.ToString
                ' CDate needs a parseable date in DT_DOC. An empty or invalid cell throws and
                ' stops the whole report, not just this row.
                drwRel.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                drwRel.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
                drwRel.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
                drwRel.NOM_PART = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
                drwRel.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
                drwRel.DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString

                drwRel.CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString
                ' These two fields are set only when the cell text is non-empty. Otherwise they
                ' stay unset rather than getting an empty string.
                If Not dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString = "" Then drwRel.VL_BC_ICMS_ST = dtg.Rows(i).Cells("C170_VL_BC_ICMS").Value.ToString
                If Not dtg.Rows(i).Cells("AliqCredICMSSimplesNac").Value.ToString = "" Then drwRel.ALIQ_ST = dtg.Rows(i).Cells("AliqCredICMSSimplesNac").Value.ToString
                drwRel.SER = dtg.Rows(i).Cells("RegimeTributario").Value.ToString

                ' E113, OrigemTela, CST_ESC, CST_XML and Observacao are optional, so grids without
                ' them still print.
                If dtg.Columns.Contains("E113") Then

                    drwRel.E113 = dtg.Rows(i).Cells("E113").Value.ToString
                    ' VL_Diferenca is filled only for rows flagged "S". Other rows leave it unset.
                    If dtg.Rows(i).Cells("E113").Value.ToString = "S" Then drwRel.VL_Diferenca = dtg.Rows(i).Cells("ValorCredICMSSimplesNac").Value.ToString
                    drwRel.CFOP_ITEM = dtg.Rows(i).Cells("OrigemTela").Value.ToString

                End If

                If Not dtg.Rows(i).Cells("ValorICMSSimplesNac_XML").Value.ToString = "" Then drwRel.VL_OPR = dtg.Rows(i).Cells("ValorICMSSimplesNac_XML").Value.ToString
                drwRel.VL_BC_ICMS_Calc = dtg.Rows(i).Cells("BaseCalculo_XML").Value.ToString
                drwRel.VL_ICMS = dtg.Rows(i).Cells("ValorCredICMSSimplesNac").Value.ToString
                drwRel.VL_Creditar = dtg.Rows(i).Cells("Diferenca").Value.ToString

                If dtg.Columns.Contains("CST_ESC") Then drwRel.CSTVar = dtg.Rows(i).Cells("CST_ESC").Value.ToString

                If dtg.Columns.Contains("CST_XML") Then drwRel.SAIDACSTpEstorno = dtg.Rows(i).Cells("CST_XML").Value.ToString

                If dtg.Columns.Contains("Observacao") Then drwRel.DescricaoEvento = dtg.Rows(i).Cells("Observacao").Value.ToString

                dttRel.Rows.Add(drwRel)
            Next

            Dim rptCrystal As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rpt As New rpt_Diverge_CreditoSimplesNacional_Saidas
            Dim rptCOM_OBS As New rpt_Diverge_CreditoSimplesNacional_Saidas_COM_OBS
            rptCrystal = rpt

            ' Users that UsuarioHomologacaoInterna accepts get the layout with observations.
            ' Everyone else gets the standard one. Both report objects are created either way.
            If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) Then rptCrystal = rptCOM_OBS

            Dim dts As New DataSet
            dts.Tables.Add(dttRel)

            rptCrystal.SetDataSource(dts)

            ' Formula text is a Crystal formula, so values are wrapped in single quotes to make
            ' string literals. A value holding an apostrophe would end the literal early.
            rptCrystal.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Me.CaixaEntrada & " (" & Me.NomeCaixaEntrada & ") '"
            ' Gives a two-digit month, so month 3 prints as "03".
            rptCrystal.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            rptCrystal.DataDefinition.FormulaFields("Title").Text = "'" & Mensagem & "'"


            ' SubMensagem is only set when the table is empty. With rows, the formula field keeps
            ' whatever the report defines.
            If dttRel.Rows.Count = 0 Then rptCrystal.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"


            Dim descr As New rptViewer
            descr.rptDocument = rptCrystal
            descr.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' Lists self-issued invoices. The report header also marks which status and sequence filters
    ''' were chosen.
    ''' </summary>
    Public Sub RelNotasEmissaoPropria()
        Dim Competencia As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Periodo As String = Format(dtpCompetencia.Value.Year, "0000")

        Try

            Dim dt As New DTE113DataTable
            dt.Namespace = "DTE113"

            Dim drwRel As DTE113Row

            For i As Integer = 0 To dtg.Rows.Count - 1

                drwRel = dt.NewRow

                With drwRel

                    .NumeroOrdem = dtg.Rows(i).Cells("NUM_DOC").Value.ToString

                    If dtg.Columns.Contains("SER") Then .SER = dtg.Rows(i).Cells("SER").Value.ToString.Trim
                    ' Dates are copied only when IsDate accepts the trimmed text, so a blank or
                    ' bad value leaves the field unset instead of throwing.
                    If dtg.Columns.Contains("DT_DOC") Then If IsDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim) Then .DT_DOC = dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim
                    If dtg.Columns.Contains("DataHoraEvento") Then If IsDate(dtg.Rows(i).Cells("DataHoraEvento").Value.ToString.Trim) Then .DataHoraEvento = dtg.Rows(i).Cells("DataHoraEvento").Value.ToString.Trim
                    If dtg.Columns.Contains("DataInutilizacaoNFE") Then .DataInutilizacaoNFE = dtg.Rows(i).Cells("DataInutilizacaoNFE").Value.ToString.Trim
                    .DescricaoEvento = dtg.Rows(i).Cells("DescricaoEvento").Value.ToString.Trim
                    If dtg.Columns.Contains("COD_PART") Then .COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim
                    If dtg.Columns.Contains("R150_PART_NOME") Then .NOM_PART = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString.Trim
                    ' The value is copied only when MyVal gives more than zero. CDec then parses
                    ' the same trimmed text.
                    If dtg.Columns.Contains("VL_DOC") Then If Funcoes.MyVal(dtg.Rows(i).Cells("VL_DOC").Value.ToString.Trim) > 0 Then .VL_OPR = CDec(dtg.Rows(i).Cells("VL_DOC").Value.ToString.Trim)
                    If dtg.Columns.Contains("Acima24") Then .Acima24 = dtg.Rows(i).Cells("Acima24").Value.ToString.Trim
                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    ' COD_SIT gets the Situacao text, while Ativ39ICMS gets the numeric COD_SIT.
                    ' Val reads leading digits and returns 0 for non-numeric text, so "02" becomes
                    ' 2.
                    .COD_SIT = dtg.Rows(i).Cells("Situacao").Value.ToString.Trim
                    .Ativ39ICMS = Val(dtg.Rows(i).Cells("COD_SIT").Value.ToString.Trim)

                End With

                dt.Rows.Add(drwRel)

            Next

            Dim dts As New DataSet
            dts.Tables.Add(dt)

            Dim rptCrystal As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rpt As New rpt_Diverge_NFEmissaoPropria
            rptCrystal = rpt

            rptCrystal.SetDataSource(dts)

            ' Each checked filter appends its name plus ", ", and the last two characters are cut
            ' off later. With only Canceladas checked this gives "Não houveram ocorrências de
            ' Canceladas".
            Dim Mensagem As String = "Não houveram ocorrências de "

            If btnCOD_SITValidadas.Checked Then
                Mensagem &= "Validadas, "
                ' "'X'" marks the filter in the report. A formula left unset keeps the report's
                ' own text.
                rptCrystal.DataDefinition.FormulaFields("v").Text = "'X'"
            End If
            If btnCOD_SITCanceladas.Checked Then
                Mensagem &= "Canceladas, "
                rptCrystal.DataDefinition.FormulaFields("c").Text = "'X'"
            End If
            If btnCOD_SITInutilizadas.Checked Then
                Mensagem &= "Inutilizadas, "
                rptCrystal.DataDefinition.FormulaFields("i").Text = "'X'"
            End If
            If btnCOD_SITDenegadas.Checked Then
                Mensagem &= "Denegadas, "
                rptCrystal.DataDefinition.FormulaFields("d").Text = "'X'"
            End If
            If btnComQuebras.Checked Then
                Mensagem &= "Com Quebras de Sequencial, "
                rptCrystal.DataDefinition.FormulaFields("cq").Text = "'X'"
            End If
            If btnSomenteQuebras.Checked Then
                Mensagem &= "Quebras de Sequencial, "
                rptCrystal.DataDefinition.FormulaFields("q").Text = "'X'"
            End If

            ' The "no occurrences" message is shown only when there are no rows.
            If dts.Tables(0).Rows.Count = 0 Then rptCrystal.DataDefinition.FormulaFields("SubMensagem").Text = "'" & Mid(Mensagem, 1, Mensagem.Length - 2) & "'"

            ' This report shows the name before the code in parentheses, the reverse of the credit
            ' report.
            rptCrystal.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Me.NomeCaixaEntrada & " (" & Me.CaixaEntrada & ") '"
            rptCrystal.DataDefinition.FormulaFields("Competencia").Text = "'" & Competencia & "/" & Periodo & "'"

            Dim descr As New rptViewer
            descr.rptDocument = rptCrystal
            descr.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' Every column read here is mandatory. A missing one throws and only the error box appears.
    ''' </summary>
    Public Sub RelVeiculosUsados()
        Dim Competencia As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Periodo As String = Format(dtpCompetencia.Value.Year, "0000")

        Try

            Dim dt As New DivergenciasVeiculosUsadosDataTable
            dt.Namespace = "DivergenciasVeiculosUsados"

            Dim drwRel As DivergenciasVeiculosUsadosRow

            For i As Integer = 0 To dtg.Rows.Count - 1

                drwRel = dt.NewRow

                With drwRel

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

                dt.Rows.Add(drwRel)

            Next


            Dim dts As New DataSet
            dts.Tables.Add(dt)

            Dim rptCrystal As New rpt_Diverge_VeiculosUsados

            rptCrystal.SetDataSource(dts)

            rptCrystal.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Me.NomeCaixaEntrada & " (" & Me.CaixaEntrada & ") '"
            ' This layout takes the period through a formula named "Periodo", not "Competencia".
            rptCrystal.DataDefinition.FormulaFields("Periodo").Text = "'" & Competencia & "/" & Periodo & "'"


            Dim descr As New rptViewer
            descr.rptDocument = rptCrystal
            descr.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' One table feeds four layouts, and the checked menu item picks the layout.
    ''' </summary>
    Public Sub RelGFE_Validadas()
        Dim Mensagem As String = "Deseja imprimir a relação das NFe(s) de entrada validadas?"
        If btnGFE_NFeSaiCompl.Checked Or btnGFE_NFeSaiSimpl.Checked Then Mensagem = "Deseja imprimir a relação das NFe(s) de saída?"
        Try

            Dim dt As New RelNFeDataTable
            dt.Namespace = "RelNFe"

            Dim drwRel As RelNFeRow

            For i As Integer = 0 To dtg.Rows.Count - 1

                drwRel = dt.NewRow

                drwRel.Serie = dtg.Rows(i).Cells("Serie").Value.ToString


                If dtg.Columns.Contains("ModeloDocumento") Then drwRel.ModeloDocumento = dtg.Rows(i).Cells("ModeloDocumento").Value.ToString


                drwRel.Serie = dtg.Rows(i).Cells("Serie").Value.ToString

                drwRel.Numero = dtg.Rows(i).Cells("Numero").Value.ToString
                drwRel.DataEmissao = Format(CDate(dtg.Rows(i).Cells("DataEmissao").Value.ToString), "dd/MM/yyyy")
                drwRel.CnpjCpf = dtg.Rows(i).Cells("CnpjCpf").Value.ToString
                ' Keeps the first 25 characters in upper case. Shorter names are kept whole.
                drwRel.RazaoSocial = Mid(dtg.Rows(i).Cells("RazaoSocial").Value.ToString, 1, 25).ToUpper
                drwRel.ValorTotal = CDec(dtg.Rows(i).Cells("ValorTotal").Value.ToString)
                drwRel.NumeroNFe = dtg.Rows(i).Cells("NumeroNFE").Value.ToString
                drwRel.ChaveAcessoNFe = dtg.Rows(i).Cells("ChaveAcessoNFE").Value.ToString
                drwRel.SeqRecepcao = dtg.Rows(i).Cells("SeqRecepcao").Value.ToString
                ' Keeps only the first three characters of the environment, in upper case.
                drwRel.AmbienteSubmetido = Mid(dtg.Rows(i).Cells("AmbienteSubmetido").Value.ToString, 1, 3).ToUpper
                drwRel.DataHoraEnvio = dtg.Rows(i).Cells("DataHoraEnvio").Value.ToString
                drwRel.UF = dtg.Rows(i).Cells("UF").Value.ToString
                drwRel.Email = dtg.Rows(i).Cells("Email").Value.ToString.ToLower
                drwRel.CodigoResposta = dtg.Rows(i).Cells("CodigoResposta").Value.ToString
                drwRel.MensagemResposta = dtg.Rows(i).Cells("MensagemResposta").Value.ToString.ToLower
                drwRel.ReciboSefaz = dtg.Rows(i).Cells("ReciboSefaz").Value.ToString
                drwRel.DataHoraRecibo = dtg.Rows(i).Cells("DataHoraRecibo").Value.ToString
                drwRel.ProtocoloSefaz = dtg.Rows(i).Cells("ProtocoloSefaz").Value.ToString
                drwRel.CNPJCPFEmitente = dtg.Rows(i).Cells("CNPJCPFEmitente").Value.ToString
                drwRel.RazaoSocialEmitente = Mid(dtg.Rows(i).Cells("RazaoSocialEmitente").Value.ToString, 1, 25).ToUpper
                drwRel.StatusConsultaNFe = dtg.Rows(i).Cells("StatusConsultaNFe").Value.ToString
                ' The field is set only when the cell has non-blank text, and the raw cell value
                ' is formatted as a date.
                If Not dtg.Rows(i).Cells("DataEntradaSaida").Value.ToString.Trim.Length = 0 Then drwRel.DataHoraConsultaNFe = Format(dtg.Rows(i).Cells("DataEntradaSaida").Value, "dd/MM/yyyy")

                ' When an Observacao column exists, its text replaces the e-mail in the Email
                ' field.
                If dtg.Columns.Contains("Observacao") Then drwRel.Email = dtg.Rows(i).Cells("Observacao").Value.ToString

                dt.Rows.Add(drwRel)

            Next

            Dim dts As New DataSet
            dts.Tables.Add(dt)

            Dim rptCrystal As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptEntrCompl As New rptNFe_Entr_Val
            Dim rptEntrSimpl As New rptNFe_Entr_Val_Simpl
            Dim rptSaidaCompl As New rptNFe_Saida
            Dim rptSaidaSimpl As New rptNFe_Saida_Simpl

            ' Items are tested in this order and the first checked one wins. Only the entry
            ' layouts get a Title here.
            If btnGFE_ValEntCompl.Checked Then

                rptCrystal = rptEntrCompl
                rptCrystal.DataDefinition.FormulaFields("Title").Text = "'15 - NFe Entrada Validadas ( Completo )'"

            ElseIf btnGFE_ValEntSimpl.Checked Then

                rptCrystal = rptEntrSimpl
                rptCrystal.DataDefinition.FormulaFields("Title").Text = "'15 - NFe Entrada Validadas ( Simples )'"

            ElseIf btnGFE_NFeSaiCompl.Checked Then
                rptCrystal = rptSaidaCompl
            ElseIf btnGFE_NFeSaiSimpl.Checked Then
                rptCrystal = rptSaidaSimpl
            End If

            rptCrystal.SetDataSource(dts)

            If dts.Tables(0).Rows.Count = 0 Then rptCrystal.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            ' This header uses "( code ) - name", unlike the other reports.
            rptCrystal.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & Me.CaixaEntrada & " ) - " & Me.NomeCaixaEntrada & "'"

            Dim descr As New rptViewer
            descr.rptDocument = rptCrystal
            descr.ShowDialog()


        Catch exError As OleDbException
            ' The OleDbException handler has to come before the general Exception handler, or it
            ' would never be reached.
            MsgBox("Aviso do Banco de Dados: " & exError.Message)
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
