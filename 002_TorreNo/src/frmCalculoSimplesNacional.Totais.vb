' Computes and displays Simples Nacional tax figures for the competence chosen in dtpCompetencia,
' and drives printing, detail viewing and reloading of past revenues. The year of dtpCompetencia
' decides the path: 2018 and later go to CalculaTotais2018 or ImprimeReceitas2018, and earlier
' years go to CalculaTotais or ImprimeReceitas. Printing and revenue reloading build the same
' window, from the month one year before the competence to the last day of the month before it.
' The work is done by CalculoSimplesNacional, using the form's CaixaEntrada, Anexo and Aba values.
Imports TORROREXFuncoes
Imports Microsoft.VisualBasic
Imports System.io.StreamWriter
Imports TORROREXInstrucoesBD

Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form



#Region "Calculos"
    ''' <summary>
    ''' For each row of dtgAnexo1, takes that row's base as the revenue band, reads its rate,
    ''' subtracts the shares of every tax marked in the row and writes back the effective rate and
    ''' the tax due; mensagem only controls the success box.
    ''' </summary>
    Private Sub CalculaTotais(ByVal mensagem As Boolean)
        'Rotina para calculo dos totais. Sem gravar na tabela "TORROREX_Simples"


        Dim Nf As CalculoSimplesNacional
        Dim objDataSet As DataSet

        Dim BaseCalculo As Double

        Try

            Nf = New CalculoSimplesNacional()

            ' One DataSet is passed to TabelaAnexo for every row, and after each call only
            ' Tables(0).Rows(0) is read.
            objDataSet = New DataSet

            BaseCalculo = 0

            Dim I As Integer
            For I = 0 To Me.dtgAnexo1.Rows.Count - 1

                Dim DadosBase As Double = 0
                Dim Aliquota As Double = 0
                Dim AliquotaEfetiva As Double = 0

                Dim cofins As String = ""
                Dim csll As String = ""
                Dim icms As String = ""
                Dim cpp As String = ""
                Dim iss As String = ""
                Dim ipi As String = ""
                Dim irpj As String = ""
                Dim pis As String = ""


                ' DadosBase is reset to 0 for each row, so this takes the cell value alone,
                ' converted implicitly to Double; a cell that can't convert throws and ends the
                ' loop in the Catch.
                DadosBase += dtgAnexo1.Rows(I).Cells("BaseCalculo").Value

                BaseCalculo += DadosBase


                'Montar variaveis auxiliares para tabela Anexo II
                cofins = dtgAnexo1.Rows(I).Cells("opcaoCofins").Value
                csll = dtgAnexo1.Rows(I).Cells("colCSLL").Value
                icms = dtgAnexo1.Rows(I).Cells("colICMS").Value
                cpp = dtgAnexo1.Rows(I).Cells("colINSS").Value
                irpj = dtgAnexo1.Rows(I).Cells("colIRPJ").Value
                pis = dtgAnexo1.Rows(I).Cells("colPIS").Value

                ipi = dtgAnexo1.Rows(I).Cells("colIPI").Value
                iss = dtgAnexo1.Rows(I).Cells("colISS").Value

                'Aqui você passa os dados para calcular
                Nf.TabelaAnexo(Anexo, DadosBase, objDataSet, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month)

                'Carrega a aliquota
                Aliquota = objDataSet.Tables(0).Rows(0).Item("Aliquota")

                'Aliquota Efetiva = Aliquota - as % retidas.            
                If cofins <> "" Then
                    Aliquota = Aliquota - (objDataSet.Tables(0).Rows(0).Item("COFINS"))
                End If

                If csll <> "" Then
                    Aliquota = Aliquota - (objDataSet.Tables(0).Rows(0).Item("CSLL"))
                End If

                If icms <> "" Then
                    Aliquota = Aliquota - (objDataSet.Tables(0).Rows(0).Item("ICMS"))
                End If

                If cpp <> "" Then
                    Aliquota = Aliquota - (objDataSet.Tables(0).Rows(0).Item("CPP"))
                End If

                If irpj <> "" Then
                    Aliquota = Aliquota - (objDataSet.Tables(0).Rows(0).Item("IRPJ"))
                End If

                If pis <> "" Then
                    Aliquota = Aliquota - (objDataSet.Tables(0).Rows(0).Item("PIS"))
                End If

                If ipi <> "" Then
                    Aliquota = Aliquota - (objDataSet.Tables(0).Rows(0).Item("IPI"))
                End If

                If iss <> "" Then
                    Aliquota = Aliquota - (objDataSet.Tables(0).Rows(0).Item("ISS"))
                End If

                ' The tax is the base times the rate as a percentage: a base of 1000 at 8.2 gives
                ' 82, shown as "R$ " plus two decimals in the current culture.
                Me.dtgAnexo1.Rows(I).Cells("Aliq").Value = FormatNumber(Aliquota, , False, True)
                Me.dtgAnexo1.Rows(I).Cells("TotImposto").Value = "R$ " & FormatNumber(DadosBase * (Aliquota / 100), 2, True, False, True)
            Next

            ' The total adds the bases of all rows, whether or not any tax was marked in them.
            lblTotalReceitas.Text = "Total das Receitas: R$ " & FormatNumber(BaseCalculo, , False, True)
            If mensagem = True Then
                MsgBox("Calculado com sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

#End Region
    ''' <summary>
    ''' Handles both calculate buttons and always passes True, so a successful run shows the
    ''' confirmation.
    ''' </summary>
    Private Sub btnCalcularTotais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcularTotais.Click, btnCalcular.Click

        If dtpCompetencia.Value.Year >= 2018 Then
            CalculaTotais2018(True)
        Else
            CalculaTotais(True)
        End If

    End Sub

#Region "Impressão"

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        ' Uses And, not AndAlso, so both tests are evaluated. Printing for 2018 and later is
        ' blocked unless Producao is "N".
        If dtpCompetencia.Value.Year >= 2018 And Producao <> "N" Then

            Dim Mensagem As String = ""

            Mensagem = "Essa tela imprime o Simples Nacional SOMENTE até 2017."
            Mensagem += vbNewLine
            Mensagem += "Para anos anteriores, informe a competência na tela inicial, reabrindo o Simples Nacional."

            MsgBox(Mensagem, MsgBoxStyle.Critical, "ATENÇÃO")

        Else

            Dim I As MsgBoxResult = MsgBox("Deseja imprimir as receitas?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")
            If I = MsgBoxResult.No Then
                Return
            End If


            Dim Nf As CalculoSimplesNacional
            Nf = New CalculoSimplesNacional()


            'Recupera o período de 1 ano a partir da competencia do SimplesNacional
            Dim periodoInicial As Date
            ' Formatting to "MM/yyyy" and assigning to a Date converts the text back into a date
            ' for the same month one year earlier, parsed in the current culture.
            periodoInicial = Format(dtpCompetencia.Value.AddMonths(-12), "MM/yyyy")

            Dim periodoFinal As Date
            ' Last day of the month before the competence. For January, AddMonths(-1).Month is 12,
            ' so the year is taken from the previous year.
            periodoFinal = Func_Ultimo_Dia_Mes(IIf(dtpCompetencia.Value.Month = 1, dtpCompetencia.Value.AddYears(-1).Year, dtpCompetencia.Value.Year), dtpCompetencia.Value.AddMonths(-1).Month)

            ' The String "2017" is converted to a number for this comparison with the Integer
            ' year.
            If dtpCompetencia.Value.Year <= "2017" Then

                If Not Nf.ImprimeReceitas(dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, CaixaEntrada, Anexo, Aba, periodoInicial, periodoFinal, dtpCompetencia) Then
                    MsgBox("Ocorreu um erro ao imprimir! Verifique antes de continuar.", MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If

            Else

                Dim mensagem As String = ""

                ' On failure, the text left in mensagem is what the user sees.
                If Not Nf.ImprimeReceitas2018(dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, CaixaEntrada, Anexo, Aba, periodoInicial, periodoFinal, dtpCompetencia, mensagem) Then
                    MsgBox(mensagem, MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If


            End If

        End If

    End Sub

#End Region

#Region "Detalhamento"

    ''' <summary>
    ''' Opens the detail dialog modally for the current CaixaEntrada, with year and month passed as
    ''' text.
    ''' </summary>
    Private Sub btnDetalhamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetalhamento.Click
        Dim mDetalhamento As New TORROREXDetalhamento

        mDetalhamento.CaixaEntrada = CaixaEntrada
        mDetalhamento.Ano = dtpCompetencia.Value.Year.ToString
        mDetalhamento.Mes = dtpCompetencia.Value.Month.ToString

        mDetalhamento.ShowDialog()
    End Sub

#End Region


    ''' <summary>
    ''' Asks for confirmation before every edit of a dtgFaturamento cell. A No answer cancels the
    ''' edit through e.Cancel, and this handler deletes nothing itself.
    ''' </summary>
    Private Sub dtgFaturamento_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dtgFaturamento.CellBeginEdit

        Dim msgbxresult As MsgBoxResult = MsgBox("ATENÇÃO: Alterar o valor dessa competência irá excluir TODA a movimentação posterior existente. " & "Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")
        If msgbxresult = MsgBoxResult.No Then
            e.Cancel = True
            ' On refusal, focus moves to the row below, when there is one, so the refused cell doesn't
            ' stay current.
            If e.RowIndex + 1 < dtgFaturamento.Rows.Count Then
                dtgFaturamento.CurrentCell = dtgFaturamento.Rows(e.RowIndex + 1).Cells(e.ColumnIndex)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts only while the tabAcumulado tab is selected. It refills dtgFaturamento for the same
    ''' window used by printing, consolidated or not according to chkConsolidado.
    ''' </summary>
    Private Sub btnFaturamento_Click(sender As Object, e As EventArgs) Handles btnFaturamento.Click

        If TabControl1.SelectedTab.Name = "tabAcumulado" Then

            Dim Nf As New CalculoSimplesNacional()

            Dim periodoInicial As Date
            periodoInicial = Format(dtpCompetencia.Value.AddMonths(-12), "MM/yyyy")

            Dim periodoFinal As Date
            periodoFinal = Func_Ultimo_Dia_Mes(IIf(dtpCompetencia.Value.Month = 1, dtpCompetencia.Value.AddYears(-1).Year, dtpCompetencia.Value.Year), dtpCompetencia.Value.AddMonths(-1).Month)

            Nf.RecuperaFaturamentoAnteriores(dtgFaturamento, CaixaEntrada, periodoInicial, periodoFinal, chkConsolidado.Checked)
        End If

    End Sub

End Class
