Imports TorreNo.Relatorio
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler is shared by every Emissão/Entrada option. It first unchecks all six parent
    ''' menu items, so only the parent of the clicked option ends up checked. Unchecking the sibling
    ''' option raises CheckStateChanged again and re-enters here with the sibling as sender. That
    ''' pass checks the same parent again, and nothing cascades further because the sibling is
    ''' already unchecked.
    ''' </summary>
    Private Sub OptDataDeEmissaoEstorno_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptDataDeEmissaoComplemento.CheckStateChanged,
            OptDataDeEntradaComplemento.CheckStateChanged, OptICMSSTEstadualInterEmissao.CheckStateChanged,
            OptICMSSTEstadualInterEntrada.CheckStateChanged, OptNFsVendasCarneEmissao.CheckStateChanged,
            OptNFsVendasCarneEntrada.CheckStateChanged, OptNFsLimiteCreditoEmissao.CheckStateChanged,
            OptNFsLimiteCreditoEntrada.CheckStateChanged, OptAnaliseICMSProprioEmissao.CheckStateChanged,
            OptAnaliseICMSProprioEntrada.CheckStateChanged, OptDataDeEmissaoEstornoXML.CheckStateChanged,
            OptDataDeEntradaEstornoXML.CheckStateChanged
        btnSomenteDivergenciaEstornoXML.Checked = False
        btnNecessitamNotaComplementar.Checked = False
        btnICMSSTEstadual_InterEstadual.Checked = False
        btnNFsVendasCarne.Checked = False
        btnNFsLimiteCredito.Checked = False
        btnAnaliseICMSProprio.Checked = False

        ' sender.name is resolved at run time through late binding.
        If sender.name = "OptDataDeEmissaoEstornoXML" Then
            btnSomenteDivergenciaEstornoXML.Checked = True
            If OptDataDeEmissaoEstornoXML.Checked Then OptDataDeEntradaEstornoXML.Checked = False
        End If
        If sender.name = "OptDataDeEntradaEstornoXML" Then
            btnSomenteDivergenciaEstornoXML.Checked = True
            If OptDataDeEntradaEstornoXML.Checked Then OptDataDeEmissaoEstornoXML.Checked = False
        End If

        ' Any option change drops the columns of both grids, so earlier results never stay on
        ' screen under a new selection.
        dtg.Columns.Clear()
        dtg2.Columns.Clear()

        If sender.name = "OptDataDeEmissaoComplemento" Then
            btnNecessitamNotaComplementar.Checked = True
            If OptDataDeEmissaoComplemento.Checked Then OptDataDeEntradaComplemento.Checked = False
        End If
        If sender.name = "OptDataDeEntradaComplemento" Then
            btnNecessitamNotaComplementar.Checked = True
            If OptDataDeEntradaComplemento.Checked Then OptDataDeEmissaoComplemento.Checked = False
        End If
        If sender.name = "OptICMSSTEstadualInterEmissao" Then
            btnICMSSTEstadual_InterEstadual.Checked = True
            If OptICMSSTEstadualInterEmissao.Checked Then OptICMSSTEstadualInterEntrada.Checked = False
        End If
        If sender.name = "OptICMSSTEstadualInterEntrada" Then
            btnICMSSTEstadual_InterEstadual.Checked = True
            If OptICMSSTEstadualInterEntrada.Checked Then OptICMSSTEstadualInterEmissao.Checked = False
        End If
        If sender.name = "OptNFsVendasCarneEmissao" Then
            btnNFsVendasCarne.Checked = True
            If OptNFsVendasCarneEmissao.Checked Then OptNFsVendasCarneEntrada.Checked = False
        End If
        If sender.name = "OptNFsVendasCarneEntrada" Then
            btnNFsVendasCarne.Checked = True
            If OptNFsVendasCarneEntrada.Checked Then OptNFsVendasCarneEmissao.Checked = False
        End If
        If sender.name = "OptNFsLimiteCreditoEmissao" Then
            btnNFsLimiteCredito.Checked = True
            If OptNFsLimiteCreditoEmissao.Checked Then OptNFsLimiteCreditoEntrada.Checked = False
        End If
        If sender.name = "OptNFsLimiteCreditoEntrada" Then
            btnNFsLimiteCredito.Checked = True
            If OptNFsLimiteCreditoEntrada.Checked Then OptNFsLimiteCreditoEmissao.Checked = False
        End If
        If sender.name = "OptAnaliseICMSProprioEmissao" Then
            btnAnaliseICMSProprio.Checked = True
            If OptAnaliseICMSProprioEmissao.Checked Then OptAnaliseICMSProprioEntrada.Checked = False
        End If
        If sender.name = "OptAnaliseICMSProprioEntrada" Then
            btnAnaliseICMSProprio.Checked = True
            If OptAnaliseICMSProprioEntrada.Checked Then OptAnaliseICMSProprioEmissao.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Calls PrRFDSATMapa twice. Function 'F' lists SAT sequence gaps, and function 'C' runs the
    ''' recalculation. The recalculation runs only when 'F' returns no rows. Returns True only after
    ''' 'C' completes. When there are gaps or an error, it returns False and the connection is still
    ''' closed in Finally.
    ''' </summary>
    Public Function RecalcularSATFaturamento(ByRef Quebras As String) As Boolean
        Dim competencia As String
        Dim dataInicial As String
        Dim dataFinal As String
        Dim cmpMes As String
        RecalcularSATFaturamento = False

        cmpMes = Format(Me.dtpCompetencia.Value.Month(), "00")
        competencia = Format(Me.dtpCompetencia.Value.Year(), "0000")

        ' Val strips the zero padding, so the date is not zero-padded. For example, March 2024
        ' with txtDe "05" gives "2024-3-5". Non-numeric day text turns into 0.
        dataInicial = Funcoes.aspas(Val(competencia) & "-" & Val(cmpMes) & "-" & Val(Me.txtDe.Text.Trim()))
        dataFinal = Funcoes.aspas(Val(competencia) & "-" & Val(cmpMes) & "-" & Val(Me.txtAte.Text.Trim()))
        Try
            ' Opens only a closed connection. Finally closes it on every exit path.
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim dsEmissor As New DataSet
            Dim sqlstr As String = ""
            Dim i As Integer
            Dim adpEMissor As OleDbDataAdapter
            sqlstr = ""
            sqlstr = "exec  PrRFDSATMapa "
            sqlstr = sqlstr + " @Funcao = 'F',"
            sqlstr += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            sqlstr = sqlstr + " @DataInicial = " & dataInicial & ","
            sqlstr = sqlstr + " @DataFinal = " & dataFinal
            cmd.CommandText = sqlstr
            adpEMissor = New OleDbDataAdapter
            adpEMissor.SelectCommand = cmd
            adpEMissor.Fill(dsEmissor, "Tabela")
            ' Any row from 'F' is a gap. Exit Function skips the 'C' call and leaves the result
            ' False, and Quebras carries the gap list back to the caller.
            If dsEmissor.Tables(0).Rows.Count > 0 Then
                Quebras = "ATENÇÃO! Foram encontradas as seguintes quebras de sequencial :"
                Quebras += " DATA - SAT - FAIXA AUSENTE "
                For i = 0 To dsEmissor.Tables(0).Rows.Count - 1
                    ' Each gap is appended as "DataEmissao-nserieSAT-FaixasAusentes" followed by a
                    ' space.
                    Quebras = Quebras & dsEmissor.Tables(0).Rows(i).Item("DataEmissao") & "-" & dsEmissor.Tables(0).Rows(i).Item("nserieSAT") & "-" & dsEmissor.Tables(0).Rows(i).Item("FaixasAusentes") & " "
                Next
                Exit Function
            End If

            sqlstr = "exec  PrRFDSATMapa "
            sqlstr = sqlstr + " @Funcao = 'C',"
            sqlstr += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            sqlstr = sqlstr + " @DataInicial = " & dataInicial & ","
            sqlstr = sqlstr + " @DataFinal = " & dataFinal & ","
            sqlstr += " @UsuarioLogin = " & Funcoes.aspas(MySettingsUsuarioLogin)
            ' A timeout of 0 makes the command wait without limit. The setting stays on the shared
            ' cmd for later commands.
            cmd.CommandTimeout = 0
            cmd.CommandText = sqlstr
            cmd.ExecuteNonQuery()
            RecalcularSATFaturamento = True
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    Public Sub RelNotasInutilizadasNFC()
        Dim competencia As String
        Dim cmpMes As String
        cmpMes = Format(Me.dtpCompetencia.Value.Month(), "00")
        competencia = Format(Me.dtpCompetencia.Value.Year(), "0000")
        ' Assigning ConnectionString requires DB to be closed, because ADO.NET rejects the change
        ' on an open connection.
        Me.DB.ConnectionString = Me.ConnectionStringSPED
        Me.cmd.Connection = Me.DB

        Try
            Dim ds As New DataSet
            Dim rl As Relatorio.DTE113Row


            Dim dtRel As New Relatorio.DTE113DataTable()
            dtRel.Namespace = "DTE113"
            For i = 0 To Me.dtg.Rows.Count - 1
                rl = dtRel.NewRow()
                With rl
                    ' SER and DataInutilizacaoNFE are optional columns. NUM_DOC, Situacao and
                    ' COD_SIT must exist, and their cells must hold a value. Otherwise the loop
                    ' ends in the error message box.
                    If dtg.Columns.Contains("SER") Then
                        .SER = dtg.Rows(i).Cells("SER").Value.ToString().Trim()
                    End If
                    If dtg.Columns.Contains("DataInutilizacaoNFE") Then
                        .DataInutilizacaoNFE = dtg.Rows(i).Cells("DataInutilizacaoNFE").Value.ToString().Trim()
                    End If
                    .NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString().Trim()
                    .COD_SIT = dtg.Rows(i).Cells("Situacao").Value.ToString().Trim()
                    ' Val turns non-numeric text into 0.
                    .Ativ39ICMS = Val(dtg.Rows(i).Cells("COD_SIT").Value.ToString().Trim())
                End With
                dtRel.Rows.Add(rl)
            Next

            ds = New DataSet
            ds.Tables.Add(dtRel)

            Dim rp As New rpt_Diverge_NFCInut
            rp.SetDataSource(ds)

            ' Formula text is wrapped in single quotes so Crystal Reports reads it as a string
            ' literal. For example, Competencia becomes '03/2024'.
            rp.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & NomeCaixaEntrada & " (" & Me.CaixaEntrada & ") '"
            rp.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & cmpMes & "/" & competencia & "'"
            rp.DataDefinition.FormulaFields.Item("Title").Text = "'4 - Listagem das NFC-e Inutilizadas'"


            Dim rs As New rptViewer
            rs.rptDocument = rp

            rs.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Public Sub RelatorioDifal_872015()
        Dim h1 As String = "Relatório DIFAL EC 87/2015"

        Dim strDataInicio As String = "01/" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000")
        Dim strDataFim As String = "01" & "/" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000")

        ' CType parses with the current culture, so "01/MM/yyyy" is read as day/month only under a
        ' day-first culture.
        Dim dtDe As Date = CType(strDataInicio, DateTime)
        Dim dtAte As Date = CType(strDataFim, DateTime)
        ' Both strings hold day 01 of the chosen month, and this shifts the end to the last day of
        ' that month. For example, 01/03/2024 becomes 31/03/2024.
        dtAte = dtAte.AddMonths(1).AddDays(-1)
        Try
            Dim ds As DataSet


            Dim dt As New InterestaduaisUso3_4DataTable()
            dt.Namespace = "InterestaduaisUso3_4"
            For i = 0 To Me.dtg.Rows.Count - 1


                Dim rw As InterestaduaisUso3_4Row = dt.NewRow()

                ' This cell is also parsed with the current culture before being reformatted as
                ' dd/MM/yyyy.
                rw.DT_DOC = Format(CType(dtg.Rows(i).Cells("DT_DOC").Value.ToString(), DateTime), "dd/MM/yyyy")
                rw.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString()
                rw.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString()
                rw.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString()
                rw.R150_PART_UF = dtg.Rows(i).Cells("R150_PART_UF").Value.ToString()
                rw.UsoItem = dtg.Rows(i).Cells("UsoItem").Value.ToString()
                rw.NCM = dtg.Rows(i).Cells("NCM").Value.ToString()
                rw.C170_COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString()
                rw.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString()
                rw.C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString()
                rw.C170_CST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString()

                ' The grid's DIFAL and FCP columns are loaded into report fields with other names.
                ' The report layout depends on this exact pairing.
                rw.C170_VL_BC_ICMS = CDec(dtg.Rows(i).Cells("VL_ICMS_UF_DEST").Value.ToString())
                rw.C170_VL_ICMS = CDec(dtg.Rows(i).Cells("VL_ICMS_UF_REM").Value.ToString())
                rw.CADPROD_VL_BC_ICMS = CDec(dtg.Rows(i).Cells("VL_FCP_UF_DEST").Value.ToString())
                rw.CADPROD_VL_ICMS = CDec(dtg.Rows(i).Cells("VL_FCP_UF_REM").Value.ToString())

                dt.Rows.Add(rw)
            Next

            ds = New DataSet
            ds.Tables.Add(dt)

            'Set report source
            Dim rp As New rpt_Diverge_Difal_872015
            rp.SetDataSource(ds)
            rp.DataDefinition.FormulaFields.Item("Title").Text = Funcoes.aspas(h1)
            rp.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            rp.DataDefinition.FormulaFields.Item("Competencia").Text = "'Período de Emissão: " & dtDe & " até " & dtAte & "'"

            ' An empty grid still produces a report, which shows this notice instead of rows.
            If dt.Rows.Count = 0 Then
                rp.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            'Show report 
            Dim rptViewer As New rptViewer
            rptViewer.rptDocument = rp
            rptViewer.ShowDialog()

        Catch ex As Exception
            ' The caller receives a plain Exception carrying only the message. The original
            ' exception type and stack trace are not passed on.
            Throw New Exception(ex.Message)
        End Try
    End Sub

    Private Sub btnImprimirCreditoOutorgado_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirCreditoOutorgado.Click
        ' Printing happens only when CredOutorgado is "S". The grid is refreshed first so the
        ' report uses current data. The flag passed on is True only when the combo reads
        ' "Entrada".
        If CredOutorgado = "S" Then
            btnRefresh_Click(sender, e)
            If Me.CredOutorgadoSintetico Then
                Me.RelCredOutorgadoSintetico(IIf(cmbTipoDocumento.Text = "Entrada", True, False))
            Else
                Me.RelCredOutorgado(IIf(cmbTipoDocumento.Text = "Entrada", True, False))
            End If
        Else
            ' Without the credit flag, reprocessing stays unavailable.
            Me.btnReprocessarTicket.Enabled = False
        End If
    End Sub

    Private Sub btnImprimirDivergenciaCreditoOutorgado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirDivergenciaCreditoOutorgado.Click
        ' Runs the txtAte leave logic as if focus had left the box. DoEvents then lets pending UI
        ' messages run before printing.
        txtAte_Leave_LostFocus(sender, e)
        Application.DoEvents()

        ' The divergence report runs only when this specific button raised the event. Other
        ' senders only update the reprocessing button.
        If (sender.Name = "btnImprimirDivergenciaCreditoOutorgado") Then
            DivergenciaCreditoOutorgado()
        End If
        ' Reprocessing is enabled only for "Saída"; every other document type disables it.
        If cmbTipoDocumento.Text = "Saída" Then
            btnReprocessarTicket.Enabled = True
        Else
            btnReprocessarTicket.Enabled = False
        End If

    End Sub


End Class
