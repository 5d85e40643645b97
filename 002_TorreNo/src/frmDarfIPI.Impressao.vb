' Builds and prints the IPI DARF slip for the chosen month. On load it runs the ApuracaoICMS E510
' calculation to get the IPI payable, loads the customer's name and phone, and fills the
' competence and due-date labels. Editing interest or fine recomputes the total. Printing copies
' the labels into a one-row report table, shows the report modally and, when TSPED is "S", records
' the delivery with or without the error text.
Imports TORROREXFuncoes
Partial Public Class frmDarfIPI
    Inherits System.Windows.Forms.Form

    Private Sub frmDARFIPI_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Parsing "MM/yyyy" gives the first day of the current month under the culture in use.
        dtpCompetencia.Value = CDate(Format(Now, "MM/yyyy"))

        Dim Reg As New CadProd()

        ' With no record for CaixaEntrada, loading stops here, leaving only the competence date
        ' set.
        If Reg.SelectRegistro(CaixaEntrada) = False Then
            Exit Sub
        Else

        End If

        Dim Apur1 As New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)
        Apur1.CalcularE510(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida)

        ' The payable is VL_CRED_IPI plus VL_OC_IPI, formatted with two decimals.
        lblValorIPI.Text = Format(Funcoes.MyVal(Apur1.VL_CRED_IPI) + Funcoes.MyVal(Apur1.VL_OC_IPI), "###,###,##0.00")

        ' The text is compared as formatted, so this match relies on a comma decimal separator. A
        ' zero payable only warns when VL_SC_IPI is non-empty and positive.
        If lblValorIPI.Text = "0,00" Then
            If Not Apur1.VL_SC_IPI = "" Then
                If Apur1.VL_SC_IPI > 0 Then
                    MsgBox("Há Saldo Credor no Período! " & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000"), MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If
        End If

        ' This is the last day of the current month: in March, Now.AddMonths(1) gives
        ' "01/04/yyyy", and one day back gives 31. In December, the next month rolls into the new
        ' year, giving 31.
        lblCompetenciaIPI.Text = Format(DateAdd(DateInterval.Day, -1, CDate("01/" & Format(Now.AddMonths(1), "MM/yyyy"))), "dd") & "/" & _
                                 Format(Now, "MM/yyyy")

        ' The due month is the month after the competence. For competence 12, AddMonths(1).Month
        ' is 1 and the year is advanced by one.
        lblDataVencimentoIPI.Text = RetornaVencimentoIPI(Format(dtpCompetencia.Value.AddMonths(1).Month, "00"), IIf(dtpCompetencia.Value.Month = 12, dtpCompetencia.Value.AddYears(1).Year, Format(dtpCompetencia.Value.Year, "0000")))

        ''Dados do Cliente

        CaixaEntradaNome = Reg.Nome
        CaixaEntradaFone = Reg.Telefone.Trim

        ' The name is cut to its first 29 characters before the phone is appended.
        lblNomeTelefoneIPI.Text = Mid(CaixaEntradaNome, 1, 29) & " / " & CaixaEntradaFone

        lblCPFCNPJIPI.Text = CaixaEntrada

        txtCodRecIPI.Text = "5123"
        lblValorTotalIPI.Text = Format(Funcoes.MyVal(lblValorIPI.Text), "###,###,##0.00")

        Dim ValorTotal As String
        ValorTotal = Format(Funcoes.MyVal(lblValorTotalIPI.Text), "###,###,##0.00")
        ' When RecalculaDARFIPI returns True, ValorTotal is reformatted into the total label. The
        ' leave handler then rebuilds the total from the IPI value plus interest and fine.
        If RecalculaDARFIPI(Format(dtpCompetencia.Value.Year, "0000"),
                        Format(dtpCompetencia.Value.Month, "00"), ValorTotal, "") Then

            lblValorTotalIPI.Text = Format(Funcoes.MyVal(ValorTotal), "###,###,##0.00")
            txtVL_Juros_mora_Leave(sender, e)
        End If

        ' The button is shown only to internal homologation users.
        BtnVizualizarDarfs.Visible = False
        If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) = True Then

            BtnVizualizarDarfs.Visible = True
        End If
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtVL_Juros_mora_Leave(sender As Object, e As EventArgs) Handles txtValorMulta.Leave, txtValorJuros.Leave
        ' Reformatting keeps both fields in a two-decimal form that CDec can parse at print time.
        txtValorJurosIPI.Text = Format(Funcoes.MyVal(txtValorJurosIPI.Text), "###,###,##0.00")
        txtValorMultaIPI.Text = Format(Funcoes.MyVal(txtValorMultaIPI.Text), "###,###,##0.00")

        lblValorTotalIPI.Text = Format(Funcoes.MyVal(lblValorIPI.Text) + Funcoes.MyVal(txtValorJurosIPI.Text) + Funcoes.MyVal(txtValorMultaIPI.Text), "###,###,##0.00")

    End Sub


    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click

        Try
            Dim p As New Relatorio.GAREICMSDataTable
            p.Namespace = "DarfIPI"

            Dim Linha As Relatorio.GAREICMSRow = CType(p.NewRow, Relatorio.GAREICMSRow)

            With Linha

                .RazaoSocial = lblNomeTelefoneIPI.Text
                .DataVencimento = lblDataVencimentoIPI.Text
                .CNPJ = CaixaEntrada
                .CodReceita = txtCodRecIPI.Text
                .DataReferencia = lblCompetenciaIPI.Text
                .Observacoes = txtOberservacoesIPI.Text
                ' CDec parses the grouped, two-decimal label texts under the current culture.
                .ValorReceita = CDec(lblValorIPI.Text)
                .ValorJuroMora = CDec(txtValorJurosIPI.Text)
                .ValorMultaMora = CDec(txtValorMultaIPI.Text)
                .ValorTotal = CDec(lblValorTotalIPI.Text)

                Dim Boleto As New CodigoBarraBoletos

                ' A DARF barcode is generated only when both fine and interest are zero. Otherwise
                ' the Bloco and barcode fields are copied from a CodigoBarraBoletos whose
                ' generator was not called.
                If Funcoes.MyVal(CStr(.ValorMultaMora)) = 0 And Funcoes.MyVal(CStr(.ValorJuroMora)) = 0 Then
                    Boleto.GerarCodigoDARF(CaixaEntrada, CStr(.ValorReceita), .DataReferencia, .DataVencimento, .CodReceita)
                End If

                .Bloco1 = Boleto.Bloco1
                .Bloco2 = Boleto.Bloco2
                .Bloco3 = Boleto.Bloco3
                .Bloco4 = Boleto.Bloco4
                .CodigoBarraLinhaDigitavel = Boleto.CodigoBarraLinhaDigitavel
                .CodigoBarraImprimivel = Boleto.CodigoBarraLinhaImprimivel

            End With

            p.Rows.Add(Linha)


            Dim ds As New DataSet

            ds.Tables.Add(p)

            ' The viewer is modal, so the report is disposed only after the user closes it.
            Dim rptApuracao As New rpt_DARFPisCofins
            rptApuracao.SetDataSource(ds)
            Dim frm As New rptViewer
            frm.rptDocument = rptApuracao
            frm.ShowDialog()
            frm.Dispose()
            rptApuracao.Dispose()

            ' The delivery is recorded under "DFPC" with empty error text. The catch branch
            ' records the same entry with ex.ToString.
            If TSPED = "S" Then
                Dim obj As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                obj.ProcessarMaloteEntrega(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), "DFPC", "", MySettingsUsuarioLogin)

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")


            If TSPED = "S" Then
                Dim obj As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
                obj.ProcessarMaloteEntrega(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), "DFPC", ex.ToString, MySettingsUsuarioLogin)

            End If


        End Try

    End Sub

    ''' <summary>
    ''' The due date starts on the 25th and walks backward to a business day. Sunday moves back two
    ''' days to Friday, and Saturday moves back one. A holiday, per VerificaFeriados, moves back one
    ''' day and is re-checked. For example, a Sunday 25th becomes Friday 23rd, and if that is a
    ''' holiday, Thursday 22nd.
    ''' </summary>
    Private Function RetornaVencimentoIPI(Mes As String, Ano As String) As Date
        Dim DataVencimento As Date

        DataVencimento = DateSerial(CInt(Ano), CInt(Mes), 25)

        Do
            If DataVencimento.DayOfWeek = DayOfWeek.Sunday Then
                DataVencimento = DateAdd(DateInterval.Day, -2, DataVencimento)
            ElseIf DataVencimento.DayOfWeek = DayOfWeek.Saturday Then
                DataVencimento = DateAdd(DateInterval.Day, -1, DataVencimento)
            ElseIf VerificaFeriados(CaixaEntrada, CStr(DataVencimento)) = True Then
                DataVencimento = DateAdd(DateInterval.Day, -1, DataVencimento)
            Else
                Exit Do
            End If

        Loop
        RetornaVencimentoIPI = DataVencimento
    End Function

End Class
