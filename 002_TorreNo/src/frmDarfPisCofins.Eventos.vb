''' <summary>
''' The DARF of PIS and COFINS of the company (the inbox's root, CaixaEntradaMatriz) for the month
''' chosen: the contribution to pay of M200 (PIS) and M600 (COFINS), plus the balance left from the
''' month before (RecalculaDARF), due on the 25th of the next month (earlier when that is not a
''' working day); the bar code is built when there is no fine or interest.
''' </summary>
Partial Public Class frmDarfPisCofins

    Private Sub frmDarfPisCofins_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        dtpCompetencia.Value = CDate(Format(Now, "MM/yyyy"))

        Dim Reg As New CadProd()
        If Reg.SelectRegistro(CaixaEntrada) = False Then Exit Sub
        CaixaEntradaNome = Reg.Nome
        CaixaEntradaFone = Reg.Telefone.Trim
        lblNomeTelefonePIS.Text = Mid(CaixaEntradaNome, 1, 29) & " / " & CaixaEntradaFone
        lblNomeTelefoneCOFINS.Text = lblNomeTelefonePIS.Text
        lblCPFCNPJPIS.Text = CaixaEntrada
        lblCPFCNPJCOFINS.Text = CaixaEntrada

        ' The revenue codes of the non-cumulative regime, or of the cumulative one (CodIncTrib "2").
        If CodReceitaPIS.Trim = "" Then CodReceitaPIS = If(Reg.CodIncTrib.Trim = "2", "8109", "6912")
        If CodReceitaCOFINS.Trim = "" Then CodReceitaCOFINS = If(Reg.CodIncTrib.Trim = "2", "2172", "5856")
        lblCodReceitaPIS.Text = CodReceitaPIS
        lblCodReceitaCOFINS.Text = CodReceitaCOFINS

        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        txtValorJurosPIS.Text = "0,00" : txtValorMultaPIS.Text = "0,00"
        txtValorJurosCOFINS.Text = "0,00" : txtValorMultaCOFINS.Text = "0,00"

        ValorPIS = ContribuicaoARecolher("M200", Ano, Mes)
        ValorCOFINS = ContribuicaoARecolher("M600", Ano, Mes)

        ' The period is the last day of the month chosen; the due date falls in the next month.
        lblCompetenciaPIS.Text = Format(DateAdd(DateInterval.Day, -1, dtpCompetencia.Value.AddMonths(1)), "dd/MM/yyyy")
        lblCompetenciaCOFINS.Text = lblCompetenciaPIS.Text
        DataVencimento = Format(RetornaVencimento(dtpCompetencia.Value.AddMonths(1)), "dd/MM/yyyy")
        lblDataVencimentoPIS.Text = DataVencimento
        lblDataVencimentoCOFINS.Text = DataVencimento

        Dim Valor As Decimal = ValorPIS
        RecalculaDARF(Ano, Mes, Valor, "PIS")
        lblValorPis.Text = Format(Valor, "###,###,##0.00")
        Valor = ValorCOFINS
        RecalculaDARF(Ano, Mes, Valor, "COFINS")
        lblValorCofins.Text = Format(Valor, "###,###,##0.00")

        txtValorPIS_Leave(sender, e)
        txtValorCOFINS_Leave(sender, e)
    End Sub

    ''' <summary>VL_TOT_CONT_REC of the company's M200 or M600 row of the month; 0 when there is none or the base fails.</summary>
    Private Function ContribuicaoARecolher(ByVal Tabela As String, ByVal Ano As String, ByVal Mes As String) As Decimal
        Dim bd As New OleDb.OleDbConnection(MySettingsConnectionStringCENTRALIZADOR)
        Try
            Dim Cmd As New OleDb.OleDbCommand("SELECT ISNULL(VL_TOT_CONT_REC, 0) FROM " & Tabela & " (NOLOCK) WHERE CaixaEntradaMatriz = ? AND Ano = ? AND Mes = ?", bd)
            Cmd.Parameters.AddWithValue("@CaixaEntradaMatriz", Mid(CaixaEntrada, 1, 8))
            Cmd.Parameters.AddWithValue("@Ano", CInt(Ano).ToString)
            Cmd.Parameters.AddWithValue("@Mes", Mes)
            bd.Open()
            Dim Valor As Object = Cmd.ExecuteScalar
            If Valor Is Nothing OrElse IsDBNull(Valor) Then Return 0D
            Return CDec(Valor)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return 0D
        Finally
            If bd.State = ConnectionState.Open Then bd.Close()
        End Try
    End Function

    ''' <summary>The 25th of the due month, moved back over weekends and holidays.</summary>
    Private Function RetornaVencimento(ByVal MesVencimento As Date) As Date
        Dim Vencimento As Date = DateSerial(MesVencimento.Year, MesVencimento.Month, 25)
        Do
            If Vencimento.DayOfWeek = DayOfWeek.Sunday Then
                Vencimento = Vencimento.AddDays(-2)
            ElseIf Vencimento.DayOfWeek = DayOfWeek.Saturday Then
                Vencimento = Vencimento.AddDays(-1)
            ElseIf Feriado(Vencimento) Then
                Vencimento = Vencimento.AddDays(-1)
            Else
                Return Vencimento
            End If
        Loop
    End Function

    Private Function Feriado(ByVal Data As Date) As Boolean
        Try
            Dim Feriados As New Feriados(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
            Feriados.Data = CStr(Data)
            Return Feriados.VerificaFeriados
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Total = principal + interest + fine; the bar code follows (none with fine or interest).</summary>
    Private Sub txtValorPIS_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtValorJurosPIS.Leave, txtValorMultaPIS.Leave
        txtValorJurosPIS.Text = Format(Funcoes.MyVal(txtValorJurosPIS.Text), "###,###,##0.00")
        txtValorMultaPIS.Text = Format(Funcoes.MyVal(txtValorMultaPIS.Text), "###,###,##0.00")
        lblValorTotalPis.Text = Format(Funcoes.MyVal(lblValorPis.Text) + Funcoes.MyVal(txtValorJurosPIS.Text) + Funcoes.MyVal(txtValorMultaPIS.Text), "###,###,##0.00")
        EdicaoCamposPIS_Click(sender, e)
    End Sub

    Private Sub txtValorCOFINS_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtValorJurosCOFINS.Leave, txtValorMultaCOFINS.Leave
        txtValorJurosCOFINS.Text = Format(Funcoes.MyVal(txtValorJurosCOFINS.Text), "###,###,##0.00")
        txtValorMultaCOFINS.Text = Format(Funcoes.MyVal(txtValorMultaCOFINS.Text), "###,###,##0.00")
        lblValorTotalCOFINS.Text = Format(Funcoes.MyVal(lblValorCofins.Text) + Funcoes.MyVal(txtValorJurosCOFINS.Text) + Funcoes.MyVal(txtValorMultaCOFINS.Text), "###,###,##0.00")
        EdicaoCamposCOFINS_Click(sender, e)
    End Sub

    ''' <summary>Prints the two slips (PIS, then COFINS) and records the delivery in the malote ("DFPC").</summary>
    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImprimir.Click
        Try
            Dim Guias As New Relatorio.GAREICMSDataTable
            Guias.Namespace = "DarfPisCofins"
            Guias.Rows.Add(Guia(Guias, lblCodReceitaPIS.Text, lblCompetenciaPIS.Text, lblDataVencimentoPIS.Text, txtOberservacoesPis.Text,
                                lblValorPis.Text, txtValorJurosPIS.Text, txtValorMultaPIS.Text, lblValorTotalPis.Text))
            Guias.Rows.Add(Guia(Guias, lblCodReceitaCOFINS.Text, lblCompetenciaCOFINS.Text, lblDataVencimentoCOFINS.Text, txtOberservacoesCofins.Text,
                                lblValorCofins.Text, txtValorJurosCOFINS.Text, txtValorMultaCOFINS.Text, lblValorTotalCOFINS.Text))
            Dim ds As New DataSet
            ds.Tables.Add(Guias)
            Dim Rpt As New rpt_DARFPisCofins
            Rpt.SetDataSource(ds)
            Dim frm As New rptViewer
            frm.rptDocument = Rpt
            frm.ShowDialog()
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

    ''' <summary>One slip's row, with its bar code when there is no fine or interest.</summary>
    Public Function Guia(ByVal Guias As Relatorio.GAREICMSDataTable, ByVal CodReceita As String, ByVal Periodo As String, ByVal Vencimento As String, ByVal Observacoes As String,
                         ByVal Valor As String, ByVal Juros As String, ByVal Multa As String, ByVal Total As String) As Relatorio.GAREICMSRow
        Dim Linha As Relatorio.GAREICMSRow = CType(Guias.NewRow, Relatorio.GAREICMSRow)
        Linha.RazaoSocial = lblNomeTelefonePIS.Text
        Linha.DataVencimento = Vencimento
        Linha.CNPJ = CaixaEntrada
        Linha.CodReceita = CodReceita
        Linha.DataReferencia = Periodo
        Linha.Observacoes = Observacoes
        Linha.ValorReceita = Funcoes.MyVal(Valor)
        Linha.ValorJuroMora = Funcoes.MyVal(Juros)
        Linha.ValorMultaMora = Funcoes.MyVal(Multa)
        Linha.ValorTotal = Funcoes.MyVal(Total)
        Dim Boleto As New CodigoBarraBoletos
        If Linha.ValorMultaMora = 0 And Linha.ValorJuroMora = 0 Then
            Boleto.GerarCodigoDARF(CaixaEntrada, Valor, Periodo, Vencimento, CodReceita)
        End If
        Linha.Bloco1 = Boleto.Bloco1
        Linha.Bloco2 = Boleto.Bloco2
        Linha.Bloco3 = Boleto.Bloco3
        Linha.Bloco4 = Boleto.Bloco4
        Linha.CodigoBarraLinhaDigitavel = Boleto.CodigoBarraLinhaDigitavel
        Linha.CodigoBarraImprimivel = Boleto.CodigoBarraLinhaImprimivel
        Return Linha
    End Function

End Class
