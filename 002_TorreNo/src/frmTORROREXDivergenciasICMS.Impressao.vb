Partial Public Class frmTORROREXDivergenciasICMS

#Region "Impressão da grade"

    ''' <summary>
    ''' Fills the report table with the grid: for each row, every cell whose column name the table has
    ''' and whose value fits the column's type (a date into a text column goes as dd/MM/yyyy).
    ''' </summary>
    Friend Function CopiaGrade(ByVal Tabela As DataTable) As DataTable
        Tabela.Namespace = Tabela.TableName
        For Each Linha As DataGridViewRow In dtg.Rows
            If Linha.IsNewRow Then Continue For
            Dim dr As DataRow = Tabela.NewRow
            For Each Coluna As DataGridViewColumn In dtg.Columns
                Dim Nome As String = IIf(Coluna.DataPropertyName <> "", Coluna.DataPropertyName, Coluna.Name)
                If Not Tabela.Columns.Contains(Nome) Then Continue For
                Dim Valor As Object = Linha.Cells(Coluna.Index).Value
                If Valor Is Nothing OrElse IsDBNull(Valor) OrElse Valor.ToString.Trim = "" Then Continue For
                Try
                    If Tabela.Columns(Nome).DataType Is GetType(String) Then
                        If TypeOf Valor Is Date Then
                            dr(Nome) = Format(CDate(Valor), "dd/MM/yyyy")
                        Else
                            dr(Nome) = Valor.ToString.Trim
                        End If
                    Else
                        dr(Nome) = Convert.ChangeType(Valor, Tabela.Columns(Nome).DataType)
                    End If
                Catch ex As Exception
                    ' A value that does not fit the column's type stays empty in the report.
                End Try
            Next
            Tabela.Rows.Add(dr)
        Next
        Return Tabela
    End Function

    ''' <summary>
    ''' Prints the grid with the given report, through the report table it reads (DIVERGENCIAS when
    ''' none is named): the option's caption is the title, the inbox and the competence go to their
    ''' formula fields, and an empty grid prints the no-data message.
    ''' </summary>
    Private Sub ImprimeGrade(ByVal cr As CrystalDecisions.CrystalReports.Engine.ReportClass, ByVal Opcao As ToolStripMenuItem, Optional ByVal Tabela As DataTable = Nothing)
        Try
            If Tabela Is Nothing Then Tabela = New Relatorio.DIVERGENCIASDataTable
            CopiaGrade(Tabela)
            Dim dset As New DataSet
            dset.Tables.Add(Tabela)
            cr.SetDataSource(dset)
            cr.DataDefinition.FormulaFields("Titulo").Text = "'" & Opcao.Text.Replace("'", "").Trim & "'"
            If Tabela.Rows.Count = 0 Then
                cr.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            cr.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "") & " (" & CaixaEntrada & ") '"
            cr.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            Dim rv As New rptViewer
            rv.rptDocument = cr
            rv.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Public Sub RelQuebraSeqSPED()
        ImprimeGrade(New TORROREXFuncoes.rpt_Diverge_NFEmissaoPropria, btnQuebraSeqSPED)
    End Sub

    Public Sub RelNFsRemessaRetorno()
        ImprimeGrade(New rpt_Diverge_XML_Escr, btnNFsRemessaDemonstracaoEntrada)
    End Sub

    Public Sub RelTipoItem278()
        ImprimeGrade(New rpt_Diverge_TipoItem, btnTipoItem278, New Relatorio.DivergenciasTipoItemDataTable)
    End Sub

    Public Sub RelInterestaduaisDiferencialAliquotaUso34()
        ImprimeGrade(New rpt_Diverge_ItensNF_InterestaduaisUso3_4_7_A, btnInterestaduaisUso3_4, New Relatorio.InterestaduaisUso3_4DataTable)
    End Sub

    Public Sub RelAnaliseICMSProprio()
        ImprimeGrade(New rpt_Diverge_XML_ICMS_ST, btnAnaliseICMSProprio, New Relatorio.AnaliseICMSProprioDataTable)
    End Sub

    Public Sub RelNFeEntradaPermissaoCredito()
        ImprimeGrade(New rpt_Diverge_XML_Escr, btnNFeEntradaPermissaoCredito, New Relatorio.PermissaoCreditoEntradasDataTable)
    End Sub

    Public Sub RelFEEF()
        ImprimeGrade(New rpt_Diverge_FEEF, btnFEEF, New Relatorio.FEEFDataTable)
    End Sub

    Public Sub RelNFSaidasMateriaPrima()
        ImprimeGrade(New rpt_Diverge_NFEntrada_Insumo_MateriaPrimaST, btnNFSaidasMateriaPrima)
    End Sub

    Public Sub RelFOTRJ()
        ImprimeGrade(New rpt_Diverge_XML_Saida, btnRelFOTRJ)
    End Sub

    Public Sub RelbtnDivergNFESaidaST_ProdutosProtocoSeguimento()
        ImprimeGrade(New rpt_Diverge_XML_ICMS_ST_Saida, IIf(MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Checked, MnuDivergNFESaidaST_ProdutosProtocoSeguimento, btnDivergNFESaidaST_ProdutosProtocoSeguimento))
    End Sub

    Public Sub RelSAT_EmissaoPropria()
        ImprimeGrade(New TORROREXFuncoes.rpt_Diverge_NFEmissaoPropria, btnSAT_EmissaoPropria)
    End Sub

    Public Sub RelSAT_EscrituracaoVSCadastro()
        ImprimeGrade(New rpt_Diverge_SAT_Escrituracao_vs_Cadastro, btnSAT_EscrituracaoVsCadastro)
    End Sub

    Public Sub RelNFC_EscrituracaoVSCadastro()
        ImprimeGrade(New rpt_Diverge_NFC_Escrituracao_vs_Cadastro, btnNFC_EscrituracaoVsCadastro)
    End Sub

    Public Sub RelNFC_QuebraSeq()
        ImprimeGrade(New rpt_Diverge_NFC_EmissaoPropria, optNFCQuebraSeq)
    End Sub

    Public Sub RelNFC_EmissaoPropria()
        ImprimeGrade(New rpt_Diverge_NFC_EmissaoPropria, btnNFC_EmissaoPropria)
    End Sub

#End Region

#Region "Consultas e ajustes"

    ''' <summary>
    ''' Report 16 (notes without GNRE), on the centralizer base: interstate model 55 entries
    ''' (CFOP 6xxx, issuer in another UF) of the competence, authorised (Status 4), whose items are ST
    ''' (CST 60 of the SEFAZ registry valid on the issue date) with no ST base in the XML and no
    ''' collection document (C112_NUM_DA) entered. The values go to cmd as parameters, in order.
    ''' </summary>
    Private Function MontaSelect_RelGnre() As String
        Dim Inicio As Date = New Date(dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, 1)
        Dim Fim As Date = Inicio.AddMonths(1).AddDays(-1)
        Dim BaseSPED As String = ""
        Try
            Dim Cadeia As New System.Data.Common.DbConnectionStringBuilder
            Cadeia.ConnectionString = ConnectionStringSPED
            If Cadeia.ContainsKey("Initial Catalog") Then BaseSPED = Cadeia("Initial Catalog").ToString.Trim
        Catch ex As ArgumentException
        End Try
        Dim Prefixo As String = IIf(BaseSPED <> "", BaseSPED & "..", "")

        cmd.Parameters.Clear()
        Dim SQL As String = "SELECT DISTINCT n.Numero, n.Serie, n.DataEmissao, e.CNPJCPFEmitente, e.RazaoSocialEmitente, UFPart = e.UFEmitente, n.CFOP,"
        SQL &= " i.CodigoProdutoEfetivado, a.Descricao, b.CST, n.ChaveAcessoNFE"
        SQL &= " FROM RFDNFE e WITH (NOLOCK), RFDNota1 n WITH (NOLOCK), RFDNota1Item i (NOLOCK), "
        SQL &= Prefixo & "Produtos a (NOLOCK), " & Prefixo & "ProdutosSefaz b (NOLOCK)"
        SQL &= " WHERE e.CaixaEntrada = n.CaixaEntrada AND e.CNPJCPFEmitente = n.CNPJCPFEmitente AND e.ChaveAcessoNFE = n.ChaveAcessoNFE"
        SQL &= " AND e.Serie = n.Serie AND e.Numero = n.Numero"
        SQL &= " AND a.Produto = b.Produto AND i.CodigoProdutoEfetivado = a.Produto"
        SQL &= " AND i.CaixaEntrada = n.CaixaEntrada AND i.CNPJCPFEmitente = n.CNPJCPFEmitente AND i.Serie = n.Serie AND i.Numero = n.Numero"
        SQL &= " AND e.CaixaEntrada = ?"
        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
        SQL &= " AND e.Status = '4' AND n.TipoEntrada = 'X'"
        SQL &= " AND e.DataEmissao BETWEEN ? AND ?"
        cmd.Parameters.AddWithValue("@Inicio", Inicio)
        cmd.Parameters.AddWithValue("@Fim", Fim)
        SQL &= " AND e.UFEmitente <> n.UF AND SUBSTRING(n.CFOP,1,1) = '6'"
        SQL &= " AND ISNULL(n.C112_NUM_DA,'') = ''"
        SQL &= " AND e.DataEmissao BETWEEN b.VigenciaInicio AND b.VigenciaFinal"
        SQL &= " AND b.CST = '60' AND ISNULL(i.ValorBaseICMSSubs,0) = 0"
        SQL &= Funcoes.AjustaAtividade(IndAtiv, "b")
        If Val(txtNroNF.Text) <> 0 Then
            SQL &= " AND n.Numero = ?"
            cmd.Parameters.AddWithValue("@Numero", CStr(Val(txtNroNF.Text)))
        End If
        SQL &= " ORDER BY n.Numero, n.Serie, n.DataEmissao"
        Return SQL
    End Function

    ''' <summary>
    ''' Writes the special debits of report 20 (FOT, RJ) as E111 adjustments: one per adjustment code
    ''' of the grid (COD_AJ_APUR), with the sum of its values (VL_AJ_APUR), after removing the ones
    ''' this option wrote before for the competence.
    ''' </summary>
    Public Sub GeraAjustesFOTRJ()
        If Not dtg.Columns.Contains("COD_AJ_APUR") OrElse Not dtg.Columns.Contains("VL_AJ_APUR") Then
            MsgBox("O relatório não traz código e valor de ajuste para gerar o E111!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim Totais As New Dictionary(Of String, Decimal)
        For Each Linha As DataGridViewRow In dtg.Rows
            If Linha.IsNewRow Then Continue For
            Dim Codigo As String = Linha.Cells("COD_AJ_APUR").Value.ToString.Trim
            If Codigo = "" Then Continue For
            Dim Valor As Decimal = Funcoes.MyVal(Linha.Cells("VL_AJ_APUR").Value.ToString.Trim)
            If Totais.ContainsKey(Codigo) Then Totais(Codigo) += Valor Else Totais(Codigo) = Valor
        Next

        Dim E111 As New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        E111.OrigemTela = "60"
        E111.REG = "111"
        E111.MES = Format(dtpCompetencia.Value.Month, "00")
        E111.ANO = Format(dtpCompetencia.Value.Year, "0000")
        E111.ExcluirRegistroE111(E111.OrigemTela)
        For Each Ajuste In Totais
            If Ajuste.Value <= 0 Then Continue For
            E111.COD_AJ_APUR = Ajuste.Key
            E111.DESCR_COMPL_AJ = "FOT - Fundo Orçamentário Temporário"
            E111.VL_AJ_APUR = Ajuste.Value
            If E111.IncluirRegistroE111(E111.OrigemTela, UF) = False Then
                MsgBox("Inclusão do E111 Não Efetuada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Next
    End Sub

#End Region

End Class
