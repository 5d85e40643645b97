' Builds an ICMS divergence view for the selected competence month. GerarMapaContabilRJ runs a
' stored procedure through the form's shared OleDb connection and command, binds the result to the
' grid dtg and formats it. RelInconistenciasGIA then reads whatever rows the grid currently holds,
' copies them into a typed report table and shows a Crystal report in a modal viewer. The report
' therefore depends on the grid having been filled first; with an empty grid it still opens,
' showing a no-data message. Both methods show errors in message boxes instead of throwing them to
' the caller.
Imports TORROREXFuncoes

Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports CrystalDecisions.Windows
Imports CrystalDecisions.Windows.Forms


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each grid row becomes one InconsistenciasGIA row: text cells are trimmed, and dates and
    ''' amounts are converted with CDate and CDec under the current culture. A blank or non-numeric
    ''' cell makes a conversion throw, which lands in the Catch and abandons the whole report.
    ''' </summary>
    Public Sub RelInconistenciasGIA()

        ' Both parts are zero-padded, so month 3 becomes "03" and the Competencia formula reads
        ' like "03/" followed by the four-digit year.
        Dim MesDescricao As String = Format(dtpCompetencia.Value.Month, "00")
        Dim AnoDescricao As String = Format(dtpCompetencia.Value.Year, "0000")

        Try
            Dim ds As DataSet
            Dim dr As Relatorio.InconsistenciasGIARow
            Dim rpt As rpt_InconsistenciasGIA_LancCFOPs

            Dim dtLanc As New Relatorio.InconsistenciasGIADataTable
            dtLanc.Namespace = "InconsistenciasGIALancamentosCFOP"

            For Rows = 0 To dtg.Rows.Count - 1

                dr = dtLanc.NewRow

                With dr

                    .DT_DOC = CDate(dtg.Rows(Rows).Cells("DT_DOC").Value.ToString.Trim)
                    .COD_MOD = dtg.Rows(Rows).Cells("COD_MOD").Value.ToString.Trim
                    .COD_SIT = dtg.Rows(Rows).Cells("COD_SIT").Value.ToString.Trim
                    .NUM_DOC = dtg.Rows(Rows).Cells("NUM_DOC").Value.ToString.Trim
                    .COD_PART = dtg.Rows(Rows).Cells("COD_PART").Value.ToString.Trim
                    .R150_PART_NOME = dtg.Rows(Rows).Cells("R150_PART_NOME").Value.ToString.Trim
                    .CST_ICMS = dtg.Rows(Rows).Cells("CST_ICMS").Value.ToString.Trim
                    .CFOP = dtg.Rows(Rows).Cells("CFOP").Value.ToString.Trim
                    .UF = dtg.Rows(Rows).Cells("UF").Value.ToString.Trim
                    .Aliquota = CDec(dtg.Rows(Rows).Cells("Aliquota").Value.ToString.Trim)
                    .Produto = dtg.Rows(Rows).Cells("Produto").Value.ToString.Trim
                    .Descricao = dtg.Rows(Rows).Cells("Descricao").Value.ToString.Trim
                    .ValorContabil = CDec(dtg.Rows(Rows).Cells("ValorContabil").Value.ToString.Trim)
                    .ValorBase = CDec(dtg.Rows(Rows).Cells("ValorBase").Value.ToString.Trim)
                    .ValorImposto = CDec(dtg.Rows(Rows).Cells("ValorImposto").Value.ToString.Trim)
                    .ValorIsento = CDec(dtg.Rows(Rows).Cells("ValorIsento").Value.ToString.Trim)
                    .ValorOutras = CDec(dtg.Rows(Rows).Cells("ValorOutras").Value.ToString.Trim)
                    .ValorST = CDec(dtg.Rows(Rows).Cells("ValorST").Value.ToString.Trim)
                    .ValorDesconto = CDec(dtg.Rows(Rows).Cells("ValorDesconto").Value.ToString.Trim)
                    .ValorIPI = CDec(dtg.Rows(Rows).Cells("ValorIPI").Value.ToString.Trim)
                    .ValorIPIDevolucao = CDec(dtg.Rows(Rows).Cells("ValorIPIDevolucao").Value.ToString.Trim)
                    .ValorCanceladas = CDec(dtg.Rows(Rows).Cells("ValorCanceladas").Value.ToString.Trim)
                    ' This cell is read by its accented column name "Diferença", unlike the field
                    ' it fills.
                    .Diferenca = CDec(dtg.Rows(Rows).Cells("Diferença").Value.ToString.Trim)

                End With

                dtLanc.Rows.Add(dr)

            Next

            ds = New DataSet
            ds.Tables.Add(dtLanc)

            rpt = New rpt_InconsistenciasGIA_LancCFOPs
            rpt.SetDataSource(ds)

            ' Formula text is a Crystal string literal wrapped in single quotes, so quotes are
            ' stripped from the inbox name to keep it from ending the literal early.
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Me.NomeCaixaEntrada.Replace("'", "") & " (" & Me.CaixaEntrada & ") '"
            rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & MesDescricao & "/" & AnoDescricao & "'"
            rpt.DataDefinition.FormulaFields("Title").Text = "'23 - GIA - Relatório de Inconsistências (Lançamentos de CFOPs)'"

            ' SubMensagem is set only when there are no rows; otherwise the report keeps its own
            ' value for that formula.
            If dtLanc.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            ' ShowDialog blocks until the user closes the viewer.
            Dim status_Rel As New rptViewer
            status_Rel.rptDocument = rpt
            status_Rel.ShowDialog()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when the procedure yields at least one row; on no rows or any error the
    ''' function keeps its default False.
    ''' </summary>
    Public Function GerarMapaContabilRJ() As Boolean

        Dim SQL As String = ""
        Dim where As String = ""
        Dim OrderBy As String = ""

        Try

            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()

            ' Closing first is needed because an OleDbConnection's connection string cannot be
            ' changed while it is open.
            If DB.State = ConnectionState.Open Then DB.Close()

            DB.ConnectionString = Me.ConnectionStringSPED
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "EXEC PrSPEDIntFiscal "

            ' CaixaEntrada is passed as a positional ? parameter, since OleDb matches parameters
            ' by order, not name; Nothing is sent as an empty string. Year and month are built
            ' into the SQL text through Funcoes.aspas.
            SQL += "@CaixaEntrada=?,"

            SQL += "@Ano=" & Funcoes.aspas(dtpCompetencia.Value.Year) & ","

            SQL += "@Mes=" & Funcoes.aspas(Format(Val(dtpCompetencia.Value.Month), "00")) & ","

            SQL += "@Sistema='E'"

            SQL += ", @SPED = 'N'"

            ' A timeout of 0 makes the command wait indefinitely for the procedure.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))

            Dim ds As New DataSet
            ds.Tables.Clear()

            Dim myAdapter = New OleDb.OleDbDataAdapter
            ' The form's dtAdapter runs the shared cmd and fills table "Tabela", which the grid
            ' then binds to through DataMember.
            Me.dtAdapter.SelectCommand = Me.cmd
            Me.dtAdapter.Fill(ds, "Tabela")

            Me.dtg.DataSource = ds
            Me.dtg.DataMember = "Tabela"

            ' Tables(0) is "Tabela" because ds was created empty; on no rows the grid stays bound
            ' to the empty table.
            If ds.Tables(0).Rows.Count = 0 Then

                MsgBox("Nenhum movimento encontrado na competência selecionada!", MsgBoxStyle.Critical, "MENSAGEM")

                Me.Cursor = Cursors.Default : Application.DoEvents()

                Exit Function

            Else

                FormataDataGridMapaResumoRj()
                GerarMapaContabilRJ = True

            End If

            Me.Cursor = Cursors.Default : Application.DoEvents()

        Catch ex As OleDb.OleDbException

            Me.Cursor = Cursors.Default
            MsgBox("Aviso do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception

            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            ' This runs on every path, including the early Exit Function, so the next call starts
            ' with a closed connection and no leftover parameters.
            If cmd IsNot Nothing Then cmd.Parameters.Clear()

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Function


End Class
