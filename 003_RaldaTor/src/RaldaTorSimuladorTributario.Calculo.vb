' Holds the help buttons and the calculation button of a tax simulator form. Each help handler
' only shows a fixed Portuguese message about one field. The calculate handler reads amounts and
' percentages from the form's text boxes and works them out in a fixed order: subtotal, own ICMS
' and FCP, IPI, the substitution (ST) base with its margin and reduction, then gross and net ST,
' and finally the invoice total. Each step writes its result back to a text box as formatted text,
' and later steps reuse the values from earlier ones. The last step copies the formatted results
' into a second set of invoice-summary boxes, so all state passes through the form's controls
' rather than through fields.
Partial Public Class RaldaTorSimuladorTributario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every help handler calls MsgBox with style 64 + 0, which is an information icon with only an
    ''' OK button, and the title "Ajuda". None of them reads or changes any field.
    ''' </summary>
    Private Sub btnAliquotaIPI_Click(sender As System.Object, e As System.EventArgs) Handles btnAliquotaIPI.Click
        MsgBox("Nesta linha, o simulador irá preencher a alíquota do IPI. Este percentual foi verificado na Tabela TIPI, aprovada pelo Decreto nº 8.950/2016, tratando-se de operações realizadas por contribuintes do IPI, sujeitas à incidência deste imposto. Preenchimento automático.", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnValorIPI_Click(sender As System.Object, e As System.EventArgs) Handles btnValorIPI.Click
        MsgBox("Nesta linha, o simulador irá preencher com o valor do IPI devido em relação à operação. Preenchimento automático.", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnValorTotalOperacaoST_Click(sender As System.Object, e As System.EventArgs) Handles btnValorTotalOperacaoST.Click
        MsgBox("Nesta linha, o simulador irá somar todos os valores que irão compor o valor total da nota fiscal, antes do cálculo da substituição tributária. Preenchimento automático.", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnMVAIVA_Click(sender As System.Object, e As System.EventArgs) Handles btnMVAIVA.Click
        MsgBox("Indicar com a MVA - Margem de Valor Agregado, prevista para o cálculo da substituição tributária relativamente à mercadoria em questão. Os percentuais da MVA estão previstos no Anexo I do Livro II do RICMS/RJ. ", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnRBICMSST_Click(sender As System.Object, e As System.EventArgs) Handles btnRBICMSST.Click
        MsgBox("Indicar o percentual de redução de base de cálculo, aplicável ao cálculo da substituição tributária. Por exemplo, se a base de cálculo é reduzida para 73,33%, será indicado o percentual de redução de 26,67% (100% - 26,67% = 73,33%). Caso não haja previsão de redução, este campo estará preenchido com zero. As hipóteses de redução de base de cálculo estão previstas no Decreto Decreto nº 27.815/2001 (Manual de Benefícios Fiscais). ", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnBaseICMSST_Click(sender As System.Object, e As System.EventArgs) Handles btnBaseICMSST.Click
        MsgBox("Nesta linha, o simulador irá preencher com o valor da base de cálculo do ICMS da substituição tributária. Preenchimento automático.", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnAliquotaICMSST_Click(sender As System.Object, e As System.EventArgs) Handles btnAliquotaICMSST.Click
        MsgBox("Indicar a alíquota do ICMS aplicável à operação interna, que será utilizada para o cálculo da substituição tributária. As alíquotas internas, no Estado do Rio de Janeiro, podem ser verificadas no artigo 14 da Leinº 2.657/96. Deve ser acrescido ainda o valor correspondente ao FECP, previsto na Lei nº 4.056/2002. ", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnValorICMSST_Click(sender As System.Object, e As System.EventArgs) Handles btnValorICMSST.Click
        MsgBox("Nesta linha, o simulador irá preencher com o valor do ICMS devido por substituição tributária. Preenchimento automático.", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnValorTotalOperacao_Click(sender As System.Object, e As System.EventArgs) Handles btnValorTotalOperacao.Click
        MsgBox("Nesta linha, o simulador irá somar todos os valores que irão compor o valor total da nota fiscal, após o cálculo da substituição tributária. Preenchimento automático.", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnAliquotaFCP_Click(sender As System.Object, e As System.EventArgs) Handles btnAliquotaFCP.Click
        MsgBox("Indicar a alíquota do ICMS aplicável à operação própria. As alíquotas internas, no Estado do Rio de Janeiro, podem ser verificadas no artigo 14 da Lei nº 2.657/96. Deve ser acrescido ainda o valor correspondente ao FECP, previsto na Lei nº 4.056/2002. Caso a operação seja isenta ou não tributada, este campo retornará nulo. ", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnAliquotaFCPST_Click(sender As System.Object, e As System.EventArgs) Handles btnAliquotaFCPST.Click
        MsgBox("Indicar a alíquota do ICMS aplicável à operação interna, que será utilizada para o cálculo da substituição tributária. As alíquotas internas, no Estado do Rio de Janeiro, podem ser verificadas no artigo 14 da Lei nº 2.657/96. Deve ser acrescido ainda o valor correspondente ao FECP, previsto na Lei nº 4.056/2002.", 64 + 0, "Ajuda")
    End Sub


    Private Sub btnSTFCP_Click(sender As System.Object, e As System.EventArgs) Handles btnSTFCP.Click
        MsgBox("Nesta linha, o simulador irá preencher com o valor do FECP a ser recolhido, relativamente ao ICMS devido por substituição tributária. Preenchimento automático.", 64 + 0, "Ajuda")
    End Sub

    ''' <summary>
    ''' The computation runs only on a click and recomputes everything from the current text of the
    ''' boxes. The inputs are therefore re-read each time, including the values that an earlier
    ''' click reformatted.
    ''' </summary>
    Private Sub btnCalcular_Click(sender As Object, e As EventArgs) Handles btnCalcular.Click

        ' These Decimals are set from the string "0" through an implicit conversion. Any optional
        ' input left empty stays at zero in the formulas below. The variables without an initial
        ' value are always assigned by a formula before they are read.
        Dim ValProdCalc As Decimal = "0"
        Dim ValFretCalc As Decimal = "0"
        Dim ValSeguCalc As Decimal = "0"
        Dim ValDespCalc As Decimal = "0"
        Dim ValDescCalc As Decimal = "0"
        Dim ValSubTCalc As Decimal
        Dim ValAliqICMSCalc As Decimal = "0"
        Dim RedBasICMSCalc As Decimal = "0"
        Dim ValBasICMSCalc As Decimal
        Dim ValICMSCalc As Decimal
        Dim ValFCPCalc As Decimal
        Dim ValAliqFCPCalc As Decimal = "0"
        Dim ValTotICMSCalc As Decimal
        Dim ValIPICalc As Decimal = "0"
        Dim RedBasICMSSTCalc As Decimal = "0"
        Dim ValBasICMSSTCalc As Decimal
        Dim ValAliqICMSSTCalc As Decimal = "0"
        Dim ValAliqFCPSTCalc As Decimal = "0"
        Dim ValICMSSTCalc As Decimal
        Dim ValSubtoICMSSTCalc As Decimal
        Dim ValMVAIVACalc As Decimal = "0"

        ' Only the products value is required. If it is empty, the handler focuses that box and
        ' computes nothing.
        If txtValorProdutos.Text.Length = 0 Then
            MsgBox("Favor Digitar o Valor dos Produtos.", 16, "MENSAGEM DE ERRO")
            txtValorProdutos.Focus()
        Else
            Try
            ' Stripping "R$" lets a value this handler already formatted as currency be read again
            ' on a later click. If the text will not convert to Decimal, control jumps straight to
            ' the catch below.
            ValProdCalc = txtValorProdutos.Text.Replace("R$", "")
            ' The input is written back in the current culture's currency format, so the box shows
            ' the value exactly as it was parsed.
            txtValorProdutos.Text = Format(CDbl(ValProdCalc), "c")

            If txtValorFrete.Text.Length > 0 Then
                ValFretCalc = txtValorFrete.Text.Replace("R$", "")
                txtValorFrete.Text = Format(CDbl(ValFretCalc), "c")
            Else
                ' An empty optional amount is shown as zero, and its variable keeps its initial 0.
                txtValorFrete.Text = "R$ 0,00"
            End If

            If txtValorSeguro.Text.Length > 0 Then
                ValSeguCalc = txtValorSeguro.Text.Replace("R$", "")
                txtValorSeguro.Text = Format(CDbl(ValSeguCalc), "c")
            Else
                txtValorSeguro.Text = "R$ 0,00"
            End If

            If txtDespesasAcessorias.Text.Length > 0 Then
                ValDespCalc = txtDespesasAcessorias.Text.Replace("R$", "")
                txtDespesasAcessorias.Text = Format(CDbl(ValDespCalc), "c")
            Else
                txtDespesasAcessorias.Text = "R$ 0,00"
            End If

            If txtValorDesconto.Text.Length > 0 Then
                ValDescCalc = txtValorDesconto.Text.Replace("R$", "")
                txtValorDesconto.Text = Format(CDbl(ValDescCalc), "c")
            Else
                txtValorDesconto.Text = "R$ 0,00"
            End If

            ' Subtotal = products + freight + insurance + expenses − discount. Formatting with N2
            ' and converting the string back to Decimal rounds it to two places, and the later
            ' results are rounded the same way. Example: 1000 + 50 + 10 + 0 − 60 = 1000,00.
            ValSubTCalc = Format(Val(ValProdCalc) + Val(ValFretCalc) + Val(ValSeguCalc) + Val(ValDespCalc) - Val(ValDescCalc), "N2")
            txtSubTotal.Text = Format(CDbl(ValSubTCalc), "c")

            ' Each percentage uses the same rule. A value typed in the result box wins and is
            ' reformatted with N2. If that box is empty, the value comes from a companion box,
            ' whose text is copied with a " %" suffix but not reformatted. If both are empty, the
            ' rate is zero.
            If txtRBICMS.Text = "" Then
                If txtReducaoICMS.Text = "" Then
                    txtRBICMS.Text = "0,00 %"
                Else
                    txtRBICMS.Text = txtReducaoICMS.Text & " %"
                    RedBasICMSCalc = txtReducaoICMS.Text
                End If
            Else
                ' Removing "%" lets a percentage shown by a previous click convert back to
                ' Decimal.
                RedBasICMSCalc = txtRBICMS.Text.Replace("%", "")
                txtRBICMS.Text = Format(RedBasICMSCalc, "N2") & " %"
            End If

            ' The reduction is applied by subtracting that percentage of the subtotal. Example:
            ' subtotal 1000 with a 26,67 reduction gives 1000 − 266,70 = 733,30.
            ValBasICMSCalc = Format(Val(ValSubTCalc) - Val(ValSubTCalc) * (Val(RedBasICMSCalc) / 100), "N2")
            txtBaseICMS.Text = Format(CDbl(ValBasICMSCalc), "c")

            If txtAliquotaICMS.Text = "" Then
                If txtAliqICMS.Text = "" Then
                    txtAliquotaICMS.Text = "0,00 %"
                Else
                    txtAliquotaICMS.Text = txtAliqICMS.Text & " %"
                    ValAliqICMSCalc = txtAliqICMS.Text
                End If
            Else
                ValAliqICMSCalc = txtAliquotaICMS.Text.Replace("%", "")
                txtAliquotaICMS.Text = Format(ValAliqICMSCalc, "N2") & " %"
            End If

            If txtAliquotaFCP.Text = "" Then
                If txtFCPICMS.Text = "" Then
                    txtAliquotaFCP.Text = "0,00 %"
                Else
                    txtAliquotaFCP.Text = txtFCPICMS.Text & " %"
                    ValAliqFCPCalc = txtFCPICMS.Text
                End If
            Else
                ValAliqFCPCalc = txtAliquotaFCP.Text.Replace("%", "")
                txtAliquotaFCP.Text = Format(ValAliqFCPCalc, "N2") & " %"
            End If

            ' Own ICMS = base × rate / 100. Example: base 1000 at 18 gives 180,00.
            ValICMSCalc = Format(ValBasICMSCalc * (ValAliqICMSCalc / 100), "N2")
            txtValorICMS.Text = Format(CDbl(ValICMSCalc), "c")

            ' FCP uses the same ICMS base with its own rate. Example: 1000 at 2 gives 20,00.
            ValFCPCalc = Format(ValBasICMSCalc * (ValAliqFCPCalc / 100), "N2")
            txtValorFCP.Text = Format(CDbl(ValFCPCalc), "c")

            ' This own-ICMS total (ICMS + FCP, 200,00 in the example) is the amount later
            ' subtracted from the gross ST.
            ValTotICMSCalc = Format(Val(ValICMSCalc) + Val(ValFCPCalc), "N2")
            txtTotalICMS.Text = Format(CDbl(ValTotICMSCalc), "c")

            ' The IPI base is the unreduced subtotal, not the ICMS base.
            txtBaseIPI.Text = Format(CDbl(ValSubTCalc), "c")

            If txtAliquotaIPI.Text = "" Then
                If txtAliqIPI.Text = "" Then
                    txtAliquotaIPI.Text = "0,00 %"
                Else
                    txtAliquotaIPI.Text = txtAliqIPI.Text & " %"
                    ValIPICalc = txtAliqIPI.Text
                End If
            Else
                ValIPICalc = txtAliquotaIPI.Text.Replace("%", "")
                txtAliquotaIPI.Text = Format(ValIPICalc, "N2") & " %"
            End If
            ' Example: subtotal 1000 at an IPI rate of 10 gives 100,00.
            Dim ValTotValIPICalc As Decimal = Format(ValSubTCalc * (ValIPICalc / 100), "N2")
            txtValorIPI.Text = Format(CDbl(ValTotValIPICalc), "c")

            ' The amount the ST margin is applied to includes IPI. In the example it is 1000 + 100
            ' = 1100,00.
            Dim ValTotOpST As Decimal = Format(Val(ValSubTCalc) + Val(ValTotValIPICalc), "N2")
            txtValorTotalOperacaoST.Text = Format(CDbl(ValTotOpST), "c")

            If txtMVAIVA.Text = "" Then
                If txtIVAICMS.Text = "" Then
                    txtMVAIVA.Text = "0,00 %"
                Else
                    txtMVAIVA.Text = txtIVAICMS.Text & " %"
                    ValMVAIVACalc = txtIVAICMS.Text
                End If
            Else
                ValMVAIVACalc = txtMVAIVA.Text.Replace("%", "")
                txtMVAIVA.Text = Format(ValMVAIVACalc, "N2") & " %"
            End If

            If txtRBICMSST.Text = "" Then
                If txtReducaoSTICMS.Text = "" Then
                    txtRBICMSST.Text = "0,00 %"
                Else
                    txtRBICMSST.Text = txtReducaoSTICMS.Text & " %"
                    RedBasICMSSTCalc = txtReducaoSTICMS.Text
                End If
            Else
                RedBasICMSSTCalc = txtRBICMSST.Text.Replace("%", "")
                txtRBICMSST.Text = Format(RedBasICMSSTCalc, "N2") & " %"
            End If

            ' ST base = total × (1 + MVA/100) × (1 − reduction/100), written out in expanded form.
            ' Example: 1100 with an MVA of 40 and no reduction gives 1540,00. A 10 reduction would
            ' give 1386,00.
            ValBasICMSSTCalc = Format(Val(ValTotOpST) * Val(ValMVAIVACalc / 100) + Val(ValTotOpST) - (Val(ValTotOpST) * Val(ValMVAIVACalc / 100) + Val(ValTotOpST)) * Val(RedBasICMSSTCalc / 100), "N2")
            txtBaseICMSST.Text = Format(CDbl(ValBasICMSSTCalc), "c")

            If txtAliquotaICMSST.Text = "" Then
                If txtAliqICMSST.Text = "" Then
                    txtAliquotaICMSST.Text = "0,00 %"
                Else
                    ValAliqICMSSTCalc = txtAliqICMSST.Text
                    txtAliquotaICMSST.Text = txtAliqICMSST.Text & " %"
                End If
            Else
                ValAliqICMSSTCalc = txtAliquotaICMSST.Text.Replace("%", "")
                txtAliquotaICMSST.Text = Format(ValAliqICMSSTCalc, "N2") & " %"
            End If

            If txtAliquotaFCPST.Text = "" Then
                If txtFCPSTICMS.Text = "" Then
                    txtAliquotaFCPST.Text = "0,00 %"
                Else
                    ValAliqFCPSTCalc = txtFCPSTICMS.Text
                    txtAliquotaFCPST.Text = txtFCPSTICMS.Text & " %"
                End If
            Else
                ValAliqFCPSTCalc = txtAliquotaFCPST.Text.Replace("%", "")
                txtAliquotaFCPST.Text = Format(ValAliqFCPSTCalc, "N2") & " %"
            End If

            ' Gross ST is the ST base at the internal rate. Example: 1540 at 20 gives 308,00.
            ValSubtoICMSSTCalc = Format(Val(ValBasICMSSTCalc) * (ValAliqICMSSTCalc / 100), "N2")
            txtSubtotalST.Text = Format(CDbl(ValSubtoICMSSTCalc), "c")

            ' FCP on ST goes straight to the box as currency text, without a variable or N2
            ' rounding. It does not enter the net ST or the total below. Example: 1540 at 2 gives
            ' R$ 30,80.
            txtSTFCP.Text = Format(Val(ValBasICMSSTCalc) * (ValAliqFCPSTCalc / 100), "c")

            ' The string is converted to Decimal for the comparison. With a zero ST rate, or a
            ' gross ST below the own ICMS total, the ST value is forced to zero. Without this
            ' check, 0 minus the own ICMS total would give a negative ST value.
            If ValAliqICMSSTCalc = "0,00" OrElse ValSubtoICMSSTCalc < ValTotICMSCalc Then
                ' A zero ST rate makes the gross ST zero, which is already less than any positive
                ' own-ICMS total.
                ValICMSSTCalc = "0,00"
            Else
                ' Net ST = gross ST − own ICMS total. Example: 308,00 − 200,00 = 108,00.
                ValICMSSTCalc = Format(Val(ValSubtoICMSSTCalc) - Val(ValTotICMSCalc), "N2")
            End If

            txtValorICMSST.Text = Format(CDbl(ValICMSSTCalc), "c")

            ' Invoice total = subtotal + IPI + net ST. Example: 1000 + 100 + 108 = R$ 1.208,00.
            txtValorTotalOperacao.Text = Format(Val(ValSubTCalc) + Val(ValTotValIPICalc) + Val(ValICMSSTCalc), "c")

            ' The summary boxes copy the already formatted text, so these copies must stay after
            ' every result box has been written.
            txtBaseCalculoNF.Text = txtBaseICMS.Text
            txtTotalICMSNF.Text = txtValorICMS.Text
            txtTotalICMSFCPNF.Text = txtValorFCP.Text
            txtBaseICMSSTNF.Text = txtBaseICMSST.Text
            txtTotalICMSSTNF.Text = txtValorICMSST.Text
            txtTotalProdutosNF.Text = txtValorProdutos.Text
            txtTotalFreteNF.Text = txtValorFrete.Text
            txtTotalICMSSTFCPNF.Text = txtSTFCP.Text
            txtTotalSeguroNF.Text = txtValorSeguro.Text
            txtTotalDescontoNF.Text = txtValorDesconto.Text
            txtTotalIPINF.Text = txtValorIPI.Text
            txtOutrasDespNF.Text = txtDespesasAcessorias.Text
            txtTotalNF.Text = txtValorTotalOperacao.Text
            Catch ex As InvalidCastException
                MsgBox("Favor Digitar Apenas Valores Numéricos.", 16, "MENSAGEM DE ERRO")
            End Try
        End If

    End Sub

End Class
