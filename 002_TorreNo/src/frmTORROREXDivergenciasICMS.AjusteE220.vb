' Builds the call to a stored procedure that lists interstate entry invoices, saves an E220
' adjustment record (described as "Devolução de Venda ST") with one E240 item per selected grid
' row, rebuilds E116 records from two E111 sources, and opens a CFOP dialog. GravarE220 sums
' ValorAjuste over the selected rows of dtg and calls InsereAjusteE220 only when that sum is
' positive. InsereAjusteE220 writes each row's item first, then creates or updates the E220
' header. Month and year always come from dtpCompetencia.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Drawing.Printing
Imports TORROREXFuncoes
Imports VALDANO
Imports System.text


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Text arguments are quoted with Funcoes.aspas and numeric ones go through Val, so a
    ''' non-numeric ANO or MES becomes 0. Any error is rethrown as a new exception whose message is
    ''' prefixed with "Mensagem: ".
    ''' </summary>
    Public Function MontaSQLInterestaduaisUso3_4_7_A(ByVal CaixaEntrada As String, ByVal ANO As String, ByVal MES As String, ByVal COD_MOD As String, ByVal UF As String, ByVal txtNroNF As String) As String
        Dim SQL As String = ""
        Try
            SQL = "EXEC PrTORROREXDivergNFEEntrada_7_A "
            SQL += " @TipoRelatorio = '7',"
            SQL += (" @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ",")
            SQL += (" @Ano = " & Val(ANO) & ",")
            SQL += (" @Mes = " & Val(MES) & ",")
            SQL += (" @COD_MOD = " & Funcoes.aspas(COD_MOD) & ",")
            SQL += (" @UF = " & Funcoes.aspas(UF))
            ' @NUM_DOC is added only when the text parses to a nonzero number: "123" appends ",
            ' @NUM_DOC = 123", while "" or "abc" leaves it out.
            If Val(txtNroNF) <> 0 Then SQL += (" , @NUM_DOC = " & Val(txtNroNF))
            SQL += (" , @Status = " & Funcoes.aspas("C"))
            Return SQL
        Catch ex As Exception
            Throw New Exception("Mensagem: " & ex.Message)
        End Try
    End Function
    Private Sub InsereAjusteE220(ByVal valorAjuste As Decimal)
        Dim objE220 As New E220(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim COD_AJ_APUR As String = "SP120799"
        objE220.REG = "E220"
        objE220.MES = dtpCompetencia.Value.Month
        objE220.ANO = dtpCompetencia.Value.Year
        ' Mid takes the first two characters of the fixed code, so UF is "SP".
        objE220.UF = Mid(COD_AJ_APUR, 1, 2)
        objE220.COD_AJ_APUR = COD_AJ_APUR
        objE220.DESCR_COMPL_AJ = "Devolução de Venda ST"
        ' The total passed in is kept only when a new E220 is inserted. An existing E220 gets the
        ' summed E240 total instead.
        objE220.VL_AJ_APUR = valorAjuste

        ' A single E220 object is reused: its item fields are overwritten for each row before that
        ' row's delete and insert. A failed insert shows a message, but the loop goes on.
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
            ' CDate parses the cell text using the current culture. A bad date throws; the
            ' exception reaches GravarE220's handler because this method has no Try of its own.
            objE220.DT_DOC = Format(CDate(row.Cells("DT_DOC").Value.ToString().Trim()), "dd/MM/yyyy")
            objE220.VL_AJ_ITEM = row.Cells("ValorAjuste").Value.ToString().Trim()
            ' For each row, ExcluirRegistroE240 runs before IncluirRegistroE240, both using that
            ' row's fields.
            objE220.ExcluirRegistroE240()
            If objE220.IncluirRegistroE240() = False Then MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Next

        If objE220.SelectRegistroE220() = True Then
            objE220.VL_AJ_APUR = objE220.TotalValorAjusteE240()
            ' On failure, Exit Sub skips the success message.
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
            If dtg.SelectedRows.Count > 0 Then
                For Each row As DataGridViewRow In dtg.SelectedRows
                    ' Rows with a DBNull ValorAjuste are skipped. Positive and negative values
                    ' offset each other, so 10 and -10 total 0 and nothing is saved.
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
    Public Sub GeraGuiaRecolhimentoTotalAjusteDiferencialAliquotaFCPRJ()
        Dim objFeriado As New Feriados(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
        Try
            Dim objE111 As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            objE111.MES = Format(dtpCompetencia.Value.Month, "00")
            objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
            ' The due date is the CX_Data_Vencimento day in the month after the competence month.
            ' For example, a March competence with day 10 gives "10/04/" plus the year, which
            ' RetornaVencimentoUtil then adjusts.
            objE111.DT_VCTO = objFeriado.RetornaVencimentoUtil(CDate(CX_Data_Vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy")))
            objE111.ReconstituiRegistroE116OrigemTela53e54()

            ' A second E111 is built with the same month, year and due date for the second
            ' reconstitution call.
            Dim objE111_52 As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            objE111_52.MES = Format(dtpCompetencia.Value.Month, "00")
            objE111_52.ANO = Format(dtpCompetencia.Value.Year, "0000")
            objE111_52.DT_VCTO = objFeriado.RetornaVencimentoUtil(CDate(CX_Data_Vencimento & "/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy")))
            objE111_52.ReconstituiRegistroE116OrigemTela52()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try
    End Sub
    Private Sub btnFECP_CFOP_Click(sender As Object, e As EventArgs) Handles btnFECP_CFOP.Click
        ' ShowDialog blocks until the CFOP form is closed.
        Dim frm As New frmRFDFECP_CFOP()
        frm.ShowDialog()
    End Sub
End Class
