' Adjusts a PIS or COFINS DARF amount by the previous period's balance read from the M200 or M600
' table, then decides whether the guide can be printed. When the adjusted amount is not above 10,
' it writes that amount back as the current period's balance so the next month's call reads it.
' RecalculaDARF relies on the form-level ValorSaldo and CaixaEntrada, and matches rows on the
' first eight characters of CaixaEntrada. The LostFocus handlers rebuild the barcode fields
' whenever a guide field is edited, and the link labels open the federal calculation site.
Imports TORROREXFuncoes

Partial Public Class frmDarfPisCofins
    Inherits System.Windows.Forms.Form

    'Pra levar em consideração os Saldos Negativos a favor do contribuinte.
    Public Function RecalculaDARF(ByVal Ano As String, ByVal Mes As String, ByRef Valor As Decimal, ByVal Imposto As String) As Boolean

        Dim bd As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim Rec As OleDb.OleDbDataReader
        Dim Sql As String
        Dim Tabela As String

        ' ValorSaldo is not local, so it is reset here; otherwise a balance from an earlier call
        ' would be added when no previous-period row exists.
        ValorSaldo = 0
        ' Stays False on every path except a completed balance update, including when an exception
        ' is caught.
        RecalculaDARF = False

        Try

            bd.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            Cmd.Connection = bd
            ' Opened only if closed; the Finally block closes it on every exit, including the
            ' early Exit Function.
            If bd.State = ConnectionState.Closed Then bd.Open()

            ' Any value other than "PIS" selects the COFINS table M600.
            If Imposto = "PIS" Then
                Tabela = "M200"
            Else
                Tabela = "M600"
            End If

            Sql = "Select ISNULL(VL_SLD_PERIODO,0) VL_SLD_PERIODO "
            Sql = Sql & " From " & Tabela
            Sql = Sql + " Where CaixaEntradaMatriz = " & Funcoes.aspas(Mid(CaixaEntrada, 1, 8))
            If Mes = "01" Then
                ' January looks back into the previous year, so Ano "N" becomes N-1 before
                ' quoting.
                Sql = Sql + " AND Ano = " & Funcoes.aspas(CStr(CDbl(Ano) - 1))
                Sql = Sql + " AND Mes = '12'"
            Else
                Sql = Sql + " AND Ano = " & Funcoes.aspas(Ano)
                ' The month before keeps the two-digit form the update below writes, so Mes "05"
                ' queries Mes = "04", while January queries '12' of the year before.
                Sql = Sql + " AND Mes = " & Funcoes.aspas(Format(CDbl(Mes) - 1, "00"))
            End If

            Cmd.CommandText = Sql

            Rec = Cmd.ExecuteReader
            If Rec.Read Then
                ' ISNULL in the query turns a null balance into 0, so CDec never receives an empty
                ' string; with no row, ValorSaldo keeps 0.
                ValorSaldo = CDec(Rec.Item("VL_SLD_PERIODO").ToString)
            End If
            Rec.Close()

            'Recalcula o Valor 
            Valor = Valor + ValorSaldo

            ' Example: Valor 8 and balance -3 give 5, which falls to the Else branch; exactly 10
            ' also does, since the test is strictly greater. Valor 15 enables printing and returns
            ' False.
            If Valor > 10 Then

                btnImprimir.Enabled = True

            ElseIf Valor = 0 Then

            Else

                btnImprimir.Enabled = False
                MsgBox("Valor da Guia Inferior a R$ 10,00, Não será possivel imprimir a guia do período.", MsgBoxStyle.Information, "MENSAGEM")

                'Verifica se é servidor Historico 
                If MySettingsEstaServidorHistorico = "S" Then Exit Function

                'Caso năo seja uma guia a ser impressa, desconsiderar o saldo, para os proximos périodos năo serem prejudicados.
                Sql = "Update " & Tabela & " Set"
                ' The previous balance is stored as this period's prior balance, and the combined
                ' amount becomes this period's balance, which the following month's query reads.
                ' With the example above, VL_SLD_ANTERIOR becomes -3 and VL_SLD_PERIODO becomes 5.
                Sql = Sql & " VL_SLD_ANTERIOR = " & Funcoes.SQLDecimal(ValorSaldo) & ","
                Sql = Sql & " VL_SLD_PERIODO = " & Funcoes.SQLDecimal(Valor)
                Sql = Sql + " Where CaixaEntradaMatriz = " & Funcoes.aspas(Mid(CaixaEntrada, 1, 8))
                Sql = Sql + " AND Ano = " & Funcoes.aspas(Ano)
                ' Mes is used unchanged here, so it must have the same two-digit form the lookup
                ' query builds.
                Sql = Sql + " AND Mes = " & Funcoes.aspas(Mes)
                Cmd.CommandText = Sql
                Cmd.ExecuteNonQuery()

                RecalculaDARF = True

            End If

        Catch oErro As Exception
            ' Valor may already hold the adjusted amount if the failure came after the addition,
            ' since it is passed ByRef.
            MsgBox(oErro.ToString, MsgBoxStyle.Critical)
        Finally

            If bd.State = ConnectionState.Open Then bd.Close()

        End Try

    End Function

    Private Sub EdicaoCamposPIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblValorPis.LostFocus, lblCompetenciaPIS.LostFocus, lblCodReceitaPIS.LostFocus, lblDataVencimentoPIS.LostFocus

        ' Cleared first so an incomplete or invalid entry leaves no barcode from an earlier edit.
        txtBloco1PIS.Text = ""
        txtBloco2PIS.Text = ""
        txtBloco3PIS.Text = ""
        txtBloco4PIS.Text = ""
        txtCodigoBarraPIS.Text = ""

        ' Requires both dates to parse, a positive amount and a revenue code of exactly four
        ' digits after trimming.
        If IsDate(lblCompetenciaPIS.Text) And IsDate(lblDataVencimentoPIS.Text) And Funcoes.MyVal(lblValorPis.Text) > 0 And lblCodReceitaPIS.Text.Trim.Length = 4 And IsNumeric(lblCodReceitaPIS.Text.Trim) = True Then

            Dim CodigoBarraBoletos As New CodigoBarraBoletos

            ' The generator is called only when fine and interest are both zero; the blocks below
            ' are copied from the object either way.
            If Funcoes.MyVal(txtValorMultaPIS.Text) = 0 And Funcoes.MyVal(txtValorJurosPIS.Text) = 0 Then CodigoBarraBoletos.GerarCodigoDARF(CaixaEntrada, lblValorPis.Text, lblCompetenciaPIS.Text, lblDataVencimentoPIS.Text, lblCodReceitaPIS.Text)

            txtBloco1PIS.Text = CodigoBarraBoletos.Bloco1
            txtBloco2PIS.Text = CodigoBarraBoletos.Bloco2
            txtBloco3PIS.Text = CodigoBarraBoletos.Bloco3
            txtBloco4PIS.Text = CodigoBarraBoletos.Bloco4
            txtCodigoBarraPIS.Text = CodigoBarraBoletos.CodigoBarraLinhaImprimivel
            ' The printable line is shown in a barcode font at 42 points so it renders as bars.
            txtCodigoBarraPIS.Font = New Font("Code 2/5 Interleaved", 42)

        End If

    End Sub

    Private Sub EdicaoCamposCOFINS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDataVencimentoCOFINS.LostFocus, lblValorCofins.LostFocus, lblCompetenciaCOFINS.LostFocus, lblCodReceitaCOFINS.LostFocus

        txtBloco1COFINS.Text = ""
        txtBloco2COFINS.Text = ""
        txtBloco3COFINS.Text = ""
        txtBloco4COFINS.Text = ""
        txtCodigoBarraCOFINS.Text = ""

        ' Same checks as the PIS handler, applied to the COFINS controls.
        If IsDate(lblCompetenciaCOFINS.Text) And IsDate(lblDataVencimentoCOFINS.Text) And Funcoes.MyVal(lblValorCofins.Text) > 0 And lblCodReceitaCOFINS.Text.Trim.Length = 4 And IsNumeric(lblCodReceitaCOFINS.Text.Trim) = True Then

            Dim CodigoBarraBoletos As New CodigoBarraBoletos

            If Funcoes.MyVal(txtValorMultaCOFINS.Text) = 0 And Funcoes.MyVal(txtValorJurosCOFINS.Text) = 0 Then CodigoBarraBoletos.GerarCodigoDARF(CaixaEntrada, lblValorCofins.Text, lblCompetenciaCOFINS.Text, lblDataVencimentoCOFINS.Text, lblCodReceitaCOFINS.Text)

            txtBloco1COFINS.Text = CodigoBarraBoletos.Bloco1
            txtBloco2COFINS.Text = CodigoBarraBoletos.Bloco2
            txtBloco3COFINS.Text = CodigoBarraBoletos.Bloco3
            txtBloco4COFINS.Text = CodigoBarraBoletos.Bloco4
            txtCodigoBarraCOFINS.Text = CodigoBarraBoletos.CodigoBarraLinhaImprimivel
            txtCodigoBarraCOFINS.Font = New Font("Code 2/5 Interleaved", 42)

        End If

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://sicalc.receita.economia.gov.br/sicalc/rapido/contribuinte")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Both link labels open the same address in the default handler.
        System.Diagnostics.Process.Start("https://sicalc.receita.economia.gov.br/sicalc/rapido/contribuinte")
    End Sub
End Class
