' Builds the ICMS-divergence reports and actions for this form from the rows currently loaded in
' the grid dtg and from the competence month chosen in dtpCompetencia. The report routines copy
' each grid row into a typed Relatorio data table, bind it to a Crystal report, fill header
' formulas from CaixaEntrada and NomeCaixaEntrada, and show it modally in rptViewer. A shared
' handler keeps each Emission/Entry option pair mutually exclusive and re-checks the menu item
' above it. The SAT recalculation uses the form's shared DB connection and cmd command. It first
' asks the stored procedure for sequence gaps and runs the recalculation only when none come back.
Option Explicit On

Imports System
Imports System.Data.OleDb
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports Microsoft.SqlServer
Imports System.Security.Cryptography
Imports TORROREXFuncoes.Funcoes
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Math
Imports Microsoft.VisualBasic.CompilerServices
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region " DIVERGÊNCIAS DIFERENTE DO FISCO X CONTADOR "

    ''' <summary>
    ''' Lists the grid's notes in the rpt_Sem_GNRE report through Buffer_C800 rows, whose fields are
    ''' reused for other data: COD_OBS holds the issuer's company name, UNID holds UFPart and
    ''' COD_CTA holds Observacao. Every cell is read by column name, so any missing column or
    ''' unreadable value raises an exception, which the Catch shows in a message box, and then no
    ''' report opens.
    ''' </summary>
    Public Sub RelNotasSemGNRE()
        Dim ds As DataSet
        Dim drRel As Relatorio.Buffer_C800Row
        Dim rpt As rpt_Sem_GNRE
        Dim frmRpt As rptViewer
        Dim rpt2 As CrystalDecisions.CrystalReports.Engine.ReportClass
        Dim dtRel As Relatorio.Buffer_C800DataTable
        Dim Ano As String
        Dim Mes As String
        Dim i As Int32
        ' Both values are zero-padded for the Competencia header, so month 3 becomes "03" and the
        ' header reads 03/ followed by the four-digit year.
        Mes = Format(dtpCompetencia.Value.Month, "00")
        Ano = Format(dtpCompetencia.Value.Year, "0000")
        Try

            dtRel = New Relatorio.Buffer_C800DataTable
            dtRel.Namespace = "Buffer_C800"

            For i = 0 To dtg.Rows.Count - 1
                drRel = dtRel.NewBuffer_C800Row
                With drRel
                    ' CDate parses the cell text with the current culture and the result is
                    ' rewritten as dd/MM/yyyy. An empty or non-date cell throws and stops the
                    ' whole report, not just this row.
                    .DT_DOC = Format(CDate(dtg.Rows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                    .NUM_CFE = dtg.Rows(i).Cells("Numero").Value.ToString.Trim
                    .NR_SAT = dtg.Rows(i).Cells("Serie").Value.ToString.Trim
                    .CNPJ_CPF = dtg.Rows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                    .COD_OBS = dtg.Rows(i).Cells("RazaoSocialEmitente").Value.ToString.Trim
                    .COD_ITEM = dtg.Rows(i).Cells("CodigoProdutoEfetivado").Value.ToString.Trim
                    .Descricao = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    .CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString.Trim
                    .CHV_CFE = dtg.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                    .UNID = dtg.Rows(i).Cells("UFPart").Value.ToString.Trim
                    ' Observacao is the only column checked before it is read, so grids without it
                    ' leave COD_CTA unset instead of failing.
                    If dtg.Columns.Contains("Observacao") Then
                        .COD_CTA = dtg.Rows(i).Cells("Observacao").Value.ToString.Trim
                    End If
                End With
                dtRel.Rows.Add(drRel)
            Next

            ds = New DataSet()
            ds.Tables.Add(dtRel)
            rpt2 = New CrystalDecisions.CrystalReports.Engine.ReportClass
            rpt = New rpt_Sem_GNRE
            ' From here on rpt2 refers to the same rpt_Sem_GNRE instance, so the data source and
            ' formulas set through it apply to the report that is shown.
            rpt2 = rpt
            rpt2.SetDataSource(ds)

            ' Formula text must be a Crystal string literal in single quotes, so apostrophes are
            ' stripped from the name; one left inside would end the literal early and break the
            ' formula.
            rpt2.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "") & " (" & CaixaEntrada & ") '"
            rpt2.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"
            ' An empty grid still opens the report, with only this notice in place of rows.
            If dtRel.Rows.Count = 0 Then
                rpt2.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            ' ShowDialog blocks until the viewer is closed, so the method returns only after the
            ' user has finished with the report.
            frmRpt = New rptViewer()
            frmRpt.rptDocument = rpt2
            frmRpt.ShowDialog()

        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try

    End Sub

#End Region

#Region " NOTAS DECLARADAS FORA DA COMPETÊNCIA "
    ''' <summary>
    ''' Exports only when the grid has rows and the user confirms. The wait cursor is restored in
    ''' Finally, so it resets even when the export throws.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        If dtg.Rows.Count = 0 Then
            MsgBox("Não há Registros na Grid para serem Exportados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja exportar as informações da Grid para Excel?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            Funcoes.ExportToExcel(dtg, "", False, False)

        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' One handler serves every Emission/Entry option pair. Every call unchecks the twelve parent
    ''' menu items and clears the columns of both grids. It then re-checks the parent of the sender
    ''' and unchecks the sender's sibling, so each pair acts like a radio group. Unchecking a
    ''' sibling raises this event again with the sibling as sender, and that second pass again ends
    ''' with the same parent checked. The parent is also re-checked when the sender itself was just
    ''' unchecked.
    ''' </summary>
    Private Sub OptDataDeEmissaoEstorno_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDivergNFESaidaST_ProdutosProtocoSeguimento1.CheckStateChanged, OptICMSSTDataEntradaPropriaRegE210_E220.CheckStateChanged, OptICMSSTDataEmissaoPropriaRegE210_E220.CheckStateChanged,
    btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais.CheckStateChanged, OptNFsVendasCarneEmissao.CheckStateChanged,
    OptNFsVendasCarneEntrada.CheckStateChanged, OptAnaliseICMSProprioEmissao.CheckStateChanged,
      OptAnaliseICMSProprioEntrada.CheckStateChanged, OptNFsLimiteCreditoEmissao.CheckStateChanged,
      OptNFsLimiteCreditoEntrada.CheckStateChanged, OptICMSSTEstadualInterEmissao.CheckStateChanged,
      OptICMSSTEstadualInterEntrada.CheckStateChanged, OptDataDeEmissaoEstorno.CheckStateChanged,
       OptDataDeEntradaEstorno.CheckStateChanged, OptDataDeEmissaoEstornoXML.CheckStateChanged, OptDataDeEntradaEstornoXML.CheckStateChanged,
             OptDataDeEmissaoComplemento.CheckStateChanged, OptDataDeEntradaComplemento.CheckStateChanged

        btnSomenteDivergenciaEstorno.Checked = False
        btnSomenteDivergenciaEstornoXML.Checked = False
        btnNecessitamNotaComplementar.Checked = False
        btnICMSSTEstadual_InterEstadual.Checked = False
        btnNfeDevolucaoICMSST_EmissaoPropria.Checked = False
        btnNfeDevolucaoICMSST_RegE210_E220.Checked = False
        btnNFsRemessaDemonstracaoEntrada.Checked = False
        btnNFsVendasCarne.Checked = False
        btnNFsLimiteCredito.Checked = False
        btnAnaliseICMSProprio.Checked = False
        btnGFE_ICMSSTvsXML.Checked = False
        MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Checked = False


        ' sender is typed Object, so .name is resolved late-bound at run time. The comparison is
        ' an exact string match on the control name.
        If sender.name = "OptDataDeEmissaoEstorno" Then
            btnSomenteDivergenciaEstorno.Checked = True
            If OptDataDeEmissaoEstorno.Checked Then
                OptDataDeEntradaEstorno.Checked = False
            End If
        End If
        If sender.name = "OptDataDeEntradaEstorno" Then
            btnSomenteDivergenciaEstorno.Checked = True
            If OptDataDeEntradaEstorno.Checked Then
                OptDataDeEmissaoEstorno.Checked = False
            End If
        End If

        If sender.name = "OptDataDeEmissaoEstornoXML" Then
            btnSomenteDivergenciaEstornoXML.Checked = True
            If OptDataDeEmissaoEstornoXML.Checked Then
                OptDataDeEntradaEstornoXML.Checked = False
            End If
        End If
        If sender.name = "OptDataDeEntradaEstornoXML" Then
            btnSomenteDivergenciaEstornoXML.Checked = True
            If OptDataDeEntradaEstornoXML.Checked Then
                OptDataDeEmissaoEstornoXML.Checked = False
            End If
        End If
        ' Runs on every call whatever the sender, so results from a previous analysis never stay
        ' on screen with a different option selected.
        dtg.Columns.Clear()
        dtg2.Columns.Clear()

        If sender.name = "OptDataDeEmissaoComplemento" Then
            btnNecessitamNotaComplementar.Checked = True
            If OptDataDeEmissaoComplemento.Checked Then
                OptDataDeEntradaComplemento.Checked = False
            End If
        End If
        If sender.name = "OptDataDeEntradaComplemento" Then
            btnNecessitamNotaComplementar.Checked = True
            If OptDataDeEntradaComplemento.Checked Then
                OptDataDeEmissaoComplemento.Checked = False
            End If
        End If


        If sender.name = "OptICMSSTEstadualInterEmissao" Then
            btnICMSSTEstadual_InterEstadual.Checked = True
            If OptICMSSTEstadualInterEmissao.Checked Then
                OptICMSSTEstadualInterEntrada.Checked = False
            End If
        End If
        If sender.name = "OptICMSSTEstadualInterEntrada" Then
            btnICMSSTEstadual_InterEstadual.Checked = True
            If OptICMSSTEstadualInterEntrada.Checked Then
                OptICMSSTEstadualInterEmissao.Checked = False
            End If
        End If

        If sender.name = "OptICMSST_DataEmissao_EmissaoPropria" Then
            btnNfeDevolucaoICMSST_EmissaoPropria.Checked = True
            If OptICMSST_DataEmissao_EmissaoPropria.Checked Then
                OptICMSST_DataEntrada_EmissaoPropria.Checked = False
            End If
        End If
        If sender.name = "OptICMSST_DataEntrada_EmissaoPropria" Then
            btnNfeDevolucaoICMSST_EmissaoPropria.Checked = True
            If OptICMSST_DataEntrada_EmissaoPropria.Checked Then
                OptICMSST_DataEmissao_EmissaoPropria.Checked = False
            End If
        End If

        ' Unlike the other pairs, these E210/E220 options turn on a btn item named after the NF-e
        ' return analysis.
        If sender.name = "OptICMSSTDataEmissaoPropriaRegE210_E220" Then
            btnNfeDevolucaoICMSST_RegE210_E220.Checked = True
            If OptICMSSTDataEmissaoPropriaRegE210_E220.Checked Then
                OptICMSSTDataEntradaPropriaRegE210_E220.Checked = False
            End If
        End If
        If sender.name = "OptICMSSTDataEntradaPropriaRegE210_E220" Then
            btnNfeDevolucaoICMSST_RegE210_E220.Checked = True
            If OptICMSSTDataEntradaPropriaRegE210_E220.Checked Then
                OptICMSSTDataEmissaoPropriaRegE210_E220.Checked = False
            End If
        End If

        If sender.name = "OptNFsVendasCarneEmissao" Then
            btnNFsVendasCarne.Checked = True
            If OptNFsVendasCarneEmissao.Checked Then
                OptNFsVendasCarneEntrada.Checked = False
            End If
        End If
        If sender.name = "OptNFsVendasCarneEntrada" Then
            btnNFsVendasCarne.Checked = True
            If OptNFsVendasCarneEntrada.Checked Then
                OptNFsVendasCarneEmissao.Checked = False
            End If
        End If


        If sender.name = "OptNFsLimiteCreditoEmissao" Then
            btnNFsLimiteCredito.Checked = True
            If OptNFsLimiteCreditoEmissao.Checked Then
                OptNFsLimiteCreditoEntrada.Checked = False
            End If
        End If
        If sender.name = "OptNFsLimiteCreditoEntrada" Then
            btnNFsLimiteCredito.Checked = True
            If OptNFsLimiteCreditoEntrada.Checked Then
                OptNFsLimiteCreditoEmissao.Checked = False
            End If
        End If


        If sender.name = "OptAnaliseICMSProprioEmissao" Then
            btnAnaliseICMSProprio.Checked = True
            If OptAnaliseICMSProprioEmissao.Checked Then
                OptAnaliseICMSProprioEntrada.Checked = False
            End If
        End If
        If sender.name = "OptAnaliseICMSProprioEntrada" Then
            btnAnaliseICMSProprio.Checked = True
            If OptAnaliseICMSProprioEntrada.Checked Then
                OptAnaliseICMSProprioEmissao.Checked = False
            End If
        End If

        'NFE
        If sender.name = "btnDivergNFESaidaST_ProdutosProtocoSeguimento1" Then
            ' For the NF-e ST protocol pair, the parent is the Mnu item instead of a btn item, and
            ' the siblings are themselves btn-named options.
            MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Checked = True
            If btnDivergNFESaidaST_ProdutosProtocoSeguimento1.Checked Then
                btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais.Checked = False
            End If
        End If
        If sender.name = "btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais" Then
            MnuDivergNFESaidaST_ProdutosProtocoSeguimento.Checked = True
            If btnDivergNFESaidaST_ProtocoSeguimentoSomenteTotais.Checked Then
                btnDivergNFESaidaST_ProdutosProtocoSeguimento1.Checked = False
            End If
        End If
    End Sub
#End Region

#Region " RECALCULO SAT "
    ''' <summary>
    ''' Returns True only when the recalculation command runs without error. When gaps are found,
    ''' Quebras receives a one-line description of them and the result is False. On success or on an
    ''' exception, Quebras is left as the caller passed it.
    ''' </summary>
    Public Function RecalcularSATFaturamento(ByRef Quebras As String) As Boolean

        Dim DataInicial As String
        Dim DataFinal As String

        Dim Ano As String
        Dim Mes As String
        Dim ExecucaoOk As Boolean = False

        Mes = Format(dtpCompetencia.Value.Month, "00")
        Ano = Format(dtpCompetencia.Value.Year, "0000")

        ' Val drops the zero padding, so month "03" is written as 3 in the date text.
        ' DiaCompetencia receives the typed day together with 1 for the start date and the month's
        ' day count for the end date, for example 30 for a 30-day month.
        DataInicial = Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtDe.Text.Trim, 1))
        DataFinal = Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtAte.Text.Trim, Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)))

        Try

            ' Opens the connection only if it is closed. Finally closes it again on every exit
            ' path, including the early return when gaps are found.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim ds As DataSet
            Dim da As System.Data.OleDb.OleDbDataAdapter
            Dim sSQL As String

            ds = New DataSet()


            sSQL = ""
            ' Function 'F' reports sequence gaps. Each returned row carries DataEmissao, nserieSAT
            ' and FaixasAusentes, and any row at all blocks the recalculation.
            sSQL = "exec  PrRFDSATMapa "
            sSQL = sSQL & " @Funcao = 'F',"
            sSQL = sSQL & " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            sSQL = sSQL & " @DataInicial = " & DataInicial & ","
            sSQL = sSQL & " @DataFinal = " & DataFinal
            cmd.CommandText = sSQL
            da = New System.Data.OleDb.OleDbDataAdapter()
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")
            Dim i As Int32
            If ds.Tables(0).Rows.Count > 0 Then
                Quebras = "ATENÇÃO! Foram encontradas as seguintes quebras de sequencial :"
                Quebras = Quebras & " DATA - SAT - FAIXA AUSENTE "
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    ' Each gap is appended as date-series-range followed by a space, so several
                    ' gaps run together on one line after the header text.
                    Quebras = Quebras & ds.Tables(0).Rows(i).Item("DataEmissao") & "-" & ds.Tables(0).Rows(i).Item("nserieSAT") & "-" & ds.Tables(0).Rows(i).Item("FaixasAusentes") & " "
                Next
                ' Leaves with ExecucaoOk still False, telling the caller to show Quebras instead
                ' of reporting success.
                Exit Function
            End If

            ' Function 'C' performs the recalculation for the same inbox and period and also
            ' passes the logged-in user.
            sSQL = "exec  PrRFDSATMapa "
            sSQL = sSQL & " @Funcao = 'C',"
            sSQL = sSQL & " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            sSQL = sSQL & " @DataInicial = " & DataInicial & ","
            sSQL = sSQL & " @DataFinal = " & DataFinal & ","
            sSQL = sSQL & " @UsuarioLogin = " & Funcoes.aspas(My.Settings.UsuarioLogin)
            ' A CommandTimeout of 0 makes the command wait without a limit. Because cmd is shared,
            ' the setting stays in effect for later commands run through it.
            cmd.CommandTimeout = 0
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()

            ExecucaoOk = True

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

        Return ExecucaoOk

    End Function

#End Region
    ''' <summary>
    ''' Lists the grid's voided NFC-e numbers in rpt_Diverge_NFCInut. Before building the report it
    ''' points the shared DB at ConnectionStringSPED and binds cmd to it, and that setting remains
    ''' for any later code that uses them.
    ''' </summary>
    Public Sub RelNotasInutilizadasNFC()
        Dim ds As DataSet
        Dim drRel As Relatorio.DTE113Row
        Dim rpt As TORROREXFuncoes.rpt_Diverge_NFCInut
        Dim frmRpt As rptViewer
        Dim dtRel As Relatorio.DTE113DataTable
        Dim Ano As String
        Dim Mes As String
        Dim i As Int32
        Mes = Format(dtpCompetencia.Value.Month, "00")
        Ano = Format(dtpCompetencia.Value.Year, "0000")

        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB

        Try

            dtRel = New Relatorio.DTE113DataTable
            dtRel.Namespace = "DTE113"

            For i = 0 To dtg.Rows.Count - 1
                drRel = dtRel.NewDTE113Row
                With drRel
                    ' SER and DataInutilizacaoNFE are optional in the grid, and their report
                    ' fields stay unset when the column is absent.
                    If dtg.Columns.Contains("SER") Then .SER = dtg.Rows(i).Cells("SER").Value.ToString.Trim
                    If dtg.Columns.Contains("DataInutilizacaoNFE") Then .DataInutilizacaoNFE = dtg.Rows(i).Cells("DataInutilizacaoNFE").Value.ToString.Trim

                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    ' The Situacao text fills COD_SIT. The grid's own COD_SIT code is stored as a
                    ' number in Ativ39ICMS, where Val turns "05" into 5 and empty or non-numeric
                    ' text into 0.
                    .COD_SIT = dtg.Rows(i).Cells("Situacao").Value.ToString.Trim
                    .Ativ39ICMS = Val(dtg.Rows(i).Cells("COD_SIT").Value.ToString.Trim)
                End With
                dtRel.Rows.Add(drRel)
            Next

            ds = New DataSet()
            ds.Tables.Add(dtRel)
            rpt = New TORROREXFuncoes.rpt_Diverge_NFCInut
            rpt.SetDataSource(ds)

            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "") & " (" & CaixaEntrada & ") '"
            rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"
            ' The title is fixed text, and it is written as a quoted literal just like the other
            ' formula fields.
            rpt.DataDefinition.FormulaFields("Title").Text = "'4 - Listagem das NFC-e Inutilizadas'"
            frmRpt = New rptViewer()
            frmRpt.rptDocument = rpt
            frmRpt.ShowDialog()


        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try
    End Sub

End Class
