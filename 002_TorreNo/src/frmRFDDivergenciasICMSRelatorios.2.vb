Partial Public Class frmRFDDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formats the grid for the report that is currently selected. The If/ElseIf chain takes the
    ''' first checked toggle in source order, so if several are checked the earlier branch wins, and
    ''' reordering the branches changes which formats apply. The grid must already be bound, because
    ''' most branches index columns by name without checking that they exist. A missing column makes
    ''' those lines fail.
    ''' </summary>
    Private Sub FormataGrid()

        ' This rename runs before the chain below and independently of it. VL_ESTORNO must
        ' therefore exist whenever this toggle is checked, even if an earlier branch ends up
        ' formatting the grid.
        If btnNecessitamNotaComplementar.Checked = True Then
            dtg.Columns("VL_ESTORNO").HeaderText = "DIF. ICMS"
        End If


        With dtg
            ' The four GFE reports share this block but not their column sets. Every column here
            ' is checked with Contains before it is touched, so unlike the other branches, a
            ' missing column is skipped instead of failing.
            If btnGFE_ValEntSimpl.Checked = True Or
               btnGFE_ValEntCompl.Checked = True Or
               btnGFE_NFeSaiSimpl.Checked = True Or
               btnGFE_NFeSaiCompl.Checked = True Then

                If .Columns.Contains("Serie") = True Then .Columns("Serie").HeaderText = "Série" : .Columns("Serie").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("Numero") = True Then .Columns("Numero").HeaderText = "Número NF" : .Columns("Numero").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("DataEmissao") = True Then .Columns("DataEmissao").HeaderText = "Data de Emissão" : .Columns("DataEmissao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("CnpjCpf") = True Then .Columns("CnpjCpf").HeaderText = "Cnpj/Cpf" : .Columns("CnpjCpf").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("RazaoSocial") = True Then .Columns("RazaoSocial").HeaderText = "Razão Social" : .Columns("RazaoSocial").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' "###,###,##0.00" always shows two decimals and at least one integer digit, using
                ' the current culture's separators. For example, 1234567.8 shows as 1,234,567.80
                ' under the invariant culture and 1.234.567,80 under pt-BR, and 0.5 shows as 0.50.
                If .Columns.Contains("ValorTotal") = True Then .Columns("ValorTotal").HeaderText = "Valor Total NF" : .Columns("ValorTotal").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight : .Columns("ValorTotal").DefaultCellStyle.Format = "###,###,##0.00"
                If .Columns.Contains("NumeroNFE") = True Then .Columns("NumeroNFE").HeaderText = "Número NFE" : .Columns("NumeroNFE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("ChaveAcessoNFE") = True Then .Columns("ChaveAcessoNFE").HeaderText = "Chave Acesso NFE" : .Columns("ChaveAcessoNFE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("SeqRecepcao") = True Then .Columns("SeqRecepcao").HeaderText = "Seq Rec." : .Columns("SeqRecepcao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("AmbienteSubmetido") = True Then .Columns("AmbienteSubmetido").HeaderText = "Ambiente" : .Columns("AmbienteSubmetido").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("DataHoraEnvio") = True Then .Columns("DataHoraEnvio").HeaderText = "Data Hora Envio" : .Columns("DataHoraEnvio").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("UF") = True Then .Columns("UF").HeaderText = "UF" : .Columns("UF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("Email") = True Then .Columns("Email").HeaderText = "Email Destinátario" : .Columns("Email").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("CodigoResposta") = True Then .Columns("CodigoResposta").HeaderText = "Código" : .Columns("CodigoResposta").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("MensagemResposta") = True Then .Columns("MensagemResposta").HeaderText = "Mensagem Resposta" : .Columns("MensagemResposta").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("ReciboSefaz") = True Then .Columns("ReciboSefaz").HeaderText = "Recibo Sefaz" : .Columns("ReciboSefaz").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("DataHoraRecibo") = True Then .Columns("DataHoraRecibo").HeaderText = "DataHoraRecibo" : .Columns("DataHoraRecibo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("ProtocoloSefaz") = True Then .Columns("ProtocoloSefaz").HeaderText = "Nro. Protocolo SEFAZ" : .Columns("ProtocoloSefaz").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("CNPJCPFEmitente") = True Then .Columns("CNPJCPFEmitente").HeaderText = "Emitente" : .Columns("CNPJCPFEmitente").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("RazaoSocialEmitente") = True Then .Columns("RazaoSocialEmitente").HeaderText = "Razão Social Emitente" : .Columns("RazaoSocialEmitente").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("StatusConsultaNFe") = True Then .Columns("StatusConsultaNFe").HeaderText = "Consulta NF (Não/Inv/Val)" : .Columns("StatusConsultaNFe").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("DataHoraConsultaNFe") = True Then .Columns("DataHoraConsultaNFe").HeaderText = "Data/Hora Validação" : .Columns("DataHoraConsultaNFe").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("DataEntradaSaida") = True Then .Columns("DataEntradaSaida").HeaderText = "Entrada Assumida p/ Apuração" : .Columns("DataEntradaSaida").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("DataHoraContabil") = True Then .Columns("DataHoraContabil").HeaderText = "Última Geração Integração" : .Columns("DataHoraContabil").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If .Columns.Contains("QtdeEventos") = True Then .Columns("QtdeEventos").HeaderText = "Qtde. Eventos" : .Columns("QtdeEventos").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ElseIf btnGFE_ICMSSTNaoCalculados.Checked = True Then
                ' Every column named in this branch must be present in this report's result.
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
            ElseIf btnComplementarCIAP.Checked = True Then
            ElseIf btnCreditoSimplesNacional.Checked = True Then
            ElseIf btnEmissaoPropria.Checked = True And btnSomenteQuebras.Checked = False Then
                .Columns("VL_DOC").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_DOC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("Acima24").HeaderText = "Cancel. Acima 24h"
            ElseIf btnDevolucaoSimplesNacional.Checked = True Then
            ElseIf btnNecessitamNotaComplementar.Checked = True Or btnSomenteDivergenciaEstornoXML.Checked = True Then
                ' String.Contains is ordinal and case-sensitive. The combo text must contain
                ' "Saída" with this exact accent and casing for the header to change.
                If cmbTipoDocumento.Text.Contains("Saída") = True And btnDevolucao_ST.Checked = False Then .Columns("CADPROD_CST_ICMS").HeaderText = "CADPROD_SaidaCST"
                .Columns("C170_VL_BC_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_BC_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' With Devolucao_ST checked these columns are not formatted, so that report's
                ' result need not include them. C170_VL_BC_ICMS, C170_ALIQ_ICMS and C170_VL_ICMS
                ' are required either way.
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

                .Columns("C170_VL_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


            ElseIf btnICMSSTEstadual.Checked = True Or btnICMSSTInterEstadual.Checked = True Then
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
                GoTo FormatarColunas
            Else
                ' The document-type text is tested before the event toggles, so an ECF selection
                ' wins even when one of those toggles is checked.
                If cmbTipoDocumento.Text.Contains("ECF") = True Then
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
                    ' An empty NullValue at grid level makes DBNull cells show blank in every
                    ' column of this report, not only in selected ones.
                    dtg.DefaultCellStyle.NullValue = ""

                ElseIf btnNfEventosRecusa.Checked = True Then
                    ' Only the headers are right-aligned here. The value cells keep the grid's
                    ' default alignment.
                    .Columns("VL_DOC").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Columns("VL_DOC").DefaultCellStyle.Format = "###,###,##0.00"

                    .Columns("VL_DOC_REF").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Columns("VL_DOC_REF").DefaultCellStyle.Format = "###,###,##0.00"

                End If

            End If

            ' This block runs after every branch except the CredOutorgado jump. Each column is
            ' checked with Contains because only some reports return these note columns. Hiding
            ' them keeps them in the column collection, so their values remain readable from the
            ' bound rows.
            If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") = True Then .Columns("CADPROD_CST_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("CADPROD_C170_ALIQ_ICMS_Observacao") = True Then .Columns("CADPROD_C170_ALIQ_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("CADPROD_VL_BC_ICMS_Observacao") = True Then .Columns("CADPROD_VL_BC_ICMS_Observacao").Visible = False

            If dtg.Columns.Contains("ESTORNO_CST_ICMS_Observacao") = True Then .Columns("ESTORNO_CST_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("ESTORNO_C170_ALIQ_ICMS_Observacao") = True Then .Columns("ESTORNO_C170_ALIQ_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("ESTORNO_VL_BC_ICMS_Observacao") = True Then .Columns("ESTORNO_VL_BC_ICMS_Observacao").Visible = False

            If dtg.Columns.Contains("VBIP_Observacao") = True Then .Columns("VBIP_Observacao").Visible = False
            If dtg.Columns.Contains("IOP_Observacao") = True Then .Columns("IOP_Observacao").Visible = False
            If dtg.Columns.Contains("VBIST_Observacao") = True Then .Columns("VBIST_Observacao").Visible = False
            If dtg.Columns.Contains("VR_Observacao") = True Then .Columns("VR_Observacao").Visible = False
        End With

' Shared setup reached by every path, including the GoTo above. Changes here affect all reports.
FormatarColunas:
        ' AllCells sizing measures every cell of each column, so its cost grows with the row
        ' count. Programmatic sort mode means a header click does not sort the grid by itself; any
        ' sorting and sort glyph have to be set from code.
        For i As Integer = 0 To dtg.ColumnCount - 1
            dtg.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dtg.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
        Next
        dtg.ScrollBars = ScrollBars.Both
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Together with ReadOnly and FullRowSelect below, this makes the grid view-only. There is
        ' no placeholder new row at the bottom, no deletion and no editing, though several whole
        ' rows can be selected at once.
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        Dim style As New DataGridViewCellStyle()
        ' A new style object is built on every call, so it replaces any alternating style set
        ' earlier.
        style.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = style
        dtg.MultiSelect = True
        dtg.ReadOnly = True
        dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtg.RowHeadersVisible = False

    End Sub

End Class
