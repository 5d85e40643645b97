Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Drawing.Printing
Imports TORROREXFuncoes
Imports VALDANO
Imports System.text


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    Public Function MontaSQLInterestaduaisUso3_4_7_A(ByVal CaixaEntrada As String, ByVal ANO As String, ByVal MES As String, ByVal COD_MOD As String, ByVal UF As String, ByVal txtNroNF As String) As String
        Dim SQL As String = ""
        Try
            SQL = "EXEC PrTORROREXDivergNFEEntrada_7_A "
            SQL += " @TipoRelatorio = '7',"
            SQL += (" @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ",")
            ' Year and month go through Val, so they enter the command as bare numbers. Text
            ' parameters go through Funcoes.aspas instead.
            SQL += (" @Ano = " & Val(ANO) & ",")
            SQL += (" @Mes = " & Val(MES) & ",")
            SQL += (" @COD_MOD = " & Funcoes.aspas(COD_MOD) & ",")
            SQL += (" @UF = " & Funcoes.aspas(UF))
            ' Val returns 0 for an empty or non-numeric invoice number, so in that case @NUM_DOC
            ' is left out and no invoice filter applies.
            If Val(txtNroNF) <> 0 Then SQL += (" , @NUM_DOC = " & Val(txtNroNF))
            ' Every query built here uses report type '7' and status 'C'.
            SQL += (" , @Status = " & Funcoes.aspas("C"))
            Return SQL
        Catch ex As Exception
            ' Only the message text is carried into the new exception.
            Throw New Exception("Mensagem: " & ex.Message)
        End Try
    End Function
    Private Sub InsereAjusteE220(ByVal valorAjuste As Decimal)
        Dim objE220 As New E220(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim COD_AJ_APUR As String = "SP120799"
        objE220.REG = "E220"
        objE220.MES = dtpCompetencia.Value.Month
        objE220.ANO = dtpCompetencia.Value.Year
        ' The state is the first two characters of the adjustment code. Example: "SP120799" gives
        ' "SP".
        objE220.UF = Mid(COD_AJ_APUR, 1, 2)
        objE220.COD_AJ_APUR = COD_AJ_APUR
        objE220.DESCR_COMPL_AJ = "Devolução de Venda ST"
        objE220.VL_AJ_APUR = valorAjuste

        For Each row As DataGridViewRow In dtg.SelectedRows
            objE220.MES = dtpCompetencia.Value.Month
            objE220.ANO = Format(dtpCompetencia.Value.Year, "0000")
            objE220.UF = Mid(COD_AJ_APUR, 1, 2)
            objE220.COD_AJ_APUR = COD_AJ_APUR
            objE220.COD_PART = row.Cells("COD_PART").Value.ToString().Trim()
            objE220.COD_MOD = row.Cells("COD_MOD").Value.ToString().Trim()
            objE220.SER = row.Cells("SER").Value.ToString().Trim()
            objE220.oSUB = ""
            objE220.NUM_DOC = row.Cells("NUM_DOC").Value.ToString().Trim()
            objE220.COD_ITEM = row.Cells("C170_COD_ITEM").Value.ToString().Trim()
            objE220.CHV_DOC = row.Cells("CHV_NFE").Value.ToString().Trim()
            ' CDate parses in the current culture. The result is always stored as dd/MM/yyyy.
            objE220.DT_DOC = Format(CDate(row.Cells("DT_DOC").Value.ToString().Trim()), "dd/MM/yyyy")
            objE220.VL_AJ_ITEM = row.Cells("ValorAjuste").Value.ToString().Trim()
            ' Each item's E240 is deleted before it is inserted, in that order.
            objE220.ExcluirRegistroE240()
            If objE220.IncluirRegistroE240() = False Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Next

        ' If an E220 already exists, its value is replaced by the total of the stored E240 items
        ' rather than by valorAjuste. Only a new E220 takes valorAjuste, the sum of the current
        ' selection.
        If objE220.ConsultaE220() = True Then
            objE220.VL_AJ_APUR = objE220.TotalValorAjusteE240()
            If objE220.AlterarRegistroE220() = False Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
            MsgBox("Ajuste gravado com sucesso!", MsgBoxStyle.Information, "Informação")
        Else
            If objE220.IncluirRegistroE220() = False Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
            MsgBox("Ajuste gravado com sucesso!", MsgBoxStyle.Information, "Informação")
        End If
    End Sub
    Private Sub GravarE220()
        Try
            Dim Totalvalorajuste As Decimal = 0
            ' Null ValorAjuste cells are skipped. A total that is zero or negative writes nothing
            ' and only shows a message.
            If dtg.SelectedRows.Count > 0 Then
                For Each row As DataGridViewRow In dtg.SelectedRows
                    If IsDBNull(row.Cells("ValorAjuste").Value) = False Then
                        Totalvalorajuste += Convert.ToDecimal(row.Cells("ValorAjuste").Value)
                    End If
                Next

                If Totalvalorajuste > 0 Then
                    InsereAjusteE220(Totalvalorajuste)
                Else
                    MsgBox("Não há ajustes a serem gravados.", MsgBoxStyle.Information, "Informação")
                End If
            Else
                MsgBox("Nenhuma linha selecionada.", MsgBoxStyle.Information, "Informação")
            End If
        Catch ex As Exception
            MsgBox("Erro ao calcular ajustes: " & ex.Message, MsgBoxStyle.Critical, "Erro")
        End Try
    End Sub
    Public Sub RelInterestaduaisDiferencialAliquotaUso3_4_7_A()
        Try
            Dim Titulo As String = "4 - Relatório dos Itens das Notas Interestaduais com Diferencial de Alíquota Uso 3, 4 e 7 (Entrada)"
            Dim tbPrincipal As Relatorio.InterestaduaisUso3_4_7_ADataTable = New Relatorio.InterestaduaisUso3_4_7_ADataTable()
            tbPrincipal.Namespace = "InterestaduaisUso3_4_7_A"
            For I As Integer = 0 To dtg.Rows.Count - 1
                Dim rowPrincipal1 As Relatorio.InterestaduaisUso3_4_7_ARow
                rowPrincipal1 = CType(tbPrincipal.NewRow(), Relatorio.InterestaduaisUso3_4_7_ARow)
                rowPrincipal1.DT_DOC = Format(CDate(dtg.Rows(I).Cells("DT_DOC").Value.ToString()), "dd/MM/yyyy")
                rowPrincipal1.NUM_DOC = dtg.Rows(I).Cells("NUM_DOC").Value.ToString()
                rowPrincipal1.COD_PART = dtg.Rows(I).Cells("COD_PART").Value.ToString()
                rowPrincipal1.R150_PART_NOME = dtg.Rows(I).Cells("R150_PART_NOME").Value.ToString()
                rowPrincipal1.R150_PART_UF = dtg.Rows(I).Cells("R150_PART_UF").Value.ToString()
                rowPrincipal1.UsoItem = dtg.Rows(I).Cells("UsoItem").Value.ToString()
                rowPrincipal1.ClassificacaoUsoItem = dtg.Rows(I).Cells("ClassificacaoUsoItem").Value.ToString()
                rowPrincipal1.NCM = dtg.Rows(I).Cells("NCM").Value.ToString()
                rowPrincipal1.C170_COD_ITEM = dtg.Rows(I).Cells("C170_COD_ITEM").Value.ToString()
                rowPrincipal1.C170_DESCR_COMPL = dtg.Rows(I).Cells("C170_DESCR_COMPL").Value.ToString()
                rowPrincipal1.C170_CFOP = dtg.Rows(I).Cells("C170_CFOP").Value.ToString()
                rowPrincipal1.C170_CST_ICMS = dtg.Rows(I).Cells("C170_CST_ICMS").Value.ToString()
                rowPrincipal1.C170_VL_BC_ICMS = dtg.Rows(I).Cells("C170_VL_BC_ICMS").Value.ToString()
                rowPrincipal1.C170_ALIQ_ICMS = dtg.Rows(I).Cells("C170_ALIQ_ICMS").Value.ToString()
                rowPrincipal1.C170_VL_ICMS = dtg.Rows(I).Cells("C170_VL_ICMS").Value.ToString()
                rowPrincipal1.CADPROD_VL_BC_ICMS = dtg.Rows(I).Cells("CADPROD_VL_BC_ICMS").Value.ToString()
                rowPrincipal1.CADPROD_ALIQ_ICMS = dtg.Rows(I).Cells("CADPROD_ALIQ_ICMS").Value.ToString()
                rowPrincipal1.CADPROD_VL_ICMS = dtg.Rows(I).Cells("CADPROD_VL_ICMS").Value.ToString()
                rowPrincipal1.Diferencial_Aliquota = dtg.Rows(I).Cells("Diferencial_Aliquota").Value.ToString()
                rowPrincipal1.Diferencial_Valor = dtg.Rows(I).Cells("Diferencial_Valor").Value.ToString()
                rowPrincipal1.CADPROD_ALIQ_FCP = dtg.Rows(I).Cells("CADPROD_ALIQ_FCP").Value.ToString()
                rowPrincipal1.CADPROD_VL_FCP = dtg.Rows(I).Cells("CADPROD_VL_FCP").Value.ToString()
                rowPrincipal1.CADPROD_NCM = dtg.Rows(I).Cells("CADPROD_NCM").Value.ToString()
                rowPrincipal1.Diferencial_Valor_Mais_FCP = dtg.Rows(I).Cells("Diferencial_Valor_Mais_FCP").Value.ToString()
                rowPrincipal1.C197 = dtg.Rows(I).Cells("C197").Value.ToString()
                ' The observation column is optional. When it is absent, obs1 is left unset.
                If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") Then
                    ' ",." is collapsed to "." in the observation text.
                    rowPrincipal1.obs1 = "Observação: " & dtg.Rows(I).Cells("CADPROD_CST_ICMS_Observacao").Value.ToString().Replace(",.", ".")
                End If
                tbPrincipal.Rows.Add(rowPrincipal1)
            Next

            Dim ds As DataSet = New DataSet()
            ds.Tables.Add(tbPrincipal)

            Dim cryRpt As New ReportClass
            Dim crtRelatorio As New rpt_Diverge_ItensNF_InterestaduaisUso3_4_7_A
            cryRpt = crtRelatorio
            cryRpt.SetDataSource(ds)

            ' Crystal formula fields take expressions, so each text is written as a quoted
            ' literal.
            cryRpt.DataDefinition.FormulaFields("Title").Text = Funcoes.aspas(Titulo)
            cryRpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            ' The competence prints as MM/yyyy. Example: March 2024 prints as "03/2024".
            cryRpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            ' An empty grid still opens the report, with this message shown in place of data.
            If tbPrincipal.Rows.Count = 0 Then cryRpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não houve informação para impressão.'"

            Dim ObjrptViewer As New rptViewer
            ObjrptViewer.rptDocument = cryRpt

            ObjrptViewer.ShowDialog()

        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' GravouAjuste is only ever set to True, never reset. A caller looping over rows can pass the
    ''' same variable to learn whether any row wrote an adjustment.
    ''' </summary>
    Public Function GeraAjusteDiferencialAliquotaFCPRJ(ByRef GravaC195 As Boolean, ByRef GravouAjuste As Boolean, ByVal x As String) As Boolean
        Dim Ok As Boolean = False
        Dim obj As C195
        GravaC195 = False
        ' Exit Function here returns False with GravaC195 already False and nothing written.
        If COD_AJ_APUR_52.Trim = "" Or COD_AJ_APUR_53.Trim = "" Or COD_AJ_APUR_54.Trim = "" Then MsgBox("Códigos do Ajustes Referente a Origem Tela 52, 53 ou 54 não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro") : Exit Function
        If CX_Data_Vencimento.Trim = "" Then MsgBox("Dia de Vencimento (ICMS) não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro") : Exit Function
        Dim OrigemTela As String = ""
        obj = New C195(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' Val reads only a period as the decimal separator, so commas are swapped first. Example:
        ' "12,50" becomes 12.5, where Val would stop at the comma and give 12. The value must not
        ' carry thousand separators.
        If Val(dtg.SelectedRows(x).Cells("Diferencial_Valor").Value.ToString.Replace(",", ".")) > 0 Then
            ' UsoItem "3" or "7" goes to origin 53. Every other value, including "4", goes to
            ' origin 54.
            If dtg.SelectedRows(x).Cells("UsoItem").Value.ToString = "3" Or dtg.SelectedRows(x).Cells("UsoItem").Value.ToString = "7" Then
                OrigemTela = "53"
                COD_AJ_APUR = COD_AJ_APUR_53
            Else
                OrigemTela = "54"
                COD_AJ_APUR = COD_AJ_APUR_54
            End If
            obj.Mes = dtpCompetencia.Value.Month
            obj.Ano = Format(dtpCompetencia.Value.Year, "0000")
            obj.IND_OPER = IND_OPER
            ' IND_EMIT is "0" when IND_OPER is "1", and "1" for any other value.
            obj.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
            obj.COD_PART = dtg.SelectedRows(x).Cells("COD_PART").Value.ToString().Trim()
            obj.COD_MOD = "55"
            obj.COD_SIT = dtg.SelectedRows(x).Cells("COD_SIT").Value.ToString().Trim()
            obj.SER = dtg.SelectedRows(x).Cells("SER").Value.ToString().Trim()
            obj.NUM_DOC = dtg.SelectedRows(x).Cells("NUM_DOC").Value.ToString().Trim()
            obj.OrigemTela = OrigemTela
            obj.COD_ITEM = dtg.SelectedRows(x).Cells("C170_COD_ITEM").Value.ToString().Trim()
            obj.NUM_ITEM = dtg.SelectedRows(x).Cells("C170_NUM_ITEM").Value.ToString().Trim()
            obj.COD_AJ_APUR = COD_AJ_APUR
            obj.VL_BC_ICMS = dtg.SelectedRows(x).Cells("CADPROD_VL_BC_ICMS").Value.ToString().Trim()
            obj.ALIQ_ICMS = dtg.SelectedRows(x).Cells("Diferencial_Aliquota").Value.ToString().Trim()
            obj.VL_ICMS = dtg.SelectedRows(x).Cells("Diferencial_Valor").Value.ToString().Trim()
            ' Other values are always sent as zero.
            obj.VL_OUTROS = "0.00"
            obj.UF = UF

            ' The C195 and C197 rows for this origin are deleted before they are inserted, in that
            ' order.
            obj.ExcluirRegistroC195(obj.OrigemTela, False)
            obj.IncluirRegistroC195(obj.OrigemTela)
            obj.ExcluirRegistroC197(obj.OrigemTela)
            obj.IncluirRegistroC197(obj.OrigemTela)
            GravouAjuste = True
            GravaC195 = True
        End If

        ' This block runs independently of the one above, so one item can produce both an origin
        ' 53/54 entry and an origin 52 FCP entry. It reuses obj and overwrites every field it
        ' sets.
        If Val(dtg.SelectedRows(x).Cells("CADPROD_VL_FCP").Value.ToString.Replace(",", ".")) > 0 Then
            obj.Mes = dtpCompetencia.Value.Month
            obj.Ano = Format(dtpCompetencia.Value.Year, "0000")
            obj.IND_OPER = IND_OPER
            obj.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
            obj.COD_PART = dtg.SelectedRows(x).Cells("COD_PART").Value.ToString().Trim()
            obj.COD_MOD = "55"
            obj.COD_SIT = dtg.SelectedRows(x).Cells("COD_SIT").Value.ToString().Trim()
            obj.SER = dtg.SelectedRows(x).Cells("SER").Value.ToString().Trim()
            obj.NUM_DOC = dtg.SelectedRows(x).Cells("NUM_DOC").Value.ToString().Trim()
            obj.OrigemTela = "52"
            obj.COD_ITEM = dtg.SelectedRows(x).Cells("C170_COD_ITEM").Value.ToString().Trim()
            obj.NUM_ITEM = dtg.SelectedRows(x).Cells("C170_NUM_ITEM").Value.ToString().Trim()
            obj.COD_AJ_APUR = COD_AJ_APUR_52
            obj.VL_BC_ICMS = dtg.SelectedRows(x).Cells("CADPROD_VL_BC_ICMS").Value.ToString().Trim()
            obj.ALIQ_ICMS = dtg.SelectedRows(x).Cells("CADPROD_ALIQ_FCP").Value.ToString().Trim()
            obj.VL_ICMS = dtg.SelectedRows(x).Cells("CADPROD_VL_FCP").Value.ToString().Trim()
            obj.VL_OUTROS = "0.00"
            obj.UF = UF

            obj.ExcluirRegistroC195(obj.OrigemTela, False)
            obj.IncluirRegistroC195(obj.OrigemTela)
            obj.ExcluirRegistroC197(obj.OrigemTela)
            obj.IncluirRegistroC197(obj.OrigemTela)
            GravouAjuste = True
            GravaC195 = True
        End If
        ' True is returned even when neither value is positive and nothing is written.
        Ok = True
        Return Ok
    End Function
    Public Sub GeraGuiaRecolhimentoTotalAjusteDiferencialAliquotaFCPRJ()
        ' This is created outside the Try, so a failure here reaches the caller instead of the
        ' message box.
        Dim objFeriado As New Feriados(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
        Try
            Dim objE111 As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            objE111.MES = Format(dtpCompetencia.Value.Month, "00")
            objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
            ' The due date is the registered due day in the month after the competence, parsed by
            ' CDate in the current culture. Example: day "10" and competence 03/2024 give
            ' "10/04/2024", which RetornaVencimentoUtil then moves to a business day.
            objE111.DT_VCTO = objFeriado.RetornaVencimentoUtil(CDate(CX_Data_Vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy")))
            ' The E116 records for origins 53 and 54 are rebuilt first, then those for origin 52.
            objE111.ReconstituiRegistroE116OrigemTela53e54()

            Dim objE111_52 As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            objE111_52.MES = Format(dtpCompetencia.Value.Month, "00")
            objE111_52.ANO = Format(dtpCompetencia.Value.Year, "0000")
            objE111_52.DT_VCTO = objFeriado.RetornaVencimentoUtil(CDate(CX_Data_Vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy")))
            objE111.ReconstituiRegistroE116OrigemTela52()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub
    Private Sub btnFECP_CFOP_Click(sender As Object, e As EventArgs) Handles btnFECP_CFOP.Click
        Dim frm As New frmRFDFECP_CFOP()
        frm.ShowDialog()
    End Sub
End Class
