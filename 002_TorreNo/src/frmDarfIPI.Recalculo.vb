' Recalculates and displays the IPI payment slip for the month chosen in dtpCompetencia. The
' refresh handler gets the IPI balance from ApuracaoICMS and fills the value, period-end and
' due-date labels. It then calls RecalculaDARFIPI, which adds the previous month's E520 balance
' and, for small totals, stores the sum in E520 for the current month. Changes to the value, dates
' or revenue code trigger EdicaoCamposIPI_Click, which rebuilds the barcode blocks from those
' labels.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class frmDarfIPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the Feriados helper reports Data as a holiday.
    ''' </summary>
    Private Function VerificaFeriados(ByVal CaixaEntrada As String, ByVal Data As String) As Boolean
        Dim Resultado As Boolean = False
        Dim Feriados As New Feriados(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
        Feriados.Data = Data
        If Feriados.VerificaFeriados = True Then
            Resultado = True
        End If
        Return Resultado
    End Function

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim Competencia As String

        ' These are reset before the value label changes, because the TextChanged handler
        ' generates a barcode only while both interest and fine are zero.
        txtValorJurosIPI.Text = "0,00"
        txtValorMultaIPI.Text = "0,00"

        Dim ApuracaoICMS As New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)
        ApuracaoICMS.CalcularE510(dtpCompetencia.Value.Month.ToString("00"), dtpCompetencia.Value.Year.ToString("0000"), OperacaoProibida)
        lblValorIPI.Text = Format(Funcoes.MyVal(ApuracaoICMS.VL_SD_IPI), "###,###,##0.00")

        ' The credit-balance notice appears only while the IPI value is "0,00".
        If lblValorIPI.Text = "0,00" Then
            ' The empty check runs before the numeric comparison below, which converts the string
            ' implicitly.
            If ApuracaoICMS.VL_SC_IPI <> "" Then
                If ApuracaoICMS.VL_SC_IPI > 0 Then
                    MsgBox("Há Saldo Credor no Período! " & dtpCompetencia.Value.Month.ToString("00") & "/" & dtpCompetencia.Value.Year.ToString("0000"), vbInformation, "MENSAGEM")
                End If
            End If
        End If


        ' The last day of the competence month is found as the first of the following month minus
        ' one day, so a February in a leap year gives 29, followed by the competence's MM/yyyy.
        lblCompetenciaIPI.Text = Format(DateAdd(DateInterval.Day, -1, CDate("01/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))), "dd") & "/" & Format(dtpCompetencia.Value, "MM/yyyy")
        ' The due date is looked up for the following month, and for December the year is advanced
        ' by one.
        lblDataVencimentoIPI.Text = RetornaVencimentoIPI(Format(dtpCompetencia.Value.AddMonths(1).Month, "00"), IIf(dtpCompetencia.Value.Month = 12, dtpCompetencia.Value.AddYears(1).Year, Format(dtpCompetencia.Value.Year, "0000")))

        lblValorTotalIPI.Text = Format(Funcoes.MyVal(lblValorIPI.Text), "###,###,##0.00")
        ' Competencia holds the amount as text and goes to a ByRef Decimal parameter, so VB
        ' converts it on the way in and writes the updated sum back as text.
        Competencia = Format(Funcoes.MyVal(lblValorTotalIPI.Text), "###,###,##0.00")
        ' True comes back only when a non-zero total up to 10 was written to E520, so only then is
        ' the label replaced with the summed amount.
        If RecalculaDARFIPI(Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), Competencia, "") = True Then
            lblValorTotalIPI.Text = Format(Funcoes.MyVal(Competencia), "###,###,##0.00")

            txtVL_Juros_mora_Leave(sender, e)

        End If

    End Sub

    ''' <summary>
    ''' Adds the previous period's stored balance to Valor and decides whether the slip can be
    ''' printed. Above 10 printing is enabled and False is returned, and a zero total returns False
    ''' with no message. Otherwise printing is disabled and, unless this is the history server, the
    ''' total is saved as the current period's balance and True is returned. Errors are shown in a
    ''' message box and yield False.
    ''' </summary>
    Public Function RecalculaDARFIPI(ByVal Ano As String, ByVal Mes As String, ByRef Valor As Decimal, ByVal Imposto As String) As Boolean
        Dim Con As OleDbConnection = New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim Ssql As String
        Dim Dr As OleDbDataReader
        Dim Resultado As Boolean = False
        ' ValorSaldo is a form field, so it is reset here and still holds the previous balance
        ' after the call.
        ValorSaldo = 0
        Try
            Con.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            Cmd.Connection = Con
            If Con.State = ConnectionState.Closed Then Con.Open()
            'verifica se há saldo anterior
            Ssql = "Select ISNULL(VL_SLD_PERIODO,0) VL_SLD_PERIODO "
            Ssql += " From E520"
            Ssql += " Where CaixaEntrada  = ?"
            ' OleDb binds ? placeholders by position, so parameters must be added in the order
            ' they appear in Ssql.
            Cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))

            ' January looks back to month 12 of Ano minus one, while any other month looks back
            ' one month in the same year, e.g. Mes 05 queries '04'.
            If Mes = "01" Then
                Ssql += " AND Ano = ?"
                Cmd.Parameters.AddWithValue("@Ano", CStr(Ano - 1))
                Ssql += " AND Mes = '12'"
            Else
                Ssql += " AND Ano = ?"
                Cmd.Parameters.AddWithValue("@Ano", Ano)
                Ssql += " AND Mes = ?"
                Cmd.Parameters.AddWithValue("@Mes", Format(Mes - 1, "00"))
            End If


            Cmd.CommandText = Ssql
            Dr = Cmd.ExecuteReader
            ' When no row is found there is no previous balance, and ValorSaldo stays 0.
            If Dr.Read Then
                ValorSaldo = Dr("VL_SLD_PERIODO").ToString
            End If
            Dr.Close()

            Valor += ValorSaldo
            ' A total of exactly 10 falls into the lower branch, as does a negative total.
            If Valor > 10 Then
                btnImprimir.Enabled = True
            Else
                ' Exit Function returns the default False, and the Finally block still closes the
                ' connection.
                If Valor = 0 Then Exit Function

                btnImprimir.Enabled = False
                MsgBox("Valor da Guia Inferior a R$ 10,00, Não será possivel imprimir a guia do período.", vbInformation, "MENSAGEM")

                If MySettingsEstaServidorHistorico = "S" Then
                    Exit Function
                End If

                Ssql = "Update E520 Set"
                Ssql += " VL_SLD_ANTERIOR = ?,"
                Ssql += " VL_SLD_PERIODO = ?"
                Ssql += " Where CaixaEntradaMatriz = ?"
                Ssql += " AND Ano = ?"
                Ssql += " AND Mes = ?"
                Cmd.CommandText = Ssql
                ' The SELECT's parameters are cleared so the UPDATE's positional placeholders bind
                ' only to the new values.
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@VL_SLD_ANTERIOR", ValorSaldo)
                Cmd.Parameters.AddWithValue("@VL_SLD_PERIODO", Valor)
                ' The period row is matched on the first eight characters of CaixaEntrada.
                Cmd.Parameters.AddWithValue("@CaixaEntradaMatriz", Mid(CaixaEntrada, 1, 8))
                Cmd.Parameters.AddWithValue("@Ano", Ano)
                Cmd.Parameters.AddWithValue("@Mes", Mes)
                Cmd.ExecuteNonQuery()
                Resultado = True
            End If
        Catch x As Exception
            MsgBox(x.ToString, MsgBoxStyle.Critical)
        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try

        Return Resultado
    End Function

    Private Sub BtnVizualizarDarfs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVizualizarDarfs.Click

    End Sub

    ''' <summary>
    ''' Runs on every change to the revenue code or to the value, due-date and competence labels,
    ''' and clears the previous barcode first so old digits never remain.
    ''' </summary>
    Private Sub EdicaoCamposIPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodRecIPI.TextChanged, lblValorIPI.TextChanged, lblDataVencimentoIPI.TextChanged, lblCompetenciaIPI.TextChanged
        txtBloco1IPI.Text = ""
        txtBloco2IPI.Text = ""
        txtBloco3IPI.Text = ""
        txtBloco4IPI.Text = ""
        txtCodigoBarraIPI.Text = ""

        ' A barcode is built only with two valid dates, a positive value and a four-digit numeric
        ' revenue code.
        If (IsDate(lblCompetenciaIPI.Text) And IsDate(lblDataVencimentoIPI.Text) And Funcoes.MyVal(lblValorIPI.Text) > 0 And txtCodRecIPI.Text.Trim.Length = 4 And IsNumeric(txtCodRecIPI.Text.Trim)) = True Then
            Dim CodigoBarra As New CodigoBarraBoletos

            If (Funcoes.MyVal(txtValorMultaIPI.Text) = 0 And Funcoes.MyVal(txtValorJurosIPI.Text) = 0) = True Then
                CodigoBarra.GerarCodigoDARF(CaixaEntrada, lblValorIPI.Text, lblCompetenciaIPI.Text, lblDataVencimentoIPI.Text, txtCodRecIPI.Text)
            End If

            txtBloco1IPI.Text = CodigoBarra.Bloco1
            txtBloco2IPI.Text = CodigoBarra.Bloco2
            txtBloco3IPI.Text = CodigoBarra.Bloco3
            txtBloco4IPI.Text = CodigoBarra.Bloco4

            txtCodigoBarraIPI.Text = CodigoBarra.CodigoBarraLinhaImprimivel
            txtCodigoBarraIPI.Font = New Font("Code 2/5 Interleaved", 42)

        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Opens the online calculation page with the system's default handler for web addresses.
        System.Diagnostics.Process.Start("https://sicalc.receita.economia.gov.br/sicalc/rapido/contribuinte")
    End Sub
End Class
