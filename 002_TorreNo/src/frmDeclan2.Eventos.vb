Partial Public Class frmDeclan2

    ''' <summary>
    ''' The stock amounts are kept as "#,##0.00"; an empty or non-numeric entry becomes 0,00.
    ''' </summary>
    Private Sub txtEstoque_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEstoqueInicial.Leave, txtEstoqueFinal.Leave
        Dim Caixa As TextBox = CType(sender, TextBox)
        If IsNumeric(Caixa.Text.Trim) Then
            Caixa.Text = Format(CDec(Caixa.Text.Trim), "#,##0.00")
        Else
            Caixa.Text = Format(0, "#,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Calculates the year of dtpCompetencia: the stocks saved for it, the entries and exits of the
    ''' bookkeeping (Buffer_C100) by origin and destination, and the monthly gross revenue of the
    ''' establishment and of the company (all its branches). Printing is allowed once it has run.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ANO = Format(dtpCompetencia.Value.Year, "0000")
        lblAno.Text = "Ano " & ANO
        lblAno2.Text = "Ano " & ANO
        btnImprimir.Enabled = False
        Try
            Me.Cursor = Cursors.WaitCursor

            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.Parameters.Clear()
            cmd.CommandText = "select EstoqueInicial, EstoqueFinal from Declan where Ano = ? and CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("@Ano", ANO)
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, String.Empty))
            txtEstoqueInicial.Text = "0,00"
            txtEstoqueFinal.Text = "0,00"
            RS = cmd.ExecuteReader
            If RS.Read Then
                txtEstoqueInicial.Text = Format(Val(RS.Item("EstoqueInicial").ToString), "#,##0.00")
                txtEstoqueFinal.Text = Format(Val(RS.Item("EstoqueFinal").ToString), "#,##0.00")
            End If
            RS.Close()

            ' Book value of an item: value less discount plus freight, insurance, other charges,
            ' import tax, ICMS ST and IPI. The first CFOP digit gives the origin (1 state, 2 other
            ' states, 3 abroad) or the destination (5, 6, 7).
            Dim Contabil As String = "(isnull(C170_VL_ITEM,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0)" &
                                     " + isnull(C170_VL_OUT_DA,0) + isnull(C170_ValorII,0) + isnull(C170_VL_ICMS_ST,0) + isnull(C170_VL_IPI,0))"
            SQL = "select Grupo = left(C170_CFOP,1),"
            SQL &= " VL_CONTABIL = sum(" & Contabil & "),"
            SQL &= " ST = sum(isnull(C170_VL_ICMS_ST,0)),"
            ' CFOPs x.9xx (other entries and exits: shipments, returns) are not part of the added value.
            SQL &= " NAO_VA = sum(case when substring(C170_CFOP,2,1) = '9' then " & Contabil & " else 0 end),"
            ' IPI on purchases for industrialization (x.101).
            SQL &= " IPI_MP = sum(case when right(C170_CFOP,3) = '101' then isnull(C170_VL_IPI,0) else 0 end),"
            ' IPI is in the ICMS base when the base reaches the item value with its IPI.
            SQL &= " IPI_INTEGRA = sum(case when isnull(C170_VL_BC_ICMS,0) > 0 and isnull(C170_VL_BC_ICMS,0) >= isnull(C170_VL_ITEM,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_IPI,0) then isnull(C170_VL_IPI,0) else 0 end),"
            SQL &= " IPI = sum(isnull(C170_VL_IPI,0)),"
            ' Use and consumption (x.556, x.557) and fixed assets (x.406, x.551 to x.553).
            SQL &= " USO_CONSUMO = sum(case when right(C170_CFOP,3) in ('556','557') then " & Contabil & " else 0 end),"
            SQL &= " ATIVO = sum(case when right(C170_CFOP,3) in ('406','551','552','553') then " & Contabil & " else 0 end),"
            ' Imports for industrialization or resale (3.101, 3.102).
            SQL &= " IMPORTACAO = sum(case when C170_CFOP in ('3101','3102') then " & Contabil & " else 0 end)"
            SQL &= " from Buffer_C100 (nolock)"
            SQL &= " where CaixaEntrada = ? and Ano = ?"
            SQL &= " and Status = 'C' and COD_SIT not in ('02','03','04','05')"
            SQL &= " group by left(C170_CFOP,1)"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, String.Empty))
            cmd.Parameters.AddWithValue("@Ano", ANO)
            Dim Totais As New DataTable
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Totais)
            PreencheTotais(Totais)
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()

            ' VL_Receita is the establishment's own revenue; Vl_Faturamento adds every branch of
            ' the company.
            Dim Faturamento As New RelatorioFaturamento(ConnectionStringMyGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            DTRelatorioFaturamento = New DataTable
            Faturamento.RelatorioFaturamento_Select(DTRelatorioFaturamento, "01/01/" & ANO, "31/12/" & ANO, True)
            PreencheReceitas()

            btnImprimir.Enabled = True
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>Shows the yearly totals of the entries (CFOP 1, 2, 3) and exits (5, 6, 7).</summary>
    Private Sub PreencheTotais(ByVal Totais As DataTable)
        Dim Valor = Function(Grupos As String, Coluna As String) As Decimal
                        Dim Soma As Decimal = 0
                        For Each Linha As DataRow In Totais.Rows
                            If Grupos.Contains(Linha("Grupo").ToString.Trim) AndAlso Linha("Grupo").ToString.Trim <> "" AndAlso Not IsDBNull(Linha(Coluna)) Then
                                Soma += CDec(Linha(Coluna))
                            End If
                        Next
                        Return Soma
                    End Function
        Dim Mostra = Sub(Rotulo As Label, Quantia As Decimal) Rotulo.Text = Format(Quantia, "#,##0.00")

        Mostra(lblEntradasEstado, Valor("1", "VL_CONTABIL"))
        Mostra(lblEntradasOutrosEstados, Valor("2", "VL_CONTABIL"))
        Mostra(lblEntradasExterior, Valor("3", "VL_CONTABIL"))
        Mostra(lblTotEntradas, Valor("123", "VL_CONTABIL"))
        Mostra(lblSaidasEstado, Valor("5", "VL_CONTABIL"))
        Mostra(lblSaidasOutrosEstados, Valor("6", "VL_CONTABIL"))
        Mostra(lblSaidasExterior, Valor("7", "VL_CONTABIL"))
        Mostra(lblTotSaidas, Valor("567", "VL_CONTABIL"))

        Mostra(lblEntradasICMSRetido, Valor("123", "ST"))
        Mostra(lblEntradasVA, Valor("123", "NAO_VA"))
        Mostra(lblEntradasIPIMateriaPrima, Valor("123", "IPI_MP"))
        Mostra(lblEntradasRelUsoEConsumo, Valor("123", "USO_CONSUMO"))
        Mostra(lblEntradasRelAtivoImobilizado, Valor("123", "ATIVO"))
        Mostra(lblImpIndustriaComercio, Valor("3", "IMPORTACAO"))

        Mostra(lblSaidasICMSRetido, Valor("567", "ST"))
        Mostra(lblSaidasVA, Valor("567", "NAO_VA"))
        Mostra(lblSaidasIPIIntegrBaseCalcICMS, Valor("567", "IPI_INTEGRA"))
        Mostra(lblSaidasIPINIntegrBaseCalcICMS, Valor("567", "IPI") - Valor("567", "IPI_INTEGRA"))
        Mostra(lblSaidasRelUsoEConsumo, Valor("567", "USO_CONSUMO"))
        Mostra(lblSaidasRelAtivoImobilizado, Valor("567", "ATIVO"))
    End Sub

    ''' <summary>
    ''' Shows the monthly gross revenue of DTRelatorioFaturamento (VL_Receita for the
    ''' establishment, Vl_Faturamento for the company) and the yearly totals; a month without a row
    ''' shows 0,00.
    ''' </summary>
    Private Sub PreencheReceitas()
        Dim Estab As Label() = {lblReceitaBrutaEstabJan, lblReceitaBrutaEstabFev, lblReceitaBrutaEstabMar, lblReceitaBrutaEstabAbri, lblReceitaBrutaEstabMai, lblReceitaBrutaEstabJun,
                                lblReceitaBrutaEstabJul, lblReceitaBrutaEstabAgo, lblReceitaBrutaEstabSet, lblReceitaBrutaEstabOut, lblReceitaBrutaEstabNov, lblReceitaBrutaEstabDez}
        Dim Emp As Label() = {lblReceitaBrutaEmpJan, lblReceitaBrutaEmpFev, lblReceitaBrutaEmpMar, lblReceitaBrutaEmpAbri, lblReceitaBrutaEmpMai, lblReceitaBrutaEmpJun,
                              lblReceitaBrutaEmpJul, lblReceitaBrutaEmpAgo, lblReceitaBrutaEmpSet, lblReceitaBrutaEmpOut, lblReceitaBrutaEmpNov, lblReceitaBrutaEmpDez}
        Dim ValorEstab(11), ValorEmp(11) As Decimal
        For Each Linha As DataRow In DTRelatorioFaturamento.Rows
            Dim Mes As Integer = CInt(Val(Linha("Mes").ToString))
            If Mes < 1 Or Mes > 12 Then Continue For
            ValorEstab(Mes - 1) += CDec(Val(Linha("VL_Receita").ToString))
            ValorEmp(Mes - 1) += CDec(Val(Linha("Vl_Faturamento").ToString))
        Next
        For i = 0 To 11
            Estab(i).Text = Format(ValorEstab(i), "#,##0.00")
            Emp(i).Text = Format(ValorEmp(i), "#,##0.00")
        Next
        lblTotalReceitaBrutaEstab.Text = Format(ValorEstab.Sum, "#,##0.00")
        lblTotalReceitaBrutaEmp.Text = Format(ValorEmp.Sum, "#,##0.00")
    End Sub

    ''' <summary>
    ''' Prints the monthly revenue of the year calculated, in the revenue statement report.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        Try
            Dim Tabela As New Relatorio.RelatorioFaturamentoDataTable
            For Each Linha As DataRow In DTRelatorioFaturamento.Rows
                Dim Registro As Relatorio.RelatorioFaturamentoRow = Tabela.NewRow()
                Registro.Data = Linha("Mes").ToString.Trim & " / " & Linha("Ano").ToString.Trim
                Registro.VL_ReceitaVendas = CDec(Val(Linha("VL_Receita").ToString))
                Registro.VL_Servicos = CDec(Val(Linha("Vl_Servico").ToString))
                Registro.VL_Faturamento = CDec(Val(Linha("Vl_Faturamento").ToString))
                Tabela.Rows.Add(Registro)
            Next
            Dim Dados As New DataSet
            Dados.Tables.Add(Tabela)

            Dim Relatorio As New rpt_DemonstrativoFaturamento
            Relatorio.SetDataSource(Dados)
            Relatorio.DataDefinition.FormulaFields("Title").Text = "'Relatório de Conferência da Declan'"
            Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & ANO & "'"
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & "'"
            Relatorio.DataDefinition.FormulaFields("NomeCaixaEntrada").Text = "'" & CaixaEntradaNome.Replace("'", "") & "'"
            Relatorio.DataDefinition.FormulaFields("Endereco").Text = "'" & CaixaEntradaEndereco.Replace("'", "") & "'"
            Relatorio.DataDefinition.FormulaFields("Cidade").Text = "'" & CaixaEntradaCidade.Replace("'", "") & "'"
            Relatorio.DataDefinition.FormulaFields("UF").Text = "'" & CaixaEntradaUF & "'"
            Relatorio.DataDefinition.FormulaFields("IE").Text = "'" & CaixaEntradaIE & "'"

            Dim Visualizador As New rptViewer
            Visualizador.rptDocument = Relatorio
            Visualizador.ShowDialog()
        Catch ex As Exception
            MsgBox("Houve erro na impressão do relatório," & ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub

End Class
