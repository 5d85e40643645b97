' Handles a CFOP filter check, exports the grid to an .xls file, works out a month's last day,
' toggles the SAT and NFC option groups, checks whether the chosen competence is still open, and
' prints the grid's FCP rows as a Crystal report. The report copies each grid row into a typed
' table, wraps it in a DataSet, fills quoted formula fields, shows it in a modal viewer and then
' disposes of it.
Imports CR = CrystalDecisions.CrystalReports.Engine
Imports TORROREXFuncoes
Imports RaldaTor.ComandosSQLServer
Imports System.Data.SqlClient

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True and warns only when both the CFOP include and CFOP exclude boxes hold non-blank
    ''' text after trimming; otherwise it returns False.
    ''' </summary>
    Private Function FiltroConflitante() As Boolean
        FiltroConflitante = False
        If (txtCFOP.Text.Trim.Length <> 0) And (txtCFOPNao.Text.Trim.Length <> 0) Then
            FiltroConflitante = True
            MsgBox("Filtro de CFOPs São Mutuamente Exclusivos! Escolha Apenas um Filtro de CFOPs para Informar!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If


    End Function


    Private Sub btnGerarPlanilhaExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGerarPlanilhaExcel.Click

        Try
            ' Only a grid with no columns stops here; a grid that has columns but no rows still
            ' goes on to export.
            If dtg.Columns.Count = 0 Then
                MsgBox("Não há registros na GRID a serem exportados", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            Else
                If FolderBrowserDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                ' The name is the chosen folder, CaixaEntrada, the current date as yyyyMMdd and
                ' the button caption, with the extension added later. A caption "FCP RJ/ES"
                ' becomes "FCP_RJES", as spaces turn into underscores and slashes are removed.
                Dim NomeArquivo As String = FolderBrowserDialog1.SelectedPath & "\" & CaixaEntrada & "_" & Format(Now, "yyyyMMdd_") & PegaCaptionBotao.Replace(" ", "_").Replace("\", "").Replace("/", "")
                If FileIO.FileSystem.FileExists(NomeArquivo & ".xls") Then
                    MsgBox(NomeArquivo & ".xls ja existe, e será Substituído.", MsgBoxStyle.Information, "MENSAGEM")
                    ' An existing file of the same name is deleted after the notice, and the
                    ' export waits three seconds before it starts.
                    FileIO.FileSystem.DeleteFile(NomeArquivo & ".xls")
                    System.Threading.Thread.Sleep(3000)
                End If
                Me.Cursor = Cursors.WaitCursor
                ' DoEvents lets the wait cursor be drawn before the export blocks the UI thread;
                ' the Catch block restores the cursor if the export fails.
                Application.DoEvents()
                Funcoes.ExportToExcel(Me.dtg, NomeArquivo & ".xls", False, False)
                Me.Cursor = Cursors.Default
                MsgBox("Planilha salva com sucesso em: " & NomeArquivo & ".xls")
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub



    Function Func_Ultimo_Dia_Mes(ByVal Ano As String, ByVal Mes As String) As Date 'Funcao para localizar o Ultimo Dia do Mês conforme o Mes e o Ano Informado
        ' For Mes "02" in a non-leap year, this gives the first of March, and the next line steps
        ' back to 28 February. Non-numeric Ano or Mes makes CInt throw.
        Func_Ultimo_Dia_Mes = DateAdd("m", 1, DateSerial(CInt(Ano), CInt(Mes), 1)) 'coloca o primeio dia do proximo mes
        Func_Ultimo_Dia_Mes = DateAdd("d", -1, Func_Ultimo_Dia_Mes) 'pega um dia antes do primeiro proximo mes = ultimo dia do mês aberto
    End Function

    Private Sub btnQuebraSeqSPED_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuebraSeqSPED.Click
        ' Checking the button clears the SAT options, and unchecking it sets all of them again.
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

        ' Without a SPED connection string, nothing is checked and OperacaoProibida keeps its
        ' earlier value.
        If Me.ConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        Ano = Format(Me.dtpCompetencia.Value.Year, "0000")
        Mes = Format(Me.dtpCompetencia.Value.Month, "00")

        ' Reset before each lookup, so a block from an earlier month does not stay once an open
        ' month is picked.
        OperacaoProibida = False

        ' The status comes through the centralizer connection, not the SPED one.
        MyP = New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
        Dim Status As String = ""
        Dim TipoOper As String = ""
        Dim Retorno1 As String = ""
        Dim Retorno2 As String = ""
        MyP.RetornarStatusCompetencia(Me.CaixaEntrada, Ano, Mes, Status, TipoOper, Retorno1, Retorno2)
        ' Only TipoOper is read from the outputs. Any value other than "A", including an empty
        ' one, blocks calculation.
        If Not TipoOper = "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub

    Private Sub optNFCQuebraSeq_Click(ByVal sender As Object, ByVal e As EventArgs) Handles optNFCQuebraSeq.Click
        ' Works like the SAT toggle: checking it clears the three NFC options, and unchecking it
        ' sets them all.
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

        For Each myDataRow As DataGridViewRow In dtg.Rows
            With DirectCast(DTDeErrosFCP.NewRow(), Relatorio.FPC_RJRow)
                ' CDate parses the grid text, and the value is stored as dd/MM/yyyy text.
                .DT_DOC = Format(CDate(myDataRow.Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                .TipoEs = myDataRow.Cells("TipoEs").Value.ToString
                .SER = myDataRow.Cells("SER").Value.ToString
                .Especie = myDataRow.Cells("Especie").Value.ToString
                .NUM_DOC = myDataRow.Cells("NUM_DOC").Value.ToString
                ' CDec converts each amount from its text form, so parsing follows the current
                ' culture's number format.
                .VL_ITEM = CDec(myDataRow.Cells("VL_ITEM").Value.ToString)
                .ALIQ_ICMS = CDec(myDataRow.Cells("ALIQ_ICMS").Value.ToString)
                .VL_ICMS = CDec(myDataRow.Cells("VL_ICMS").Value.ToString)
                .VL_BC_ICMS_FCP = CDec(myDataRow.Cells("VL_BC_ICMS_FCP").Value.ToString)
                .ALIQ_ICMS_FCP = CDec(myDataRow.Cells("ALIQ_ICMS_FCP").Value.ToString)
                .VL_ICMS_FCP = CDec(myDataRow.Cells("VL_ICMS_FCP").Value.ToString)
                ' Rows.Add with ItemArray copies the filled values into a new row of the table;
                ' the row built by NewRow is not added itself.
                DTDeErrosFCP.Rows.Add(.ItemArray())
            End With
        Next

        Try
            Dim MyDS As New DataSet
            MyDS.Tables.Add(DTDeErrosFCP)

            Dim Relatorio As New rpt_FCP_RJ
            Relatorio.SetDataSource(MyDS)
            ' Formula texts are wrapped in single quotes so that the report reads them as string
            ' literals.
            Relatorio.DataDefinition.FormulaFields("Title").Text = "'19 - FCP Sobre ICMS Normal'"
            If DTDeErrosFCP.Rows.Count = 0 Then
                Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            ' Apostrophes are removed from the name so they cannot end the quoted literal early.
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Me.CaixaEntrada & " (" & Me.NomeCaixaEntrada.Replace("'", "") & ") '"
            Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(Me.dtpCompetencia.Value.Month, "00") & "/" & Format(Me.dtpCompetencia.Value.Year, "0000") & "'"
            ' "E" gives Crédito/C; any other value gives Débito/D.
            If TipoEs = "E" Then
                Relatorio.DataDefinition.FormulaFields("SubTitle").Text = "'Crédito'"
                Relatorio.DataDefinition.FormulaFields("TipoEs").Text = "'C'"
            Else
                Relatorio.DataDefinition.FormulaFields("SubTitle").Text = "'Débito'"
                Relatorio.DataDefinition.FormulaFields("TipoEs").Text = "'D'"
            End If
            Dim TelaRelatorio = New rptViewer
            TelaRelatorio.rptDocument = Relatorio
            ' The viewer is modal, so the report is only closed and disposed after the user closes
            ' the window.
            TelaRelatorio.ShowDialog()
            TelaRelatorio.Dispose()
            Relatorio.Close()
            Relatorio.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "MENSGAGEM")
        End Try

    End Sub



End Class
