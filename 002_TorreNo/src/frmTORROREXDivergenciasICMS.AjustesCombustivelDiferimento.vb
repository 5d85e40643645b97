' Turns the rows shown in the grid dtg into SPED fiscal adjustment records and into Crystal
' Reports listings. One generator totals the monophasic fuel ICMS column of every row into a
' single E111 adjustment. The other writes C195/C197 entries for each selected row and an E115
' entry with their total. The two report methods copy each grid row into a typed table of the
' Relatorio dataset, bind it to a report class and show it modally in rptViewer. All four take the
' period from dtpCompetencia and use the connection strings and CaixaEntrada held by the form, so
' the grid must already hold the columns they read by name.
Imports TORROREXFuncoes.Monitor
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO.Path

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region "Ajustes"

    ''' <summary>
    ''' Sums CADPROD_vICMSMonoRet over all grid rows and then replaces the origin "59" E111 entry
    ''' for the period. CDec throws on an empty (DBNull) or non-numeric cell, and since the loop
    ''' runs before any E111 call, such a cell stops the method with the stored entry untouched.
    ''' </summary>
    Public Sub GerarAjustesRelAjustesCombustivel()
        Dim ValorE111 As Double = 0.0
        Dim e111 As New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        For contador = 0 To dtg.Rows.Count - 1
            With dtg.Rows(contador)
                ' Each cell is converted with CDec and added to a Double, so rows holding 12.50
                ' and 7.25 give ValorE111 = 19.75.
                ValorE111 += CDec(dtg.Rows(contador).Cells.Item("CADPROD_vICMSMonoRet").Value)
            End With
        Next

        ' The E111 entry for this origin is always excluded, and a new one is included only when
        ' the total is positive.
        e111.REG = "E111"
        e111.OrigemTela = "59"
        With dtg
            ' Month and year are zero-padded text, so March 2024 gives MES "03" and ANO "2024".
            e111.MES = Format(dtpCompetencia.Value.Month, "00")
            e111.ANO = Format(dtpCompetencia.Value.Year, "0000")
        End With
        e111.DESCR_COMPL_AJ = "Outros Créditos - Art.272 RICMS"
        e111.COD_AJ_APUR = "SP020799"
        ' The total is assigned before the exclusion call, so the same object carries the value
        ' used by the conditional include that follows.
        e111.VL_AJ_APUR = ValorE111
        e111.ExcluirRegistroE111(e111.OrigemTela)
        If ValorE111 > 0 Then
            e111.IncluirRegistroE111(e111.OrigemTela, Me.UF)
        End If
    End Sub


#End Region
    ''' <summary>
    ''' Copies every grid row into a DTE113 row, binds the table to rpt_RelAjusteCombustivel, fills
    ''' its formula fields and shows it modally. Any exception is shown in a message box and the
    ''' method returns normally, so callers never see a failure.
    ''' </summary>
    Public Sub RelAjusteCombustivel()
        Dim Title As String = "27 -  Relatório Crédito de Combustível Monofásico"
        Try
            Dim Dt As New Relatorio.DTE113DataTable
            Dim DtRow As Relatorio.DTE113Row
            Dt.Namespace = "DTE113"
            For contador As Integer = 0 To Me.dtg.Rows.Count - 1
                With Me.dtg.Rows(contador)
                    DtRow = Dt.NewRow()

                    ' NumeroOrdem joins document number, 20 spaces and participant code, e.g.
                    ' "123" + 20 spaces + "P01".
                    DtRow.NumeroOrdem = Me.dtg.Rows(contador).Cells("NUM_DOC").Value.ToString() & Space(20) & Me.dtg.Rows(contador).Cells("COD_PART").Value.ToString()
                    ' DT_DOC is parsed by CDate under the current culture and rewritten as
                    ' dd/MM/yyyy. A value that cannot be parsed throws into the Catch below, and
                    ' no report is shown.
                    DtRow.CFOP_ITEM = Format(CDate(Me.dtg.Rows(contador).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                    DtRow.NUM_DOC = Me.dtg.Rows(contador).Cells("NUM_DOC").Value.ToString()
                    DtRow.COD_PART = Me.dtg.Rows(contador).Cells("COD_PART").Value.ToString()
                    DtRow.NOM_PART = Me.dtg.Rows(contador).Cells("R150_PART_NOME").Value.ToString()
                    DtRow.COD_ITEM = Me.dtg.Rows(contador).Cells("C170_COD_ITEM").Value.ToString()
                    DtRow.DESCR_COMPL = Me.dtg.Rows(contador).Cells("C170_DESCR_COMPL").Value.ToString()
                    ' From here many DTE113 columns receive data unrelated to their names: NCM,
                    ' CFOP, CST, quantity and value cells from the XML, C170 and product sources
                    ' fill fields such as Ativ39ICMS, Acima24, E113 and ConvenioProtocolo. The
                    ' report layout reads them by these table names.
                    DtRow.Ativ39ICMS = Me.dtg.Rows(contador).Cells("XML_COD_NCM").Value.ToString()
                    DtRow.Acima24 = Me.dtg.Rows(contador).Cells("R200_COD_NCM").Value.ToString()
                    DtRow.E113 = Me.dtg.Rows(contador).Cells("XML_CFOP").Value.ToString()
                    DtRow.ConvenioProtocolo = Me.dtg.Rows(contador).Cells("C170_CFOP").Value.ToString()
                    DtRow.SAIDACSTpEstorno = Me.dtg.Rows(contador).Cells("XMLCST_ICMS").Value.ToString()
                    DtRow.COD_SIT = Me.dtg.Rows(contador).Cells("CADPROD_CST_ICMS").Value.ToString()
                    DtRow.CFOP = Me.dtg.Rows(contador).Cells("C170_CST_ICMS").Value.ToString()
                    DtRow.VL_BC_ICMS_ST = Me.dtg.Rows(contador).Cells("XML_adRemICMSReten").Value.ToString()
                    DtRow.ALIQ_ST = Me.dtg.Rows(contador).Cells("XML_Qtde").Value.ToString()
                    DtRow.VL_BC_ICMS_Calc = Me.dtg.Rows(contador).Cells("XML_vICMSMonoRet").Value.ToString()
                    DtRow.Aliq_ICMS_Estorno = Me.dtg.Rows(contador).Cells("CADPROD_adRemICMSReten").Value.ToString()
                    DtRow.ALIQ_ST = Me.dtg.Rows(contador).Cells("XML_Qtde").Value.ToString()
                    DtRow.VL_ICMS_Estorno = Me.dtg.Rows(contador).Cells("CADPROD_FCV").Value.ToString()
                    ' DiferencaSN and VL_ICMS both take CADPROD_vICMSMonoRet, the column
                    ' GerarAjustesRelAjustesCombustivel sums into the E111 value.
                    DtRow.DiferencaSN = Me.dtg.Rows(contador).Cells("CADPROD_vICMSMonoRet").Value.ToString()
                    DtRow.VL_ICMS = Me.dtg.Rows(contador).Cells("CADPROD_vICMSMonoRet").Value.ToString()
                    DtRow.DiferencaTotal = Me.dtg.Rows(contador).Cells("Diferenca").Value.ToString()
                    DtRow.VL_Diferenca = Me.dtg.Rows(contador).Cells("ValorE111").Value.ToString()
                    Dt.Rows.Add(DtRow)
                End With
            Next

            Dim Ds As New DataSet
            Ds.Tables.Add(Dt)
            Dim Cr As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDoc As New rpt_RelAjusteCombustivel
            Cr = rptDoc
            Cr.SetDataSource(Ds)
            ' Formula field text must be a Crystal string literal, so each value is wrapped in
            ' single quotes. Quotes are removed from NomeCaixaEntrada so they cannot end the
            ' literal early.
            Cr.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & Me.CaixaEntrada & " (" & Me.NomeCaixaEntrada.Replace("'", "") & ") '"
            Cr.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            Cr.DataDefinition.FormulaFields.Item("Title").Text = "'" & Title & "'"
            Cr.DataDefinition.FormulaFields.Item("ColumnTitle").Text = "'Total E113 (Origem tela 13)'"
            ' An empty grid still opens the report, showing SubMensagem in place of data.
            If Dt.Rows.Count = 0 Then
                Cr.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim rptV As New rptViewer
            rptV.rptDocument = Cr
            ' ShowDialog blocks until the viewer is closed. Only then are the viewer and the
            ' report disposed.
            rptV.ShowDialog()
            rptV.Dispose()
            Cr.Close()
            Cr.Dispose()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Copies grid columns one to one, by name, into a DiferimentoSaida table and shows
    ''' rpt_Diverge_ItensNF_Diferimento_Saida. Unlike the fuel report, failures are passed to the
    ''' caller as a new Exception that carries only the original message.
    ''' </summary>
    Private Sub RelNFeDiferimentoSaida()
        Try
            Dim Dt As New Relatorio.DiferimentoSaidaDataTable
            Dim DtRow As Relatorio.DiferimentoSaidaRow
            Dt.Namespace = "DiferimentoSaida"
            For contador As Integer = 0 To Me.dtg.Rows.Count - 1
                With Me.dtg.Rows(contador)
                    DtRow = Dt.NewRow()
                    ' DT_DOC is copied as text, with no date parsing or reformatting.
                    DtRow.DT_DOC = Me.dtg.Rows(contador).Cells("DT_DOC").Value.ToString()
                    DtRow.NUM_DOC = Me.dtg.Rows(contador).Cells("NUM_DOC").Value.ToString()
                    DtRow.CHV_NFE = Me.dtg.Rows(contador).Cells("CHV_NFE").Value.ToString()
                    DtRow.SER = Me.dtg.Rows(contador).Cells("SER").Value.ToString()
                    DtRow.COD_PART = Me.dtg.Rows(contador).Cells("COD_PART").Value.ToString()
                    DtRow.R150_PART_NOME = Me.dtg.Rows(contador).Cells("R150_PART_NOME").Value.ToString()
                    DtRow.C170_NCM = Me.dtg.Rows(contador).Cells("C170_NCM").Value.ToString()
                    DtRow.C170_NUM_ITEM = Me.dtg.Rows(contador).Cells("C170_NUM_ITEM").Value.ToString()
                    DtRow.C170_COD_ITEM = Me.dtg.Rows(contador).Cells("C170_COD_ITEM").Value.ToString()
                    DtRow.C170_DESCR_COMPL = Me.dtg.Rows(contador).Cells("C170_DESCR_COMPL").Value.ToString()
                    DtRow.C170_CFOP = Me.dtg.Rows(contador).Cells("C170_CFOP").Value.ToString()
                    DtRow.C170_CST_ICMS = Me.dtg.Rows(contador).Cells("C170_CST_ICMS").Value.ToString()
                    DtRow.XML_CST_ICMS = Me.dtg.Rows(contador).Cells("XML_CST_ICMS").Value.ToString()
                    DtRow.XML_CFOPItem = Me.dtg.Rows(contador).Cells("XML_CFOPItem").Value.ToString()
                    DtRow.XML_NCM = Me.dtg.Rows(contador).Cells("XML_NCM").Value.ToString()
                    DtRow.XML_ValorBaseICMS = Me.dtg.Rows(contador).Cells("XML_ValorBaseICMS").Value.ToString()
                    DtRow.XML_ICMS = Me.dtg.Rows(contador).Cells("XML_ICMS").Value.ToString()
                    DtRow.XML_vICMSOp = Me.dtg.Rows(contador).Cells("XML_vICMSOp").Value.ToString()
                    DtRow.XML_pDif = Me.dtg.Rows(contador).Cells("XML_pDif").Value.ToString()
                    DtRow.XML_vICMSDif = Me.dtg.Rows(contador).Cells("XML_vICMSDif").Value.ToString()
                    DtRow.XML_vBCFCP = Me.dtg.Rows(contador).Cells("XML_vBCFCP").Value.ToString()
                    DtRow.XML_pFCP = Me.dtg.Rows(contador).Cells("XML_pFCP").Value.ToString()
                    DtRow.XML_vFCP = Me.dtg.Rows(contador).Cells("XML_vFCP").Value.ToString()
                    DtRow.XML_pFCPDif = Me.dtg.Rows(contador).Cells("XML_pFCPDif").Value.ToString()
                    DtRow.XML_vFCPDif = Me.dtg.Rows(contador).Cells("XML_vFCPDif").Value.ToString()
                    DtRow.CADPROD_NCM = Me.dtg.Rows(contador).Cells("CADPROD_NCM").Value.ToString()
                    DtRow.CADPROD_CST_ICMS = Me.dtg.Rows(contador).Cells("CADPROD_CST_ICMS").Value.ToString()
                    DtRow.POSSUI_AJUSTE_SALVO = Me.dtg.Rows(contador).Cells("POSSUI_AJUSTE_SALVO").Value.ToString()
                    DtRow.VL_AJUSTE_CALCULADO = Me.dtg.Rows(contador).Cells("VL_AJUSTE_CALCULADO").Value.ToString()
                    Dt.Rows.Add(DtRow)
                End With
            Next

            Dim Ds As New DataSet
            Ds.Tables.Add(Dt)
            Dim Cr As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptDoc As New rpt_Diverge_ItensNF_Diferimento_Saida
            Cr = rptDoc
            Cr.SetDataSource(Ds)
            Cr.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & Me.CaixaEntrada & " (" & Me.NomeCaixaEntrada.Replace("'", "") & ") '"
            Cr.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            ' HEADER is fixed text telling the reader that validity follows the apuração date.
            Cr.DataDefinition.FormulaFields.Item("HEADER").Text = "'Vigência de acordo com a Data de Apuração.'"
            If Dt.Rows.Count = 0 Then
                Cr.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não houve informação para impressão.'"
            End If
            Dim rptV As New rptViewer
            rptV.rptDocument = Cr
            rptV.ShowDialog()
        Catch Ex As Exception
            Throw New Exception(Ex.Message)
        End Try
    End Sub

#Region "Ajustes"

    ''' <summary>
    ''' For each selected row with a positive VL_AJUSTE_CALCULADO, writes C195 and C197 records
    ''' under origin "112", then rewrites the period's E115 entry with the sum of those rows.
    ''' </summary>
    Public Sub GerarAjustesDiferimentoSaida()
        Dim ValorItem As Double = 0.0
        Dim ValorE115 As Double = 0.0
        Dim E111 As New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim C195 As New TORROREXFuncoes.C195(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' Only the selected rows are processed here, while GerarAjustesRelAjustesCombustivel sums
        ' every grid row. For selected values 10, -3 and 5, C195/C197 entries are written for the
        ' two positive rows, and ValorE115 becomes 15 because it adds only those two rows.
        For contador = 0 To dtg.SelectedRows.Count - 1
            With dtg.SelectedRows(contador)
                ' No Try surrounds this loop. A non-numeric or empty cell makes CDec throw, which
                ' keeps the C195/C197 records already written for earlier rows and skips the E115
                ' step.
                ValorItem = CDec(dtg.SelectedRows(contador).Cells.Item("VL_AJUSTE_CALCULADO").Value)

                If ValorItem > 0 Then
                    ValorE115 += ValorItem
                    ' Mes receives the month as a number, while the E111/E115 code pads it to two
                    ' digits. Ano is padded to four digits.
                    C195.Mes = dtpCompetencia.Value.Month
                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                    C195.IND_OPER = IND_OPER
                    ' IND_EMIT comes from the form's IND_OPER: "1" gives "0", any other value
                    ' gives "1". For example, IND_OPER "0" gives IND_EMIT "1".
                    C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                    C195.COD_PART = dtg.SelectedRows(contador).Cells("COD_PART").Value.ToString().Trim()
                    ' Model "55" and situation "00" are fixed for every entry, whatever the row
                    ' holds.
                    C195.COD_MOD = "55"
                    C195.COD_SIT = "00"
                    C195.SER = dtg.SelectedRows(contador).Cells("SER").Value.ToString().Trim()
                    C195.NUM_DOC = dtg.SelectedRows(contador).Cells("NUM_DOC").Value.ToString().Trim()
                    C195.OrigemTela = "112"
                    C195.COD_ITEM = dtg.SelectedRows(contador).Cells("C170_COD_ITEM").Value.ToString().Trim()
                    C195.NUM_ITEM = dtg.SelectedRows(contador).Cells("C170_NUM_ITEM").Value.ToString().Trim()
                    C195.COD_AJ_APUR = "RJ90980001"
                    ' Base, rate and ICMS are written as zero and the row amount goes only into
                    ' VL_OUTROS. A row worth 10 gives VL_OUTROS 10 and VL_ICMS "0.00".
                    C195.VL_BC_ICMS = "0.00"
                    C195.ALIQ_ICMS = "0.00"
                    C195.VL_ICMS = "0.00"
                    C195.VL_OUTROS = ValorItem
                    C195.UF = UF
                    ' One C195 object is reused for every row, with its fields overwritten each
                    ' time. The exclude and include calls for C195, then C197, must therefore run
                    ' after all of this row's fields are set.
                    C195.ExcluirRegistroC195(C195.OrigemTela, False)
                    C195.IncluirRegistroC195(C195.OrigemTela)

                    C195.ExcluirRegistroC197(C195.OrigemTela)
                    C195.IncluirRegistroC197(C195.OrigemTela)
                End If
            End With
        Next

        ' E115 is always excluded, and included again only when the selection total is positive.
        ' The E115 entry is built with the E111 class. REG "115" and the E115 methods set it
        ' apart.
        Dim e115 As New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' REG is "115", without the "E" prefix used for the E111 entry above.
        e115.REG = "115"
        With dtg
            e115.MES = Format(dtpCompetencia.Value.Month, "00")
            e115.ANO = Format(dtpCompetencia.Value.Year, "0000")
        End With
        ' The additional-information code and description are fixed. Only VL_INF_ADIC depends on
        ' the selection.
        e115.COD_INF_ADIC = "RJ818342"
        e115.DESCR_COMPL_AJ = "Diferimento"
        e115.VL_INF_ADIC = ValorE115
        ' With no rows selected the loop does nothing and ValorE115 stays 0, so only this
        ' exclusion runs.
        e115.ExcluirRegistroE115()
        If ValorE115 > 0 Then
            e115.IncluirRegistroE115()
        End If
    End Sub

#End Region

End Class
