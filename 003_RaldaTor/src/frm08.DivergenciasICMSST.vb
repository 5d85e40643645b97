' Produces two Crystal Reports printouts for the frm08 form. RelDivergenciasICMSSTEmissaoPropria
' asks for confirmation and builds an EXEC call to PrRFDDivergNFEEntrada_O from the txtDe/txtAte
' dates, the form values Identificacao and CaixaEntradaUF, and the selected date-option radio
' button. It fills a DataSet with the result, copies each row into a typed DIVERGENCIAS table and
' opens it in rptViewer. RelNotasManuais, reached from btnNotasManuais, copies the rows of
' DataGridView1 into a typed DTE113 table for rpt_NF_Manuais. Both fill the CaixaEntrada and
' Competencia formula fields the same way and expect txtDe to be laid out as dd/MM/yyyy, because
' month and year are cut out by character position.
Imports System.Data.OleDb
Imports TorreNo.Relatorio

Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    Public Sub RelDivergenciasICMSSTEmissaoPropria()

        Dim Titulo As String = "22 - NFs de Devolução com ICMS-ST Emissão Própria ( Recusa de Mercadoria)"


        'Nome do Relatorio, é exibido na Tela de mensagem se esta seguro para imprimir
        If MsgBox("Deseja imprimir o Relatório de Divergência " & Titulo & "?", 36, "MENSAGEM") = 7 Then
            Exit Sub
        End If

        Dim DataInicio As String = txtDe.Text
        Dim DataFin As String = txtAte.Text

        Dim oCon As OleDbConnection = New OleDbConnection
        Dim oCmd As OleDbCommand = New OleDbCommand


        ' The connection is never opened here; Fill opens and closes it around the stored
        ' procedure call.
        oCon.ConnectionString = ConnectionStringSPED

        oCmd.Connection = oCon


        'Preenchimento Dataset
        Try
            ' This typed table collects the mapped rows. Its Namespace is set before it is added
            ' to dsDivergencia for the report.
            Dim CADASTRO As New TorreNo.Relatorio.DIVERGENCIASDataTable
            CADASTRO.Namespace = "Divergencias"

            Dim Caracteristicas As New DataSet
            Dim SQL As String = ""
            ' The command text mixes literal values with OleDb "?" placeholders. OleDb binds
            ' placeholders by position, not by name, so the AddWithValue calls must stay in the
            ' same order as the "?" marks: @CaixaEntrada first, then @UF.
            SQL = "EXEC PrRFDDivergNFEEntrada_O"
            SQL += " @TipoRelatorio = 'O',"
            SQL += " @CaixaEntrada = ?,"
            oCmd.Parameters.AddWithValue("@CaixaEntrada", If(Identificacao, ""))


            ' Year and month are sliced from fixed positions in txtDe, so "15/03/2012" sends @Ano
            ' = 2012 and @Mes = 3. Text that is not numeric at those positions makes Val return 0.
            SQL += " @Ano = " & Val(Mid(txtDe.Text, 7, 4)) & ","

            SQL += " @Mes = " & Val(Mid(txtDe.Text, 4, 2)) & ","

            SQL += (" @COD_MOD = " & Funcoes.aspas("55")) & ","

            SQL += " @UF = ?"
            oCmd.Parameters.AddWithValue("@UF", If(CaixaEntradaUF, ""))
            ' The explicit date range is added only when txtAte has text; otherwise the procedure
            ' receives only year and month.
            If txtAte.Text.Trim.Length > 0 Then
                SQL += ", @DataIni = " & Funcoes.SQLDate(txtDe.Text, "S", "date")
                SQL += ", @DataFin = " & Funcoes.SQLDate(txtAte.Text, "S", "date")
            End If
            SQL += (" , @Status = " & Funcoes.aspas("C"))


            ' The radio buttons choose which date column the procedure uses for the tax lookup. If
            ' neither is checked, the method exits before running the query, and the Exit Sub
            ' inside the Try skips the Catch.
            If OptICMSST_DataEmissao_EmissaoPropria.Checked = True Then
                SQL = SQL & " , @DataUsadaParaBuscarImpostos  = 'DT_DOC'"
            ElseIf OptICMSST_DataEntrada_EmissaoPropria.Checked = True Then
                SQL = SQL & " , @DataUsadaParaBuscarImpostos  = 'DT_E_S'"
            Else
                MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.",
                       MsgBoxStyle.Critical,
                       "ATENÇÃO")
                Exit Sub
            End If

            oCmd.CommandText = SQL


            '20120204 execuçao de SP ter que abrir e fechar conexão internamente
            Dim odp As New OleDbDataAdapter
            odp.SelectCommand = oCmd
            'Preenchimento dataset
            odp.Fill(Caracteristicas, "DTE113")

            Dim i As Integer = 0

            ' Each procedure row becomes one report row. Several columns are checked with
            ' Columns.Contains, so the same loop copes with result sets that lack them.
            For i = 0 To Caracteristicas.Tables("DTE113").Rows.Count - 1
                Dim Divergencia As TorreNo.Relatorio.DIVERGENCIASRow
                Divergencia = CADASTRO.NewRow
                ' ECF_FAB joins the document number and participant code with 20 spaces, so "123"
                ' and "ABC" become "123" followed by 20 blanks and then "ABC".
                Divergencia.ECF_FAB = Caracteristicas.Tables("DTE113").Rows(i).Item("NUM_DOC").ToString & Space(20) & Caracteristicas.Tables("DTE113").Rows(i).Item("COD_PART").ToString
                Divergencia.SER = Caracteristicas.Tables("DTE113").Rows(i).Item("SER").ToString
                ' Only the first three characters of Atividade are kept and upper-cased, so
                ' "comércio" becomes "COM".
                Divergencia.Ativ39ICMS = UCase(Mid(Caracteristicas.Tables("DTE113").Rows(i).Item("Atividade").ToString, 1, 3))
                If Caracteristicas.Tables("DTE113").Columns.Contains("Origem Mercadoria") = True Then
                    Divergencia.OrigemMercadoria = Caracteristicas.Tables("DTE113").Rows(i).Item("Origem Mercadoria").ToString
                End If
                ' When both origin columns are present, OrigemICMS overwrites the value taken from
                ' "Origem Mercadoria" because it is assigned second.
                If Caracteristicas.Tables("DTE113").Columns.Contains("OrigemICMS") = True Then
                    Divergencia.OrigemMercadoria = Caracteristicas.Tables("DTE113").Rows(i).Item("OrigemICMS").ToString
                End If
                Divergencia.NUM_DOC = Caracteristicas.Tables("DTE113").Rows(i).Item("NUM_DOC").ToString
                Divergencia.COD_MOD = Caracteristicas.Tables("DTE113").Rows(i).Item("COD_MOD").ToString
                Divergencia.COD_PART = Caracteristicas.Tables("DTE113").Rows(i).Item("COD_PART").ToString
                Divergencia.R150_PART_NOME = Caracteristicas.Tables("DTE113").Rows(i).Item("R150_PART_NOME").ToString
                ' A DBNull date turns into an empty string, which CType cannot convert to Date.
                ' The exception ends the whole report in the Catch block.
                Divergencia.DT_DOC = Format(CType(Caracteristicas.Tables("DTE113").Rows(i).Item("DT_DOC").ToString(), Date), "dd/MM/yyyy")
                Divergencia.COD_ITEM = Caracteristicas.Tables("DTE113").Rows(i).Item("C170_COD_ITEM").ToString
                Divergencia.C170_DESCR_COMPL = Caracteristicas.Tables("DTE113").Rows(i).Item("C170_DESCR_COMPL").ToString
                Divergencia.C170_CFOP = Caracteristicas.Tables("DTE113").Rows(i).Item("C170_CFOP").ToString
                Divergencia.R200_COD_NCM = Caracteristicas.Tables("DTE113").Rows(i).Item("R200_COD_NCM").ToString
                ' C170_VL_OUT_DA is read without a column check, so a result set without it fails
                ' here.
                Divergencia.C170_VL_OUT_DA = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("C170_VL_OUT_DA").ToString(), Decimal)
                If Caracteristicas.Tables("DTE113").Columns.Contains("C170_CST_ICMS") = True Then
                    Divergencia.C170_CST_ICMS = Caracteristicas.Tables("DTE113").Rows(i).Item("C170_CST_ICMS").ToString
                End If
                ' Optional numeric columns all follow one pattern. The value has its comma swapped
                ' for a dot, is parsed with Val, rounded to two decimals and kept only if the
                ' result is not zero. For example, "0,004" becomes 0.00 and the field stays unset,
                ' while "12,5" becomes 12.50 and the original text is converted with CType.
                If Caracteristicas.Tables("DTE113").Columns.Contains("C170_VL_BC_ICMS_ST") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("C170_VL_BC_ICMS_ST").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.C170_VL_BC_ICMS_ST = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("C170_VL_BC_ICMS_ST").ToString(), Decimal)
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("C170_VL_ICMS_ST") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("C170_VL_ICMS_ST").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.C170_VL_ICMS_ST = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("C170_VL_ICMS_ST").ToString(), Decimal)
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("C170_ALIQ_ICMS") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("C170_ALIQ_ICMS").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.C170_ALIQ_ICMS = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("C170_ALIQ_ICMS").ToString(), Decimal)
                End If


                '***XML
                If Caracteristicas.Tables("DTE113").Columns.Contains("IVA_XML") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("IVA_XML").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    ' The XML-sourced IVA and base reduction values are copied under the same
                    ' zero-suppression rule.
                    Divergencia.IVA_XML = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("IVA_XML").ToString(), Decimal)
                End If
                If Caracteristicas.Tables("DTE113").Columns.Contains("XML_REDUCAOBASEICMS") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("XML_REDUCAOBASEICMS").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.XML_REDUCAOBASEICMS = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("XML_REDUCAOBASEICMS").ToString(), Decimal)
                End If

                '***Cadastro de Produtos
                If Caracteristicas.Tables("DTE113").Columns.Contains("VL_BC_ICMS_ST_CADPROD") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("VL_BC_ICMS_ST_CADPROD").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    ' The values from the product register (CADPROD columns) are copied only when
                    ' they are not zero after rounding.
                    Divergencia.VL_BC_ICMS_ST_CADPROD = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("VL_BC_ICMS_ST_CADPROD").ToString(), Decimal)
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("VL_ICMS_ST_CADPROD") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("VL_ICMS_ST_CADPROD").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.VL_ICMS_ST_CADPROD = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("VL_ICMS_ST_CADPROD").ToString(), Decimal)
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("ICMSAliqOpeInt_CADPROD") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("ICMSAliqOpeInt_CADPROD").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.ICMSAliqOpeInt_CADPROD = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("ICMSAliqOpeInt_CADPROD").ToString(), Decimal)
                End If
                If Caracteristicas.Tables("DTE113").Columns.Contains("IVAOpeInt_CADPROD") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("IVAOpeInt_CADPROD").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.IVAOpeInt_CADPROD = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("IVAOpeInt_CADPROD").ToString(), Decimal)
                End If
                If Caracteristicas.Tables("DTE113").Columns.Contains("IVAAjustado_CADPROD") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("IVAAjustado_CADPROD").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.IVAAjustado_CADPROD = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("IVAAjustado_CADPROD").ToString(), Decimal)
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("ICMSReducOpeInt_CADPROD") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("ICMSReducOpeInt_CADPROD").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    ' The source column ICMSReducOpeInt_CADPROD lands in the differently named
                    ' field CADPROD_ICMSREDUCOPEINT.
                    Divergencia.CADPROD_ICMSREDUCOPEINT = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("ICMSReducOpeInt_CADPROD").ToString(), Decimal)
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("DIFERENCA") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("DIFERENCA").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    ' The DIFERENCA column is stored in DIF_VL_ICMS_ST.
                    Divergencia.DIF_VL_ICMS_ST = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("DIFERENCA").ToString(), Decimal)
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("ICMSValorPauta") = True AndAlso CDbl(Format(Val(Caracteristicas.Tables("DTE113").Rows(i).Item("ICMSValorPauta").ToString().Replace(",", ".")), "#0.00")) <> 0 Then
                    Divergencia.ICMSValorPauta = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("ICMSValorPauta").ToString(), Decimal)
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("ConvenioProtocolo") = True Then
                    Divergencia.ConvenioProtocolo = Caracteristicas.Tables("DTE113").Rows(i).Item("ConvenioProtocolo").ToString
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("E210") = True Then
                    ' The E210 column is written to the E113 field.
                    Divergencia.E113 = Caracteristicas.Tables("DTE113").Rows(i).Item("E210").ToString
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("XML_CFOPItem") = True Then
                    ' XML_CFOPItem is stored in C481_CST_PIS and XMLCST_ICMS in C481_CST_COFINS.
                    ' The report layout must read those field names to show them.
                    Divergencia.C481_CST_PIS = Caracteristicas.Tables("DTE113").Rows(i).Item("XML_CFOPItem").ToString
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("XMLCST_ICMS") = True Then
                    Divergencia.C481_CST_COFINS = Caracteristicas.Tables("DTE113").Rows(i).Item("XMLCST_ICMS").ToString
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("C170_VL_OUT_DA") = True Then
                    Divergencia.C170_VL_OUT_DA = CType(Caracteristicas.Tables("DTE113").Rows(i).Item("C170_VL_OUT_DA").ToString(), Decimal)
                End If


                '20120425 - Colocando as observações
                If Caracteristicas.Tables("DTE113").Columns.Contains("VBIP_Observacao") = True Then
                    ' Only the VBIP_Observacao column is checked here, but both the VBIP and VBIST
                    ' observations are read and joined into C170_CST_COFINS.
                    Divergencia.C170_CST_COFINS = Caracteristicas.Tables("DTE113").Rows(i).Item("VBIP_Observacao").ToString & Caracteristicas.Tables("DTE113").Rows(i).Item("VBIST_Observacao").ToString

                    '20120221
                    If Caracteristicas.Tables("DTE113").Rows(i).Item("VBIP_Observacao").ToString.Trim.Length > 0 Then
                        ' The text ",." is collapsed to "." before a label is added in front of
                        ' the observation. This same cleanup is repeated for every observation
                        ' below.
                        Divergencia.CSTPisSaida = "Base de Calculo ICMS Proprio: " & Caracteristicas.Tables("DTE113").Rows(i).Item("VBIP_Observacao").ToString.Replace(",.", ".")

                        ' When the observation exactly matches the fixed Rio de Janeiro formula
                        ' sentence, it replaces the labelled text and is shown without the prefix
                        ' or the ",." cleanup.
                        If Caracteristicas.Tables("DTE113").Rows(i).Item("VBIP_Observacao").ToString = "Esse cálculo está sendo realizado de acordo com a formula do Rio de Janeiro para CFOP 2406 e 2407 (Uso Consumo e Ativo)" Then
                            Divergencia.CSTPisSaida = Caracteristicas.Tables("DTE113").Rows(i).Item("VBIP_Observacao").ToString
                        End If

                    End If



                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("IOP_Observacao") Then
                    If Caracteristicas.Tables("DTE113").Rows(i).Item("IOP_Observacao").ToString.Trim.Length > 0 Then
                        ' The ICMS own-rate observation is stored in XML_CSTCofins.
                        Divergencia.XML_CSTCofins = "Alíquota ICMS Proprio: " & Caracteristicas.Tables("DTE113").Rows(i).Item("IOP_Observacao").ToString.Replace(",.", ".")
                    End If
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("VBIST_Observacao") Then
                    '20120221
                    If Caracteristicas.Tables("DTE113").Rows(i).Item("VBIST_Observacao").ToString.Trim.Length > 0 Then
                        ' The ICMS-ST base observation is stored in CSTCofinsSaida.
                        Divergencia.CSTCofinsSaida = "Base de Calculo ICMS ST: " & Caracteristicas.Tables("DTE113").Rows(i).Item("VBIST_Observacao").ToString.Replace(",.", ".")
                    End If
                End If

                If Caracteristicas.Tables("DTE113").Columns.Contains("VR_Observacao") Then
                    '20120221
                    If Caracteristicas.Tables("DTE113").Rows(i).Item("VR_Observacao").ToString.Trim.Length > 0 Then
                        ' The ICMS-ST rate observation is stored in the CAIXAENTRADA field.
                        Divergencia.CAIXAENTRADA = "Aliquota ICMS ST: " & Caracteristicas.Tables("DTE113").Rows(i).Item("VR_Observacao").ToString.Replace(",.", ".")
                    End If

                End If


                ' The row is added only after all its fields are set. Rows keep the order in which
                ' the procedure returned them.
                CADASTRO.Rows.Add(Divergencia)
            Next

            Dim dsDivergencia As New DataSet
            ' CADASTRO is placed in a new DataSet, which becomes the report's data source.
            dsDivergencia.Tables.Add(CADASTRO)

            Dim Mreport As New CrystalDecisions.CrystalReports.Engine.ReportClass

            Dim rptNFsDevolucao As New TORROREXFuncoes.rpt_Diverge_XML_ICMS_ST_InterEstadual_Agrupado_COM_OBS




            ' The ReportClass created above is replaced by the specific report instance, and only
            ' that instance is given data and formulas.
            Mreport = rptNFsDevolucao

            Mreport.SetDataSource(dsDivergencia)

            ' Crystal formula fields take formula text, so the title is wrapped in single quotes
            ' to make it a string literal.
            Mreport.DataDefinition.FormulaFields.Item("Title").Text = "'" & Titulo & "'"

            ' With zero rows, the report still opens, showing the no-information subtitle instead
            ' of being skipped.
            If CADASTRO.Rows.Count = 0 Then
                Mreport.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            ' Single quotes in CaixaEntradaNome are doubled so the name does not end the formula's
            ' string literal early.
            Mreport.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaNome.Replace("'", "''") & " (" & Identificacao & ") '"

            ' Competencia is shown as month/year cut from txtDe, so "15/03/2012" prints as
            ' "03/2012".
            Mreport.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Mid(txtDe.Text, 4, 2) & "/" & Mid(txtDe.Text, 7, 4) & "'"


            Dim rptViewer As New TorreNo.rptViewer
            rptViewer.rptDocument = Mreport

            ' ShowDialog blocks until the viewer is closed.
            rptViewer.ShowDialog()

        Catch ex As Exception
            ' Any failure from the query, the conversions or the report setup is shown here and
            ' the method returns normally.
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
        End Try


    End Sub

