' Fills and prints an ICMS payment guide for one taxpayer and one competence month. Load reads the
' taxpayer record. Depending on ST, it then fetches either the E116 obligations or, for the
' selected UF, the E250 obligations through ApuracaoICMS into the grid dtgE116. Each grid row
' fills the revenue code, due date and amount labels, and when no amount results the E110
' calculation runs to report a carried-forward credit balance. Refresh and the two combos rerun
' parts of that path, and txtVL_Juros_mora_Leave keeps the total equal to the amount plus the four
' charge fields. Printing builds a one-row report dataset from the labels and then records the
' delivery through TSPEDMalote.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class frmGareICMS

#Region ".:: Propriedades Privadas ::."

    ''' <summary>
    ''' Helper whose MyVal parses the displayed amounts and whose SQLDate formats the date for the
    ''' holiday query.
    ''' </summary>
    Private Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' Passed to every CalcularE110 call in this form, starting with the value True.
    ''' </summary>
    Private OperacaoProibida As Boolean = True
    Private ValorSaldo As Decimal = 0

#End Region

#Region ".:: Propriedades Publicas ::."

    ''' <summary>
    ''' Set by the caller before the form loads. Both connection strings go to every CaixaEntrada,
    ''' ApuracaoICMS and TSPEDMalote built here, and the centralizer one also backs the holiday
    ''' lookup.
    ''' </summary>
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    ''' <summary>
    ''' Taxpayer identifier set by the caller. It selects the CaixaEntrada record, scopes every
    ''' ApuracaoICMS call, is shown and printed as the CNPJ/CPF, and keys the delivery record.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Due day of the month as text. Load fills it from the record, and cmbUF_Click fills it from
    ''' the first E250 row if it is still empty. RetornaVencimento converts it with CInt, so it must
    ''' hold a number whenever that function runs.
    ''' </summary>
    Public DataVencimento As String = ""
    Public CodReceita As String = ""
    Public Valor As Decimal = 0
    ''' <summary>
    ''' "N" runs the E116 path with the UF selector hidden and "S" runs the E250 path per UF. Any
    ''' other value leaves the header labels cleared.
    ''' </summary>
    Public ST As String = "N"
    ''' <summary>
    ''' These fields are copied from the taxpayer record by Load and shown in the header labels; the
    ''' printout reads the labels rather than these fields.
    ''' </summary>
    Public CaixaEntradaNome As String
    Public CaixaEntradaIE As String
    Public CaixaEntradaCidade As String
    Public CaixaEntradaUF As String
    Public CaixaEntradaFone As String
    Public CaixaEntradaEndereco As String
    Public CaixaEntradaNro As String
    Public CaixaEntradaComplemento As String
    Public CaixaEntradaBairro As String
    Public CaixaEntradaCEP As String
    Public CaixaEntradaContato As String
    Public TSPED As String = "N"
    ''' <summary>
    ''' Passed to ProcessarMaloteEntrega as the user recorded with each print attempt.
    ''' </summary>
    Public MySettingsUsuarioLogin As String = ""
#End Region

    ''' <summary>
    ''' Clears the header, then loads the taxpayer record and the current month's obligations for
    ''' the branch chosen by ST. It finally decides whether the online guide or the printable panel
    ''' is shown. If the record is not found, it returns before that last step.
    ''' </summary>
    Private Sub frmGareICMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblRazaoSocial.Text = ""
        lblEndereco.Text = ""
        lblMunicipio.Text = ""
        lblUf.Text = ""
        lblTelefone.Text = ""
        lblCNAE.Text = ""
        lblIE.Text = ""
        lblCNPJCPF.Text = ""
        lblReferencia.Text = ""
        lblValorTotal.Text = ""

        If cmbCodReceita.Items.Count > 0 Then cmbCodReceita.Items.Clear()

        Dim Auto As ApuracaoICMS
        Dim DB As TORROREXFuncoes.CaixaEntrada

        If ST = "N" Then

            ' Without ST, the UF selector is hidden and the competence picker moves left into its
            ' place.
            cmbUF.Visible = False
            lblUFST.Visible = False
            dtpCompetencia.Location = New Point(305, 2)


            DB = New TORROREXFuncoes.CaixaEntrada(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)

            ' The connection string is overwritten with the centralizer one after construction, so
            ' the record is read from that database.
            DB.DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            DB.Identificacao = CaixaEntrada

            ' An unknown taxpayer ends loading here with all labels blank.
            If DB.SelectRegistro = False Then
                Exit Sub
            End If

            DataVencimento = DB.Dt_vencimento
            CodReceita = DB.Cod_Receita

            ' Starts the competence picker at the current month; the month/year text is converted
            ' implicitly to a date.
            dtpCompetencia.Value = Format(Now, "MM/yyyy")

            Auto = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)

            ' LimpaTela resets the amount to "0,00", so the check after the loop still sees "0,00"
            ' when no row supplied a value.
            LimpaTela()

            Auto.TrazObrigacoesE116(dtgE116, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"))

            ' Every row with a revenue code adds it to the combo and overwrites the labels. With
            ' several rows, the last one stays displayed until the user picks another code.
            For i As Integer = 0 To dtgE116.Rows.Count - 1

                If dtgE116.Rows(i).Cells("CodigoReceita").Value <> Nothing Then
                    cmbCodReceita.Items.Add(dtgE116.Rows(i).Cells("CodigoReceita").Value)
                    txtDataVenc.Text = Format(dtgE116.Rows(i).Cells("Vencimento").Value, "dd/MM/yyyy")
                    lblCodReceita.Text = dtgE116.Rows(i).Cells("CodigoReceita").Value.ToString.Trim
                    lblVl_Rec.Text = Format(Funcoes.MyVal(dtgE116.Rows(i).Cells("Valor").Value.ToString.Trim), "###,###,##0.00")
                End If

            Next i

            ' With no E116 amount, the E110 calculation runs instead. If the record supplied both
            ' a due day and a code, the amount to pay and a due date in the following month are
            ' shown. Example: competence 03 gives month "04", and RetornaVencimento moves the
            ' record's day in that month past weekends and holidays.
            If lblVl_Rec.Text = "0,00" Then

                Auto.CalcularE110(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida)

                If DataVencimento.Trim <> "" And CodReceita.Trim <> "" Then
                    txtDataVenc.Text = RetornaVencimento(Format(dtpCompetencia.Value.AddMonths(1).Month, "00"), Format(dtpCompetencia.Value.AddMonths(1).Year, "0000"))
                    lblCodReceita.Text = CodReceita.Trim
                    lblVl_Rec.Text = Format(Funcoes.MyVal(Auto.VL_ICMS_RECOLHER), "###,###,##0.00")
                End If

                ' An empty credit-balance string is skipped, so CDbl only receives a value. A
                ' positive balance is only reported; nothing is filled in.
                If Auto.VL_SLD_CREDOR_TRANSPORTAR <> "" Then
                    If CDbl(Auto.VL_SLD_CREDOR_TRANSPORTAR) > 0 Then
                        MsgBox("Há Saldo Credor no Período! " & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000"), MsgBoxStyle.Information, "MENSAGEM")
                    End If
                End If

            End If

            CaixaEntradaNome = DB.Nome
            CaixaEntradaIE = DB.IE.Trim
            CaixaEntradaCidade = DB.Cidade
            CaixaEntradaUF = DB.UF
            CaixaEntradaFone = DB.Telefone.Trim
            CaixaEntradaEndereco = DB.Endereco
            CaixaEntradaNro = DB.Nro
            CaixaEntradaComplemento = DB.Complemento
            CaixaEntradaBairro = DB.Bairro
            CaixaEntradaCEP = DB.CEP
            CaixaEntradaContato = DB.Contato

            lblRazaoSocial.Text = CaixaEntradaNome

            lblMunicipio.Text = CaixaEntradaCidade
            lblTelefone.Text = CaixaEntradaFone
            lblEndereco.Text = CaixaEntradaEndereco
            lblUf.Text = CaixaEntradaUF
            lblCNAE.Text = DB.CNAE
            lblIE.Text = CaixaEntradaIE
            lblCNPJCPF.Text = CaixaEntrada
            lblReferencia.Text = Format(Me.dtpCompetencia.Value, "MM/yyyy")

            ' Called directly to reformat the four charge fields and compute the first total.
            txtVL_Juros_mora_Leave(sender, e)

        ElseIf ST = "S" Then

            ' ST = "S" shows the UF selector and shifts the picker right to make room for it.
            cmbUF.Visible = True
            lblUFST.Visible = True
            dtpCompetencia.Location = New Point(409, 2)

            DB = New TORROREXFuncoes.CaixaEntrada(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
            DB.DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            DB.Identificacao = CaixaEntrada

            ' In this branch the taxpayer data is copied before the obligations are read, and only
            ' when the record exists.
            If DB.SelectRegistro = False Then
                Exit Sub
            Else
                CaixaEntradaNome = DB.Nome
                CaixaEntradaIE = DB.IE.Trim
                CaixaEntradaCidade = DB.Cidade
                CaixaEntradaUF = DB.UF
                CaixaEntradaFone = DB.Telefone.Trim
                CaixaEntradaEndereco = DB.Endereco
                CaixaEntradaNro = DB.Nro
                CaixaEntradaComplemento = DB.Complemento
                CaixaEntradaBairro = DB.Bairro
                CaixaEntradaCEP = DB.CEP
                CaixaEntradaContato = DB.Contato

                lblRazaoSocial.Text = CaixaEntradaNome
                lblMunicipio.Text = CaixaEntradaCidade
                lblTelefone.Text = CaixaEntradaFone
                lblEndereco.Text = CaixaEntradaEndereco
                lblUf.Text = CaixaEntradaUF
                lblCNAE.Text = DB.CNAE
                lblIE.Text = CaixaEntradaIE
                lblCNPJCPF.Text = CaixaEntrada

            End If

            dtpCompetencia.Value = Format(Now, "MM/yyyy")

            Dim secaixa As ApuracaoICMS
            secaixa = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)

            LimpaTela()

            ' PopulaUFGareST receives cmbUF and the competence, and the selection below depends on
            ' what it leaves in the combo.
            secaixa.PopulaUFGareST(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF)

            Dim UF As String = ""

            ' Selecting index 0 raises cmbUF.SelectedIndexChanged, so cmbUF_Click may load the
            ' E250 rows for that UF before the same load runs again below. With no UF, Load exits
            ' before the reference label and the site check.
            If cmbUF.Items.Count >= 1 Then
                cmbUF.SelectedIndex = 0
                UF = cmbUF.Text()
            ElseIf cmbUF.Items.Count = 0 Then
                Exit Sub
            End If

            ' E250 rows go into the same grid with the same column names as E116, so the loop and
            ' the code combo handler work unchanged.
            secaixa.TrazObrigacoesE250(dtgE116, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), UF)

            For i As Integer = 0 To dtgE116.Rows.Count - 1

                If dtgE116.Rows(i).Cells("CodigoReceita").Value <> Nothing Then
                    cmbCodReceita.Items.Add(dtgE116.Rows(i).Cells("CodigoReceita").Value)
                    txtDataVenc.Text = Format(dtgE116.Rows(i).Cells("Vencimento").Value, "dd/MM/yyyy")
                    lblCodReceita.Text = dtgE116.Rows(i).Cells("CodigoReceita").Value.ToString.Trim
                    lblVl_Rec.Text = Format(Funcoes.MyVal(dtgE116.Rows(i).Cells("Valor").Value.ToString.Trim), "###,###,##0.00")
                End If

            Next i

            ' Unlike the ST = "N" path, no due date or amount is derived from E110 here; the
            ' calculation only feeds the credit-balance message.
            If lblVl_Rec.Text = "0,00" Then
                secaixa.CalcularE110(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida)
                If secaixa.VL_SLD_CREDOR_TRANSPORTAR <> "" Then
                    If CDbl(secaixa.VL_SLD_CREDOR_TRANSPORTAR) > 0 Then
                        MsgBox("Há Saldo Credor no Período! " & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000"), MsgBoxStyle.Information, "MENSAGEM")
                    End If

                End If

            End If

            lblReferencia.Text = Format(Me.dtpCompetencia.Value, "MM/yyyy")

            txtVL_Juros_mora_Leave(sender, e)

        End If

        ' Runs only when the chosen branch finishes without an early exit.
        AbrePossivelSiteReceita()

    End Sub

    ''' <summary>
    ''' Hides the guide panel, then compares the competence as yyyyMM text against a fixed cutoff;
    ''' because both sides have six digits, text order matches date order. From the cutoff on, the
    ''' browser opens the state's guide page and the panel stays hidden. Earlier competences show
    ''' the panel for printing.
    ''' </summary>
    Private Sub AbrePossivelSiteReceita()

        pnlGuia.Visible = False

        If Format(dtpCompetencia.Value, "yyyyMM") >= "202202" Then
            ' Process.Start given a web address opens it in the default browser.
            System.Diagnostics.Process.Start("https://www4.fazenda.sp.gov.br/DareICMS/DareAvulso")
            MsgBox("Seu Navegador Internet esta sendo aberto no Site para emissão da Guia. VERIFIQUE!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            pnlGuia.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reloads the obligations for the competence now in the picker, which the picker's own
    ''' ValueChanged handler does not do. Charges are reset to zero and the code combo is left with
    ''' no selection, while the labels keep the last row's values.
    ''' </summary>
    Private Sub Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        If cmbCodReceita.Items.Count > 0 Then cmbCodReceita.Items.Clear()

        ' The site check runs first, so the browser can open before the data is reloaded.
        AbrePossivelSiteReceita()

        If ST = "N" Then

            Dim Auto As ApuracaoICMS

            Auto = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)

            LimpaTela()

            Auto.TrazObrigacoesE116(dtgE116, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"))

            For i As Integer = 0 To dtgE116.Rows.Count - 1

                If dtgE116.Rows(i).Cells("CodigoReceita").Value <> Nothing Then
                    cmbCodReceita.Items.Add(dtgE116.Rows(i).Cells("CodigoReceita").Value)
                    ' When no due day is known, the row's own due date is shown. Otherwise the
                    ' next month's date is rebuilt from the stored day, and in December the year
                    ' comes from AddYears. Example: competence 12/yyyy gives month "01" and year
                    ' yyyy+1.
                    If DataVencimento.Trim = "" Then
                        txtDataVenc.Text = Format(dtgE116.Rows(i).Cells("Vencimento").Value, "dd/MM/yyyy")
                    ElseIf Format(dtpCompetencia.Value.Month, "00") = "12" Then
                        txtDataVenc.Text = RetornaVencimento(Format(Me.dtpCompetencia.Value.AddMonths(1).Month, "00"), Format(dtpCompetencia.Value.AddYears(1).Year, "0000"))
                    Else
                        txtDataVenc.Text = RetornaVencimento(Format(Me.dtpCompetencia.Value.AddMonths(1).Month, "00"), Format(dtpCompetencia.Value.Year, "0000"))
                    End If
                    lblCodReceita.Text = dtgE116.Rows(i).Cells("CodigoReceita").Value.ToString.Trim
                    lblVl_Rec.Text = Format(Funcoes.MyVal(dtgE116.Rows(i).Cells("Valor").Value.ToString.Trim), "###,###,##0.00")
                End If

            Next i

            ' Same E110 fallback as in Load, using the due day and code read there.
            If lblVl_Rec.Text = "0,00" Then

                Auto.CalcularE110(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida)

                If DataVencimento.Trim <> "" And CodReceita.Trim <> "" Then
                    txtDataVenc.Text = RetornaVencimento(Format(dtpCompetencia.Value.AddMonths(1).Month, "00"), Format(dtpCompetencia.Value.AddMonths(1).Year, "0000"))
                    lblCodReceita.Text = CodReceita.Trim
                    lblVl_Rec.Text = Format(Funcoes.MyVal(Auto.VL_ICMS_RECOLHER), "###,###,##0.00")
                End If

                If Auto.VL_SLD_CREDOR_TRANSPORTAR <> "" Then
                    If CDbl(Auto.VL_SLD_CREDOR_TRANSPORTAR) > 0 Then
                        MsgBox("Há Saldo Credor no Período! " & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000"), MsgBoxStyle.Information, "MENSAGEM")
                    End If
                End If

            End If

            lblReferencia.Text = Format(Me.dtpCompetencia.Value, "MM/yyyy")

            ' Charges are reset with a dot decimal. The Leave call below passes them through MyVal
            ' and reformats them before the total is computed.
            txtVL_Juros_mora.Text = "0.00"
            txtVL_Multa_Mora.Text = "0.00"
            txtVL_AcrescFinanceiro.Text = "0.00"
            txtVl_HonorariosAdvocaricios.Text = "0.00"

            txtVL_Juros_mora_Leave(sender, e)

            cmbCodReceita.SelectedIndex = -1

        ElseIf ST = "S" Then

            Dim secaixa As ApuracaoICMS

            secaixa = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)

            LimpaTela()

            secaixa.PopulaUFGareST(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF)

            Dim UF As String = ""

            ' With no UF, this path continues with an empty UF, whereas Load exits.
            If cmbUF.Items.Count >= 1 Then
                cmbUF.SelectedIndex = 0
                UF = cmbUF.Text()
            ElseIf cmbUF.Items.Count = 0 Then

            End If

            secaixa.TrazObrigacoesE250(dtgE116, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), UF)

            For i As Integer = 0 To dtgE116.Rows.Count - 1

                If dtgE116.Rows(i).Cells("CodigoReceita").Value <> Nothing Then
                    cmbCodReceita.Items.Add(dtgE116.Rows(i).Cells("CodigoReceita").Value)
                    txtDataVenc.Text = Format(dtgE116.Rows(i).Cells("Vencimento").Value, "dd/MM/yyyy")
                    lblCodReceita.Text = dtgE116.Rows(i).Cells("CodigoReceita").Value.ToString.Trim
                    lblVl_Rec.Text = Format(Funcoes.MyVal(dtgE116.Rows(i).Cells("Valor").Value.ToString.Trim), "###,###,##0.00")
                End If

            Next i

            If lblVl_Rec.Text = "0,00" Then

                secaixa.CalcularE110(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida)

                If secaixa.VL_SLD_CREDOR_TRANSPORTAR <> "" Then
                    If CDbl(secaixa.VL_SLD_CREDOR_TRANSPORTAR) > 0 Then
                        MsgBox("Há Saldo Credor no Período! " & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000"), MsgBoxStyle.Information, "MENSAGEM")
                    End If
                End If

            End If

            lblReferencia.Text = Format(Me.dtpCompetencia.Value, "MM/yyyy")

            txtVL_Juros_mora.Text = "0.00"
            txtVL_Multa_Mora.Text = "0.00"
            txtVL_AcrescFinanceiro.Text = "0.00"
            txtVl_HonorariosAdvocaricios.Text = "0.00"

            txtVL_Juros_mora_Leave(sender, e)

            cmbCodReceita.SelectedIndex = -1

        End If

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Close followed by Dispose releases the form and its controls.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shared by the four charge boxes and also called directly after every reload. It reparses
    ''' each box with MyVal, writes it back with two decimals, and sets lblValorTotal to the sum of
    ''' the four charges plus lblVl_Rec. Example: an amount of 100,00 with juros 2 and multa 3 gives
    ''' a total of 105,00 under a comma-decimal culture.
    ''' </summary>
    Private Sub txtVL_Juros_mora_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVL_Juros_mora.Leave, txtVL_Multa_Mora.Leave, txtVL_AcrescFinanceiro.Leave, txtVl_HonorariosAdvocaricios.Leave

        txtVL_AcrescFinanceiro.Text = Format(Funcoes.MyVal(txtVL_AcrescFinanceiro.Text), "###,###,##0.00")
        txtVl_HonorariosAdvocaricios.Text = Format(Funcoes.MyVal(txtVl_HonorariosAdvocaricios.Text), "###,###,##0.00")
        txtVL_Juros_mora.Text = Format(Funcoes.MyVal(txtVL_Juros_mora.Text), "###,###,##0.00")
        txtVL_Multa_Mora.Text = Format(Funcoes.MyVal(txtVL_Multa_Mora.Text), "###,###,##0.00")

        lblValorTotal.Text = Format(Funcoes.MyVal(lblVl_Rec.Text) + Funcoes.MyVal(txtVL_AcrescFinanceiro.Text) + Funcoes.MyVal(txtVl_HonorariosAdvocaricios.Text) + _
        Funcoes.MyVal(txtVL_Juros_mora.Text) + Funcoes.MyVal(txtVL_Multa_Mora.Text), "###,###,##0.00")


    End Sub

    ''' <summary>
    ''' Resets the combo, grid and amount fields before each load, starting the amount and total at
    ''' "0,00", which is the value the E110 fallback checks test for. It does not touch the header
    ''' labels, the charge boxes or cmbUF.
    ''' </summary>
    Private Sub LimpaTela()

        cmbCodReceita.Items.Clear()
        dtgE116.DataSource = Nothing
        txtDataVenc.Text = ""
        lblCodReceita.Text = ""
        lblVl_Rec.Text = "0,00"
        lblValorTotal.Text = "0,00"
        txtOberservacoes.Text = ""

    End Sub

    ''' <summary>
    ''' Builds one GAREICMS row from what is on screen and shows the report modally. Only after the
    ''' viewer closes does it record the delivery through ProcessarMaloteEntrega with an empty error
    ''' text. Any exception, including a CDec that cannot parse a field, shows its message and
    ''' records the same delivery with the exception text instead.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        Try

            Dim Dt As New Relatorio.GAREICMSDataTable
            Dt.Namespace = "GAREICMS"

            Dim Linha As Relatorio.GAREICMSRow = Dt.NewRow

            With Linha

                Linha.RazaoSocial = lblRazaoSocial.Text
                Linha.Municipio = lblMunicipio.Text
                Linha.Telefone = lblTelefone.Text
                Linha.Endereco = lblEndereco.Text
                Linha.UF = lblUf.Text
                Linha.CNPJ = CaixaEntrada
                Linha.Observacoes = txtOberservacoes.Text
                Linha.DataVencimento = txtDataVenc.Text
                Linha.CodReceita = lblCodReceita.Text
                Linha.IE = lblIE.Text
                Linha.DataReferencia = lblReferencia.Text
                ' Amounts come from the displayed text, so CDec parses them with the current
                ' culture, including the thousands separators that the formatting inserts.
                Linha.ValorReceita = CDec(lblVl_Rec.Text)
                Linha.ValorJuroMora = CDec(txtVL_Juros_mora.Text)
                Linha.ValorMultaMora = CDec(txtVL_Multa_Mora.Text)
                Linha.ValorAcrescFinanceiro = CDec(txtVL_AcrescFinanceiro.Text)
                Linha.ValorHonorariosAdvocaticios = CDec(txtVl_HonorariosAdvocaricios.Text)
                Linha.ValorTotal = CDec(lblValorTotal.Text)
                Linha.CNAE = lblCNAE.Text

            End With

            Dt.Rows.Add(Linha)

            Dim DS As New DataSet
            DS.Tables.Add(Dt)

            Dim Rel As New rpt_GAREICMS
            Rel.SetDataSource(DS)

            Dim Relatorio As New rptViewer
            Relatorio.rptDocument = Rel
            Relatorio.ShowDialog()

            Dim Malote As New TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
            Malote.ProcessarMaloteEntrega(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), "GARE", "", MySettingsUsuarioLogin)

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Dim Malote As New TSPEDMalote(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
            Malote.ProcessarMaloteEntrega(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), "GARE", ex.ToString, MySettingsUsuarioLogin)

        End Try

    End Sub

    ''' <summary>
    ''' Lets the user switch among several codes from the grid. The row whose code matches the combo
    ''' text refills the due date, code and amount, and the total is recomputed. With no matching
    ''' row, as after SelectedIndex = -1, the previous values stay and only the reference and total
    ''' are refreshed.
    ''' </summary>
    Private Sub cmbCodReceita_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCodReceita.SelectedIndexChanged

        For i As Integer = 0 To dtgE116.Rows.Count - 1
            If dtgE116.Rows(i).Cells("CodigoReceita").Value <> Nothing Then
                If cmbCodReceita.Text.Trim = dtgE116.Rows(i).Cells("CodigoReceita").Value.ToString.Trim Then
                    txtDataVenc.Text = Format(dtgE116.Rows(i).Cells("Vencimento").Value, "dd/MM/yyyy")
                    lblCodReceita.Text = dtgE116.Rows(i).Cells("CodigoReceita").Value.ToString.Trim
                    lblVl_Rec.Text = Format(Funcoes.MyVal(dtgE116.Rows(i).Cells("Valor").Value.ToString.Trim), "###,###,##0.00")
                End If
            End If
        Next i
        lblReferencia.Text = Format(Me.dtpCompetencia.Value, "MM/yyyy")
        txtVL_Juros_mora_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Builds a date from Ano, Mes and the day in DataVencimento, then moves it forward until it is
    ''' a weekday not listed as a holiday. Saturday jumps two days to Monday, while Sunday and a
    ''' holiday each move one day, and every new date is tested again. Example: a day 20 that falls
    ''' on a Saturday becomes Monday the 22nd, and if that day is a holiday, Tuesday the 23rd.
    ''' DateSerial rolls a day past the month's end into the next month.
    ''' </summary>
    Private Function RetornaVencimento(ByVal Mes As String, ByVal Ano As String) As Date
        Dim Data As Date = DateSerial(CInt(Ano), CInt(Mes), CInt(DataVencimento))
TentaRetornarProximoDiaUtil:
        If Data.DayOfWeek = DayOfWeek.Sunday Then
            Data = DateAdd(DateInterval.Day, 1, Data)
        ElseIf Data.DayOfWeek = DayOfWeek.Saturday Then
            Data = DateAdd(DateInterval.Day, 2, Data)
        ElseIf VerificaFeriados(CaixaEntrada, CStr(Data)) Then
            Data = DateAdd(DateInterval.Day, 1, Data)
        Else
            GoTo RetornaProximoDiaUtil
        End If
        ' Reached after every move, so the new date goes through all three tests again.
        GoTo TentaRetornarProximoDiaUtil
RetornaProximoDiaUtil:
        Return Data
    End Function

    ''' <summary>
    ''' Returns True when the centralizer's holiday table has a row for the date. Errors are shown
    ''' in a message box and yield False, so the date is then treated as a business day. The
    ''' connection is closed in Finally whether or not the query succeeds.
    ''' </summary>
    Private Function VerificaFeriados(ByVal CaixaEntrada As String, ByVal Data As String) As Boolean

        Dim Resposta As Boolean = False

        Dim DB As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Reader As OleDbDataReader

        Try

            DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
            Comando.Connection = DB

            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim SQL As String = "Select 1 From TORROREXFeriados"
            ' The date text is CStr of a Date, turned into SQL date syntax by SQLDate before being
            ' appended.
            SQL = SQL & " Where Data = " & Funcoes.SQLDate(Data, "S", "")

            Comando.CommandText = SQL

            Reader = Comando.ExecuteReader()

            If Reader.Read Then
                Resposta = True
            End If

            Reader.Close()

        Catch ex_OleDb As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex_OleDb.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        Return Resposta

    End Function

    ''' <summary>
    ''' Handles SelectedIndexChanged despite its name, and acts only for ST = "S" with a non-empty
    ''' UF. It reloads the E250 rows for that UF, enables editing of the due date, adopts the first
    ''' row's due day when none is known, resets the charges and recomputes the total.
    ''' </summary>
    Private Sub cmbUF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUF.SelectedIndexChanged

        If ST = "S" Then
            If Not cmbUF.Text = "" Then
                Dim Auto As ApuracaoICMS


                Auto = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)

                LimpaTela()
                txtDataVenc.ReadOnly = False
                txtDataVenc.Enabled = True
                Auto.TrazObrigacoesE250(dtgE116, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF.Text)

                For i As Integer = 0 To dtgE116.Rows.Count - 1

                    If dtgE116.Rows(i).Cells("CodigoReceita").Value <> Nothing Then
                        cmbCodReceita.Items.Add(dtgE116.Rows(i).Cells("CodigoReceita").Value)
                        If DataVencimento = "" Then
                            ' The day number becomes the text that RetornaVencimento later reads;
                            ' once set, it is not replaced by later rows or UFs.
                            DataVencimento = CDate(dtgE116.Rows(i).Cells("Vencimento").Value).Day
                        End If
                        txtDataVenc.Text = Format(dtgE116.Rows(i).Cells("Vencimento").Value, "dd/MM/yyyy")
                        lblCodReceita.Text = dtgE116.Rows(i).Cells("CodigoReceita").Value.ToString.Trim
                        lblVl_Rec.Text = Format(Funcoes.MyVal(dtgE116.Rows(i).Cells("Valor").Value.ToString.Trim), "###,###,##0.00")
                    End If

                Next i

                ' Same credit-balance check as in Load, with no amount or due date taken from
                ' E110.
                If lblVl_Rec.Text = "0,00" Then

                    Auto.CalcularE110(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), OperacaoProibida)

                    If Auto.VL_SLD_CREDOR_TRANSPORTAR <> "" Then
                        If CDbl(Auto.VL_SLD_CREDOR_TRANSPORTAR) > 0 Then
                            MsgBox("Há Saldo Credor no Período! " & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000"), MsgBoxStyle.Information, "MENSAGEM")
                        End If

                    End If

                End If

                lblReferencia.Text = Format(Me.dtpCompetencia.Value, "MM/yyyy")

                txtVL_Juros_mora.Text = "0.00"
                txtVL_Multa_Mora.Text = "0.00"
                txtVL_AcrescFinanceiro.Text = "0.00"
                txtVl_HonorariosAdvocaricios.Text = "0.00"

                txtVL_Juros_mora_Leave(sender, e)

                cmbCodReceita.SelectedIndex = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty, so changing the competence reloads nothing until Refresh is clicked.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged

    End Sub

End Class
