' Formats the dtg grid once its columns are populated: one report mode is chosen from which option
' buttons are checked (and, for some modes, from the text of cmbTipoDocumento or the CredOutorgado
' field), and that mode's columns get captions, a two-decimal number format and alignment. Helper
' columns whose names end in _Observacao are then hidden, and finally every column receives the
' same sizing and sort settings, along with grid-wide read-only, selection and alternating-row
' options. Most branches index columns by name without checking, so FormataGrid has to run after
' the grid holds the result set that matches the currently checked mode.
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region "Formatação grid"

    ''' <summary>
    ''' Only the first matching ElseIf branch applies, so the order of the conditions decides the
    ''' mode when more than one option is checked. Every mode except the CredOutorgado one then
    ''' passes through the hidden-column step, and every mode ends in the shared settings under
    ''' FormataColunas. Calling it again on the same columns just reassigns the same values.
    ''' </summary>
    Private Sub FormataGrid()

        ' FORMATA CABEÇALHO E ALINHAMENTO

        If btnNecessitamNotaComplementar.Checked = True Then
            ' Runs before and apart from the mode chain, so the VL_ESTORNO column must exist
            ' whenever btnNecessitamNotaComplementar is checked. The same column is formatted
            ' again in the estorno branch, which this option leads to when no earlier branch
            ' matches, unless btnDevolucao_ST is checked.
            dtg.Columns("VL_ESTORNO").HeaderText = "DIF. ICMS"

        End If

        With dtg

            ' In the GFE document listings, each caption is guarded by Columns.Contains, so this
            ' branch accepts result sets that carry only some of these columns: a missing column
            ' is skipped rather than raising an error. The non-short-circuit Or reads all four
            ' Checked values, which has no side effect.
            If btnGFE_ValEntSimpl.Checked Or btnGFE_ValEntCompl.Checked Or btnGFE_NFeSaiSimpl.Checked Or btnGFE_NFeSaiCompl.Checked Then

                If .Columns.Contains("Serie") = True Then
                    .Columns("Serie").HeaderText = "Série"
                    .Columns("Serie").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("Numero") = True Then
                    .Columns("Numero").HeaderText = "Número NF"
                    .Columns("Numero").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("DataEmissao") = True Then
                    .Columns("DataEmissao").HeaderText = "Data de Emissão"
                    .Columns("DataEmissao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("CnpjCpf") = True Then
                    .Columns("CnpjCpf").HeaderText = "Cnpj/Cpf"
                    .Columns("CnpjCpf").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("RazaoSocial") = True Then
                    .Columns("RazaoSocial").HeaderText = "Razão Social"
                    .Columns("RazaoSocial").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("ValorTotal") = True Then
                    .Columns("ValorTotal").HeaderText = "Valor Total NF"
                    ' Right-aligns only the header of this amount; its cells keep their default
                    ' alignment and get only the number format set next.
                    .Columns("ValorTotal").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    ' The custom pattern groups thousands and fixes two decimals. 1234567.5 shows
                    ' as 1,234,567.50 under the invariant culture or 1.234.567,50 under a
                    ' Brazilian culture, because the comma and period in the pattern take the
                    ' current culture's separators. 0.5 shows as 0.50 because the digit before the
                    ' point is a 0 placeholder.
                    .Columns("ValorTotal").DefaultCellStyle.Format = "###,###,##0.00"
                End If

                If .Columns.Contains("NumeroNFE") = True Then
                    .Columns("NumeroNFE").HeaderText = "Número NFE"
                    .Columns("NumeroNFE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("ChaveAcessoNFE") = True Then
                    .Columns("ChaveAcessoNFE").HeaderText = "Chave Acesso NFE"
                    .Columns("ChaveAcessoNFE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("SeqRecepcao") = True Then
                    .Columns("SeqRecepcao").HeaderText = "Seq Rec."
                    .Columns("SeqRecepcao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("AmbienteSubmetido") = True Then
                    .Columns("AmbienteSubmetido").HeaderText = "Ambiente"
                    .Columns("AmbienteSubmetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("DataHoraEnvio") = True Then
                    .Columns("DataHoraEnvio").HeaderText = "Data Hora Envio"
                    .Columns("DataHoraEnvio").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("UF") = True Then
                    .Columns("UF").HeaderText = "UF"
                    .Columns("UF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("Email") = True Then
                    .Columns("Email").HeaderText = "Email Destinátario"
                    .Columns("Email").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("CodigoResposta") = True Then
                    .Columns("CodigoResposta").HeaderText = "Código"
                    .Columns("CodigoResposta").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("MensagemResposta") = True Then
                    .Columns("MensagemResposta").HeaderText = "Mensagem Resposta"
                    .Columns("MensagemResposta").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("ReciboSefaz") = True Then
                    .Columns("ReciboSefaz").HeaderText = "Recibo Sefaz"
                    .Columns("ReciboSefaz").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("DataHoraRecibo") = True Then
                    ' Unlike its neighbours, this caption repeats the column name unchanged, so
                    ' the header reads DataHoraRecibo.
                    .Columns("DataHoraRecibo").HeaderText = "DataHoraRecibo"
                    .Columns("DataHoraRecibo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("ProtocoloSefaz") = True Then
                    .Columns("ProtocoloSefaz").HeaderText = "Nro. Protocolo SEFAZ"
                    .Columns("ProtocoloSefaz").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("CNPJCPFEmitente") = True Then
                    .Columns("CNPJCPFEmitente").HeaderText = "Emitente"
                    .Columns("CNPJCPFEmitente").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
                If .Columns.Contains("RazaoSocialEmitente") = True Then
                    .Columns("RazaoSocialEmitente").HeaderText = "Razão Social Emitente"
                    .Columns("RazaoSocialEmitente").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("StatusConsultaNFe") = True Then
                    .Columns("StatusConsultaNFe").HeaderText = "Consulta NF (Não/Inv/Val)"
                    .Columns("StatusConsultaNFe").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("DataHoraConsultaNFe") = True Then
                    .Columns("DataHoraConsultaNFe").HeaderText = "Data/Hora Validação"
                    .Columns("DataHoraConsultaNFe").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("DataEntradaSaida") = True Then
                    .Columns("DataEntradaSaida").HeaderText = "Entrada Assumida p/ Apuração"
                    .Columns("DataEntradaSaida").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("DataHoraContabil") = True Then
                    .Columns("DataHoraContabil").HeaderText = "Última Geração Integração"
                    .Columns("DataHoraContabil").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

                If .Columns.Contains("QtdeEventos") = True Then
                    .Columns("QtdeEventos").HeaderText = "Qtde. Eventos"
                    .Columns("QtdeEventos").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If

            ElseIf btnGFE_ICMSSTvsXML.Checked Or btnGFE_ICMSSTNaoCalculados.Checked Then

                ' Covers the ICMS ST recalculation modes. Unlike the GFE branch, these columns are
                ' indexed directly, so the result set behind either button must contain every one
                ' of them, or the property access fails. Rates, IVA percentages and amounts all
                ' use the same two-decimal pattern and right alignment, so they line up alike.
                .Columns("ICMSReducOpeIntUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSReducOpeIntUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSAliqOpeIntUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSAliqOpeIntUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSAliqFinalOpeIntUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSAliqFinalOpeIntUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVAAjustadoUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVAAjustadoUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVAOpeIntUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVAOpeIntUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("DescontoItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("DescontoItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorFreteItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorFreteItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorSeguroItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorSeguroItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorOutrasItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorOutrasItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorICMSSubs").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorICMSSubs").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorBaseICMSCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorBaseICMSCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorICMSCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorICMSCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorBaseICMSSubsCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorBaseICMSSubsCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorICMSSubsCalculado").DefaultCellStyle.Format = "###,###,##0.00"

                .Columns("TotalDocArrecadacao").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("TotalDocArrecadacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("TotalICMSSubCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("TotalICMSSubCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("DiffValorICMSSubsCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("DiffValorICMSSubsCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ElseIf btnComplementarCIAP.Checked = True OrElse btnCreditoSimplesNacional.Checked = True Then

            ElseIf btnEmissaoPropria.Checked = True And btnSomenteQuebras.Checked = False Then

                ' The CIAP / Simples Nacional credit branch above is empty. It leaves those
                ' columns with their default formatting and still stops the later branches from
                ' running. Own-issue documents reach this branch only while btnSomenteQuebras is
                ' unchecked; with both checked, the chain goes on to the later conditions.
                .Columns("VL_DOC").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_DOC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Only the caption of Acima24 changes; its values are shown as the data source
                ' supplies them.
                .Columns("Acima24").HeaderText = "Cancel. Acima 24h"

            ElseIf btnDevolucaoSimplesNacional.Checked = True Then

            ElseIf btnSomenteDivergenciaEstorno.Checked = True Or btnNecessitamNotaComplementar.Checked = True Or btnSomenteDivergenciaEstornoXML.Checked Then

                ' The empty branch above for btnDevolucaoSimplesNacional likewise leaves its
                ' columns untouched and blocks the later conditions. In this estorno /
                ' complementary-note mode, the product-register CST column is relabelled only when
                ' the document type text contains Saída and the ST return option is off.
                If cmbTipoDocumento.Text.Contains("Saída") = True And btnDevolucao_ST.Checked = False Then
                    .Columns("CADPROD_CST_ICMS").HeaderText = "CADPROD_SaidaCST"
                End If

                ' The C170 base and rate columns are formatted in both variants of this mode, so
                ' the ST return query and the other queries must all return them.
                .Columns("C170_VL_BC_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_BC_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' The ST return variant does not format the reduction, product-register base,
                ' rate, ICMS or VL_ESTORNO columns. Those are touched only when btnDevolucao_ST is
                ' unchecked, so only the other variants need to supply them.
                If btnDevolucao_ST.Checked = False Then
                    .Columns("XML_ReducaoBaseICMS").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("XML_ReducaoBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("VL_BC_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_BC_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("C170_ALIQ_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("C170_ALIQ_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("VL_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("VL_ESTORNO").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_ESTORNO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If

                ' Like the base and rate above, C170_VL_ICMS is expected whether or not the ST
                ' return option is on.
                .Columns("C170_VL_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ElseIf btnICMSSTEstadual.Checked = True Or btnICMSSTInterEstadual.Checked = True Then

                ' Covers the state and interstate ICMS ST modes. Every listed column, from the
                ' C170 item amounts through the register-based IVA and rate fields to DIFERENCA,
                ' must be present in the result set, because none of them is checked with
                ' Contains.
                .Columns("C170_VL_ITEM").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_ITEM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_DESC").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_DESC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_FRT").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_FRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_SEG").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_SEG").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_OUT_DA").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_OUT_DA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("XML_ReducaoBaseICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("XML_ReducaoBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVA_XML").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVA_XML").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_BC_ICMS_ST").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_BC_ICMS_ST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_ICMS_ST").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_ICMS_ST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_ALIQ_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_ALIQ_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSReducOpeInt_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSReducOpeInt_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSAliqOpeInt_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSAliqOpeInt_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSAliqFinalOpeInt_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSAliqFinalOpeInt_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVAAjustado_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVAAjustado_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVAOpeInt_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVAOpeInt_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_ICMS_PRO_CALC").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_ICMS_PRO_CALC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_BC_ICMS_PRO_CALC").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_BC_ICMS_PRO_CALC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_BC_ICMS_ST_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_BC_ICMS_ST_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_ICMS_ST_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_ICMS_ST_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("DIFERENCA").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("DIFERENCA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ElseIf CredOutorgado = "S" Then

                ' CredOutorgado is compared with the text S. When it matches, GoTo leaves the With
                ' block and jumps straight to FormataColunas, so this mode gets no per-column
                ' formats and its _Observacao columns stay visible. Visual Basic allows a jump out
                ' of a With block but not into one, and the label sits after End With.
                GoTo FormataColunas

            ElseIf cmbTipoDocumento.Text.Contains("ECF") = True Then

                ' Reached only when no mode button above matched and the document type text
                ' contains ECF. It formats the C470 columns and their product-register
                ' counterparts, including SALDO, with two decimals and right alignment.
                .Columns("C470_ALIQ_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C470_ALIQ_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C470_VL_BC_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C470_VL_BC_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C470_VL_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C470_VL_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ALIQ_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ALIQ_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_BC_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_BC_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("SALDO").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("SALDO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ElseIf btnConsultaNFEEventosSaidas.Checked = True Then

                ' Sets NullValue on the grid-wide default style rather than on a column, so every
                ' cell whose value is null or DBNull shows as empty text. The setting stays on the
                ' grid after the mode changes, because nothing in FormataGrid resets it.
                dtg.DefaultCellStyle.NullValue = ""

            ElseIf btnNfEventosRecusa.Checked = True Then

                ' Both amount columns get right-aligned headers and the two-decimal pattern, while
                ' their cells keep the default alignment.
                .Columns("VL_DOC").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Columns("VL_DOC").DefaultCellStyle.Format = "###,###,##0.00"

                .Columns("VL_DOC_REF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                .Columns("VL_DOC_REF").DefaultCellStyle.Format = "###,###,##0.00"

            End If

        End With

        ' Helper columns ending in _Observacao are hidden whenever present, in every mode except
        ' CredOutorgado. Each one is guarded with Contains, so result sets that lack them pass
        ' through without error. Hiding a column keeps its cell values in the rows, so code that
        ' reads these cells still finds the data.
        If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") = True Then
            dtg.Columns("CADPROD_CST_ICMS_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("CADPROD_C170_ALIQ_ICMS_Observacao") = True Then
            dtg.Columns("CADPROD_C170_ALIQ_ICMS_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("CADPROD_VL_BC_ICMS_Observacao") = True Then
            dtg.Columns("CADPROD_VL_BC_ICMS_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("ESTORNO_CST_ICMS_Observacao") = True Then
            dtg.Columns("ESTORNO_CST_ICMS_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("ESTORNO_C170_ALIQ_ICMS_Observacao") = True Then
            dtg.Columns("ESTORNO_C170_ALIQ_ICMS_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("ESTORNO_VL_BC_ICMS_Observacao") = True Then
            dtg.Columns("ESTORNO_VL_BC_ICMS_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("VBIP_Observacao") = True Then
            dtg.Columns("VBIP_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("IOP_Observacao") = True Then
            dtg.Columns("IOP_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("VBIST_Observacao") = True Then
            dtg.Columns("VBIST_Observacao").Visible = False
        End If

        If dtg.Columns.Contains("VR_Observacao") = True Then
            dtg.Columns("VR_Observacao").Visible = False
        End If

' Every path ends here, including the jump from the CredOutorgado branch.
FormataColunas:
        ' ColumnCount includes the columns hidden above, so they also receive these settings.
        ' Because they are not displayed, their sizing has no visible effect.
        For i As Integer = 0 To dtg.ColumnCount - 1

            ' AllCells sizes each column to the widest of its header and all its cell values,
            ' including rows scrolled out of view, so a column fits its longest formatted value.
            ' On large result sets this measuring covers every row.
            dtg.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            ' Programmatic mode stops header clicks from sorting the grid automatically and shows
            ' no sort glyph unless code sets SortGlyphDirection, so any sorting has to be done by
            ' code outside this method.
            dtg.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic

        Next

        ' Both scroll bars are enabled because AllCells sizing can make the total column width
        ' exceed the visible area.
        dtg.ScrollBars = ScrollBars.Both
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' The grid acts as a read-only report. Users cannot add, delete or resize rows, but they
        ' can still widen or narrow columns after the automatic sizing.
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        ' A new style object is created on each call and replaces the previous alternating-row
        ' style. Only BackColor is set, so on every second row the font, alignment and the column
        ' number formats above still come from the column and grid defaults.
        Dim CellStyle_Negativo As New DataGridViewCellStyle
        CellStyle_Negativo.BackColor = Color.FromArgb(&HD8, &HE4, &HF8)
        ' CellStyle_Negativo becomes the alternating-row style, giving every second row this light
        ' background.
        dtg.AlternatingRowsDefaultCellStyle = CellStyle_Negativo
        ' Full-row selection combined with MultiSelect lets the user pick several whole rows at
        ' once, for example with Ctrl or Shift clicks.
        dtg.MultiSelect = True
        ' ReadOnly blocks cell editing in every column, whatever mode was formatted above.
        dtg.ReadOnly = True
        dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Without row headers there is no selector column at the left, so rows are selected by
        ' clicking any of their cells.
        dtg.RowHeadersVisible = False

    End Sub

#End Region

End Class