#Region " Menu - Relatório(s) "

    Private Sub btnNotasManuais_Click(sender As System.Object, e As System.EventArgs) Handles btnNotasManuais.Click
        ' The click handler only delegates, so the report can also be started from code.
        RelNotasManuais()
    End Sub

#End Region


    Public Sub RelNotasManuais()


        ' The grid must hold "NF" documents. Any other model exits before the confirmation prompt.
        If cmbModelo.Text <> "NF" Then
            MsgBox("O relatório é gerado a partir de documentos 'NF'." & vbCrLf & _
                   "Selecione o Tipo de Arquivo correto antes de continuar.",
                   MsgBoxStyle.Critical,
                   "MENSAGEM")
            Exit Sub
        End If

        'Nome do Relatorio, é exibido na Tela de mensagem se esta seguro para imprimir
        If MsgBox("Deseja imprimir a Listagem das Notas Manuais?", 36, "MENSAGEM") = 7 Then
            Exit Sub
        End If


        Try
            Dim dte As New DTE113DataTable
            ' Each grid row becomes one row of this typed table, which is the report's only data
            ' source.
            dte.Namespace = "DTE113"

            Dim row As DTE113Row

            ' Cells are read by column name. A cell whose Value is Nothing, or a date or amount
            ' that cannot be converted, raises an exception and ends in the Catch block.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                row = dte.NewRow

                With row

                    '***M010/X100 AGRUPADOR
                    .SER = DataGridView1.Rows(i).Cells("Serie").Value.ToString.Trim
                    .NUM_DOC = DataGridView1.Rows(i).Cells("Numero").Value.ToString.Trim
                    ' Both the emission date and the entry/exit date are parsed from cell text and
                    ' re-emitted as dd/MM/yyyy strings.
                    .DT_DOC = Format(CType(DataGridView1.Rows(i).Cells("DataEmissao").Value.ToString.Trim, Date), "dd/MM/yyyy")

                    .DataHoraEvento = Format(CType(DataGridView1.Rows(i).Cells("DataEntradaSaida").Value.ToString.Trim, Date), "dd/MM/yyyy")


                    ' The CnpjCpf cell is stored in COD_PART and the company name in NOM_PART.
                    .COD_PART = DataGridView1.Rows(i).Cells("CnpjCpf").Value.ToString.Trim
                    .NOM_PART = DataGridView1.Rows(i).Cells("RazaoSocial").Value.ToString.Trim
                    ' VL_OPR takes the ValUni cell converted with CType, which uses the current
                    ' culture's decimal separator.
                    .VL_OPR = CType(DataGridView1.Rows(i).Cells("ValUni").Value.ToString.Trim, Decimal)

                    .COD_MOD = DataGridView1.Rows(i).Cells("Modelo").Value.ToString.Trim


                    '***C170 DETALHE
                    .COD_ITEM = DataGridView1.Rows(i).Cells("CodigoProduto").Value.ToString.Trim
                    .DESCR_COMPL = DataGridView1.Rows(i).Cells("Descricao").Value.ToString.Trim
                    .CFOP_ITEM = DataGridView1.Rows(i).Cells("CFOP").Value.ToString.Trim

                End With
                dte.Rows.Add(row)

            Next

            Dim dsDivergencia As New DataSet
            dsDivergencia.Tables.Add(dte)

            ' This typed report class is used directly, without the ReportClass step of the first
            ' report.
            Dim Mreport As New rpt_NF_Manuais

            Mreport.SetDataSource(dsDivergencia)

            '20120102 - ajuste necessário para impressão com modelo 55 e 65
            Mreport.DataDefinition.FormulaFields.Item("Titulo").Text = "'15 - Listagem das Notas Manuais - " & cmbTipoMovimento.Text & "'"

            ' The CaixaEntrada and Competencia formulas are built exactly as in the divergence
            ' report, including quote doubling in the name.
            Mreport.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaNome.Replace("'", "''") & " (" & Identificacao & ") '"

            Mreport.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Mid(txtDe.Text, 4, 2) & "/" & Mid(txtDe.Text, 7, 4) & "'"


            Dim rptViewer As New TorreNo.rptViewer
            rptViewer.rptDocument = Mreport

            ' The viewer is modal, so control returns here only after the user closes the report.
            rptViewer.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

End Class
