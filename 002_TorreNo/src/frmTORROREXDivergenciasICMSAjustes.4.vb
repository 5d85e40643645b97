Imports CR = CrystalDecisions.CrystalReports.Engine
Imports TORROREXFuncoes
Imports RaldaTor.ComandosSQLServer
Imports System.Data.SqlClient

Partial Public Class frmTORROREXDivergenciasICMSAjustes
    Inherits System.Windows.Forms.Form

    Private Function FiltroConflitante() As Boolean
        FiltroConflitante = False
        ' Returns True and warns when both CFOP include and exclude filters hold non-blank text.
        If (txtCFOP.Text.Trim.Length <> 0) And (txtCFOPNao.Text.Trim.Length <> 0) Then
            FiltroConflitante = True
            MsgBox("Filtro de CFOPs São Mutuamente Exclusivos! Escolha Apenas um Filtro de CFOPs para Informar!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If


    End Function

    Private Sub txtAte_Leave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim DtaTmp As String
        ' Without a start day there is no range, so the end day is cleared too.
        If txtDe.Text.Trim.Length = 0 Then
            txtAte.Text = ""
            Exit Sub
        End If

        If txtAte.Text.Trim.Length = 0 Then
            ' Empty end day defaults to the last day of the competence month. Mid takes the first
            ' two characters of the date's string form, which is the day only when the current
            ' culture writes day first, e.g. 29/02/2024 gives "29".
            txtAte.Text = Mid(Func_Ultimo_Dia_Mes(Format(dtpCompetencia.Value, "yyyy"), Format(dtpCompetencia.Value, "MM")), 1, 2)
            Exit Sub
        Else
            DtaTmp = txtAte.Text & "/" & Format(dtpCompetencia.Value, "MM/yyyy")
            If Not IsDate(DtaTmp) Then
                ' A day the month lacks is replaced by its last day: competence April 2024 becomes
                ' 01/05/2024 minus one day, so "31" turns into "30".
                DtaTmp = Format(DateAdd(DateInterval.Day, -1, CDate("01" & "/" & Format(dtpCompetencia.Value.AddMonths(+1), "MM/yyyy"))), "dd")
                txtAte.Text = DtaTmp
            End If
            ' Val compares numerically, so start 15 and end 10 clears the end day.
            If Val(txtDe.Text) > Val(txtAte.Text) Then
                txtAte.Text = ""
            End If
        End If
    End Sub

    Private Sub btnGerarPlanilhaExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGerarPlanilhaExcel.Click

        Try
            ' Only columns are tested, so a grid with columns but no rows still exports.
            If dtg.Columns.Count = 0 Then
                MsgBox("Não há registros na GRID a serem exportados", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            Else
                If FolderBrowserDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' Name is CaixaEntrada_yyyyMMdd_caption, with spaces turned into underscores and
                ' slashes dropped. Caption "Tipo Item 278" with CaixaEntrada "001" gives
                ' "001_<yyyyMMdd>_Tipo_Item_278". If PegaCaptionBotao is Nothing, Replace throws
                ' and the Catch shows the message.
                Dim NomeArquivo As String = FolderBrowserDialog1.SelectedPath & "\" & CaixaEntrada & "_" & Format(Now, "yyyyMMdd_") & PegaCaptionBotao.Replace(" ", "_").Replace("\", "").Replace("/", "")
                ' The user is told, not asked. The existing file is always deleted before export.
                If FileIO.FileSystem.FileExists(NomeArquivo & ".xls") Then
                    MsgBox(NomeArquivo & ".xls ja existe, e será Substituído.", MsgBoxStyle.Information, "MENSAGEM")
                    FileIO.FileSystem.DeleteFile(NomeArquivo & ".xls")
                    System.Threading.Thread.Sleep(3000)
                End If
                Me.Cursor = Cursors.WaitCursor
                ' DoEvents lets the wait cursor paint before the export blocks the UI thread.
                Application.DoEvents()
                Funcoes.ExportToExcel(Me.dtg, NomeArquivo & ".xls", False, False)
                Me.Cursor = Cursors.Default
                MsgBox("Planilha salva com sucesso em: " & NomeArquivo & ".xls")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The other box is re-enabled first, so clearing this one frees it. A single space counts as
    ''' text here and disables the other box.
    ''' </summary>
    Private Sub txtCFOP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCFOP.TextChanged, txtCFOPNao.TextChanged

        Select Case sender.Name
            Case "txtCFOP"
                txtCFOPNao.Enabled = True
                If sender.Text.Length <> 0 Then txtCFOPNao.Enabled = False
            Case "txtCFOPNao"
                txtCFOP.Enabled = True
                If sender.Text.Length <> 0 Then txtCFOP.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' The grid is cleared first so results do not stay under a changed SAT filter. Each item flips
    ''' its own check, and both can be checked at once.
    ''' </summary>
    Private Sub optSATImportado_Click(ByVal sender As Object, ByVal e As EventArgs) Handles optSATImportado.Click, optSATNaoImportado.Click
        LimpaGrid()
        Select Case sender.Name
            Case "optSATImportado"
                If optSATImportado.Checked Then optSATImportado.Checked = False Else optSATImportado.Checked = True
            Case "optSATNaoImportado"
                If optSATNaoImportado.Checked Then optSATNaoImportado.Checked = False Else optSATNaoImportado.Checked = True
        End Select
    End Sub

    Function Func_Ultimo_Dia_Mes(ByVal Ano As String, ByVal Mes As String) As Date 'Funcao para localizar o Ultimo Dia do Mês conforme o Mes e o Ano Informado
        ' Worked example: Ano "2024", Mes "02" gives 01/03/2024, and one day earlier is
        ' 29/02/2024. For December, the added month rolls into January of the next year.
        Func_Ultimo_Dia_Mes = DateAdd("m", 1, DateSerial(CInt(Ano), CInt(Mes), 1)) 'coloca o primeio dia do proximo mes
        Func_Ultimo_Dia_Mes = DateAdd("d", -1, Func_Ultimo_Dia_Mes) 'pega um dia antes do primeiro proximo mes = ultimo dia do mês aberto
    End Function

    Private Sub btnQuebraSeqSPED_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuebraSeqSPED.Click
        ' Checking the sequence-break option unchecks the SAT status options. Unchecking it sets
        ' them all checked again.
        If btnQuebraSeqSPED.Checked Then
            optSATRegular.Checked = False
            optSATCancelado.Checked = False
            optSATRegular.Checked = False
            optSATXMLDeCancelamento.Checked = False
        Else
            optSATRegular.Checked = True
            optSATCancelado.Checked = True
            optSATRegular.Checked = True
            optSATXMLDeCancelamento.Checked = True
        End If

    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpCompetencia.ValueChanged

        Dim Ano As String, Mes As String
        Dim MyP As TORROREXFuncoes.TSPEDCompetencia

        ' With no SPED connection string the method returns before that reset, so the previous
        ' flag value stays in force.
        If Me.ConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        Ano = Format(Me.dtpCompetencia.Value.Year, "0000")
        Mes = Format(Me.dtpCompetencia.Value.Month, "00")

        ' The flag is reset before each check, so picking an open period after a closed one lifts
        ' the block.
        OperacaoProibida = False

        MyP = New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
        Dim Status As String = ""
        Dim TipoOper As String = ""
        Dim Retorno1 As String = ""
        Dim Retorno2 As String = ""
        MyP.RetornarStatusCompetencia(Me.CaixaEntrada, Ano, Mes, Status, TipoOper, Retorno1, Retorno2)
        ' TipoOper starts empty, so unless RetornarStatusCompetencia sets it to "A", the period
        ' counts as closed and OperacaoProibida blocks calculation.
        If Not TipoOper = "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub

    Private Sub optNFCQuebraSeq_Click(ByVal sender As Object, ByVal e As EventArgs) Handles optNFCQuebraSeq.Click
        ' Same pattern for NFC: the sequence-break view unchecks the status options, and leaving
        ' it rechecks them all.
        If optNFCQuebraSeq.Checked Then
            optNFCXMLCancelamento.Checked = False
            optNFCCancelado.Checked = False
            optNFCRegular.Checked = False
        Else
            optNFCXMLCancelamento.Checked = True
            optNFCCancelado.Checked = True
            optNFCRegular.Checked = True
        End If
    End Sub
    Sub Rel_FCP_RJ(ByVal TipoEs As String)
        Dim DTDeErrosFCP As New Relatorio.FPC_RJDataTable
        DTDeErrosFCP.Namespace = "Notas"

        ' Every grid row must hold these columns with convertible values. An empty date or number
        ' makes CDate or CDec throw here, outside the Try, and the exception reaches the caller.
        For Each myDataRow As DataGridViewRow In dtg.Rows
            With DirectCast(DTDeErrosFCP.NewRow(), Relatorio.FPC_RJRow)
                .DT_DOC = Format(CDate(myDataRow.Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                .TipoEs = myDataRow.Cells("TipoEs").Value.ToString
                .SER = myDataRow.Cells("SER").Value.ToString
                .Especie = myDataRow.Cells("Especie").Value.ToString
                .NUM_DOC = myDataRow.Cells("NUM_DOC").Value.ToString
                .VL_ITEM = CDec(myDataRow.Cells("VL_ITEM").Value.ToString)
                .ALIQ_ICMS = CDec(myDataRow.Cells("ALIQ_ICMS").Value.ToString)
                .VL_ICMS = CDec(myDataRow.Cells("VL_ICMS").Value.ToString)
                .VL_BC_ICMS_FCP = CDec(myDataRow.Cells("VL_BC_ICMS_FCP").Value.ToString)
                .ALIQ_ICMS_FCP = CDec(myDataRow.Cells("ALIQ_ICMS_FCP").Value.ToString)
                .VL_ICMS_FCP = CDec(myDataRow.Cells("VL_ICMS_FCP").Value.ToString)
                ' Only the values are added, so the row from NewRow is never attached itself.
                DTDeErrosFCP.Rows.Add(.ItemArray())
            End With
        Next

        Try
            Dim MyDS As New DataSet
            MyDS.Tables.Add(DTDeErrosFCP)

            Dim Relatorio As New rpt_FCP_RJ
            Relatorio.SetDataSource(MyDS)
            ' Formula text is wrapped in single quotes so the report reads it as a string literal.
            Relatorio.DataDefinition.FormulaFields("Title").Text = "'19 - FCP Sobre ICMS Normal'"
            ' An empty table still opens the report, with this notice instead of data.
            If DTDeErrosFCP.Rows.Count = 0 Then
                Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Me.CaixaEntrada & " (" & Me.NomeCaixaEntrada & ") '"
            Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(Me.dtpCompetencia.Value.Month, "00") & "/" & Format(Me.dtpCompetencia.Value.Year, "0000") & "'"
            ' "E" prints as credit. Any other value prints as debit.
            If TipoEs = "E" Then
                Relatorio.DataDefinition.FormulaFields("SubTitle").Text = "'Crédito'"
                Relatorio.DataDefinition.FormulaFields("TipoEs").Text = "'C'"
            Else
                Relatorio.DataDefinition.FormulaFields("SubTitle").Text = "'Débito'"
                Relatorio.DataDefinition.FormulaFields("TipoEs").Text = "'D'"
            End If
            Dim TelaRelatorio = New rptViewer
            TelaRelatorio.rptDocument = Relatorio
            TelaRelatorio.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "MENSGAGEM")
        End Try

    End Sub

    ''' <summary>
    ''' ECF documents print nothing. Inside the Entrada and Saída blocks only the first checked
    ''' option prints. The GFE and NFC checks below run separately, so one click can open more than
    ''' one report.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click


        Dim CapTipoNF As String

        If cmbTipoDocumento.Text.Contains("ECF") Then
            Exit Sub
        ElseIf cmbTipoDocumento.Text.Contains("Entrada") Then
            If Me.btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then
                RelDivergenciasICMSST(btnNfeDevolucaoICMSST_EmissaoPropria)
            ElseIf btnSomenteDivergenciaEstorno.Checked Then
                RelDivergenciasEstornoComplemento()
            ElseIf btnTipoItem278.Checked Then
                RelTipoItem278()
            ElseIf Me.btnInterestaduaisUso3_4.Checked Then
                RelInterestaduaisDiferencialAliquotaUso34()
            ElseIf Me.btnInterestaduaisUso3_4_7_A.Checked Then
                RelInterestaduaisDiferencialAliquotaUso3_4_7_A()
            ElseIf Me.btnRelFCPRJ.Checked Then
                Rel_FCP_RJ("E")
            ElseIf Me.btn_FECP.Checked Then
                Rel_FECP()
            End If
        ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
            If btnTipoItem278.Checked Then
                RelTipoItem278()
            ElseIf Me.btnDevolucao.Checked Then
                CapTipoNF = btnDevolucao.Name
                RelDevolucao(CapTipoNF)
            ElseIf Me.btnSomenteDivergenciaEstorno.Checked Then
                RelDivergenciasEstornoComplemento()
            ElseIf Me.btnRelFCPRJ.Checked Then
                Rel_FCP_RJ("S")
            ElseIf Me.btnNFSaidasMateriaPrima.Checked Then
                RelNFSaidasMateriaPrima()
            ElseIf Me.btn_FECP.Checked Then
                Rel_FECP()
            ElseIf Me.btnRelFOTRJ.Checked Then
                RelFOTRJ()
            End If

        End If

        If Me.btnGFE_ICMSSTvsXML.Checked Then
            RelDivergenciasSubsExterna()
        End If

        If cmbTipoDocumento.Text.Contains("NFC") Then
            If btnRelFCPRJ.Checked Then
                Rel_FCP_RJ("S")
            End If
        End If
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        If Me.dtg.Rows.Count = 0 Then
            MsgBox("Não há Registros na Grid para serem Exportados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja exportar as informações da Grid para Excel?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            Funcoes.ExportToExcel(dtg, "", False, False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' The cursor is restored even when the export throws.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Both estorno options share this handler. Unchecking the other option raises its
    ''' CheckStateChanged and runs this handler again with that sender, which rechecks
    ''' btnSomenteDivergenciaEstorno and clears the grids again.
    ''' </summary>
    Private Sub OptDataDeEmissaoEstorno_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptDataDeEmissaoEstorno.CheckStateChanged, OptDataDeEntradaEstorno.CheckStateChanged

        btnSomenteDivergenciaEstorno.Checked = False
        btnNfeDevolucaoICMSST_EmissaoPropria.Checked = False
        btnGFE_ICMSSTvsXML.Checked = False

        If sender.name = "OptDataDeEmissaoEstorno" Then
            btnSomenteDivergenciaEstorno.Checked = True
            If OptDataDeEmissaoEstorno.Checked Then OptDataDeEntradaEstorno.Checked = False
        End If

        If sender.name = "OptDataDeEntradaEstorno" Then
            btnSomenteDivergenciaEstorno.Checked = True
            If OptDataDeEntradaEstorno.Checked Then OptDataDeEmissaoEstorno.Checked = False
        End If


        ' Column sets differ between report types, so both grids are emptied rather than left
        ' showing results for another filter.
        dtg.Columns.Clear()
        dtg2.Columns.Clear()

        If sender.name = "OptICMSST_DataEmissao_EmissaoPropria" Then
            btnNfeDevolucaoICMSST_EmissaoPropria.Checked = True
            If OptICMSST_DataEmissao_EmissaoPropria.Checked Then OptICMSST_DataEntrada_EmissaoPropria.Checked = False
        End If

        If sender.name = "OptICMSST_DataEntrada_EmissaoPropria" Then
            btnNfeDevolucaoICMSST_EmissaoPropria.Checked = True
            If OptICMSST_DataEntrada_EmissaoPropria.Checked Then OptICMSST_DataEmissao_EmissaoPropria.Checked = False
        End If

    End Sub
End Class
