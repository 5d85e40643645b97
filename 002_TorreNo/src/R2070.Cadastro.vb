' Windows form logic for building and saving an R2070 record. Fixed "code - description" lists
' fill the combo boxes. Entered values are copied into a TORROREXFuncoes.R2070Funcoes object,
' which validates them, generates the XML and saves it. The form's shared state includes the two
' connection strings, CaixaEntrada and CodPagtoClass. These are handed to every helper object or
' dialog the form creates, and CodPagtoClass is set by the payment-code lookup dialog before it is
' forwarded on save. The save handler recovers each code from the selected combo text by position,
' so the leading code format of every list entry must stay in step with the Substring or Split
' call that reads it. The new-record button clears the fields, then reruns the load handler and
' puts the cursor in the ID box.
Partial Public Class R2070
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every entry starts with a two-digit code, which the save handler reads with Substring(0, 2);
    ''' for example "40 - Não retenção IRRF..." yields "40".
    ''' </summary>
    Private Sub PreencheCombocmbformaTributacao()

        ' The list is cleared before being refilled, so calling this routine again rebuilds it
        ' instead of appending a second copy of every entry.
        If cmbformaTributacaoExt.Items.Count > 0 Then
            cmbformaTributacaoExt.Items.Clear()
        End If

        cmbformaTributacaoExt.Items.Add("10 - Retenção do IRRF - alíquota padrão")
        cmbformaTributacaoExt.Items.Add("11 - Retenção do IRRF - alíquota da tabela progressiva")
        cmbformaTributacaoExt.Items.Add("12 - Retenção do IRRF - alíquota diferenciada (países com tributação favorecida)")
        cmbformaTributacaoExt.Items.Add("13 - Retenção do IRRF - alíquota limitada conforme cláusula em convênio")
        cmbformaTributacaoExt.Items.Add("30 - Retenção do IRRF - outras hipóteses")
        cmbformaTributacaoExt.Items.Add("40 - Não retenção IRRF - isenção estabelecida em convênio")
        cmbformaTributacaoExt.Items.Add("41 - Não retenção do IRRF - isenção prevista em lei interna")
        cmbformaTributacaoExt.Items.Add("42 - Não retenção do IRRF - alíquota Zero prevista em lei interna")
        cmbformaTributacaoExt.Items.Add("43 - Não retenção do IRRF - pagamento antecipado do imposto")
        cmbformaTributacaoExt.Items.Add("44 - Não retenção do IRRF - medida Judicial")
        cmbformaTributacaoExt.Items.Add("50 - Não retenção do IRRF - outras hipóteses")

        ' No entry is selected after filling, so unless the user picks one, the save handler skips
        ' the guarded assignment and formaTributacaoExt is left unset.
        cmbformaTributacaoExt.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Every code in this list is exactly three digits, which is what allows the save handler to
    ''' cut a fixed Substring(0, 3); for example "120 - Lucros e dividendos distribuídos" yields
    ''' "120".
    ''' </summary>
    Private Sub PreencheCombocmbtpRendimento()

        If cmbtpRendimentoExt.Items.Count > 0 Then
            cmbtpRendimentoExt.Items.Clear()
        End If

        cmbtpRendimentoExt.Items.Add("100 - Rendas de propriedade imobiliária")
        cmbtpRendimentoExt.Items.Add("110 - Rendas do transporte internacional")
        cmbtpRendimentoExt.Items.Add("120 - Lucros e dividendos distribuídos")
        cmbtpRendimentoExt.Items.Add("130 - Juros")
        cmbtpRendimentoExt.Items.Add("140 - Royalties")
        cmbtpRendimentoExt.Items.Add("150 - Ganhos de Capital")
        cmbtpRendimentoExt.Items.Add("160 - Rendas do trabalho sem vínculo empregatício")
        cmbtpRendimentoExt.Items.Add("170 - Renda do trabalho com vínculo empregatício")
        cmbtpRendimentoExt.Items.Add("180 - Remuneração de administradores")
        cmbtpRendimentoExt.Items.Add("190 - Rendas de artistas e de esportistas")
        cmbtpRendimentoExt.Items.Add("200 - Pensões")
        cmbtpRendimentoExt.Items.Add("210 - Pagamentos governamentais")
        cmbtpRendimentoExt.Items.Add("220 - Rendas de prodessores e pesquisadores")
        cmbtpRendimentoExt.Items.Add("230 - Rendas de estudantes e aprendizes")
        cmbtpRendimentoExt.Items.Add("240 - Rendimentos de empregados ou contratados - COPA")
        cmbtpRendimentoExt.Items.Add("250 - Prêmios de árbitros, jogadores de futebol e outros membros das delegações - COPA")
        cmbtpRendimentoExt.Items.Add("300 - Outras rendas")

        cmbtpRendimentoExt.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The target combo is a parameter, so this one list can fill several controls; for each of
    ''' them, the save handler reads back only the first character ("1" or "2").
    ''' </summary>
    Private Sub PreencheComboOrigemRecursos(ByRef combobox As ComboBox)


        If combobox.Items.Count > 0 Then
            combobox.Items.Clear()
        End If

        ' The leading digit is the value the save handler forwards, so the digit must stay the
        ' first character of the text.
        combobox.Items.Add("1 - Recursos do próprio declarante")
        combobox.Items.Add("2 - Recursos de terceiros - Declarante é a Instituição Financeira responsável apenas pelo repasse dos valores")

        combobox.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Fills any combo passed in with the two inscription types; the save handler stores the first
    ''' character of the selected text, "1" or "2".
    ''' </summary>
    Private Sub PreencheCombocmbtpInscAdvogado(ByRef combobox As ComboBox)

        If combobox.Items.Count > 0 Then
            combobox.Items.Clear()
        End If

        combobox.Items.Add("1 - Pessoa Jurídica")
        combobox.Items.Add("2 - Pessoa Física")

        combobox.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Process type for this group: the first character, "1" or "2", is what the save handler
    ''' passes as tpProcRRA.
    ''' </summary>
    Private Sub PreencheCombotpProcRRA()

        If cmbtpProcRRA.Items.Count > 0 Then
            cmbtpProcRRA.Items.Clear()
        End If

        cmbtpProcRRA.Items.Add("1 - Administrativo")
        cmbtpProcRRA.Items.Add("2 - Judicial")

        cmbtpProcRRA.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Reference-period indicator; the save handler passes on only the leading digit of the
    ''' selected item.
    ''' </summary>
    Private Sub PreencheComboboxindPerReferencia()

        If cmbindPerReferenciaPF.Items.Count > 0 Then
            cmbindPerReferenciaPF.Items.Clear()
        End If

        cmbindPerReferenciaPF.Items.Add("1 - Folha de Pagamento Mensal")
        cmbindPerReferenciaPF.Items.Add("2 - Folha do Décimo Terceiro Salário")

        cmbindPerReferenciaPF.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Codes here run from 1 to 11, so their width varies. The save handler therefore splits on the
    ''' first space instead of cutting a fixed length: "10 - Bolsa de estudo..." yields "10", where
    ''' Substring(0, 1) would wrongly give "1".
    ''' </summary>
    Private Sub PreencheComboboxcmbtpIsencao()

        If cmbtpIsencaoPF.Items.Count > 0 Then
            cmbtpIsencaoPF.Items.Clear()
        End If

        cmbtpIsencaoPF.Items.Add("1 - Parcela Isenta 65 anos")
        cmbtpIsencaoPF.Items.Add("2 - Diária e Ajuda de Custo")
        cmbtpIsencaoPF.Items.Add("3 - Indenização e rescisão de contrato, inclusive a título de PDV")
        cmbtpIsencaoPF.Items.Add("4 - Abono pecuniário")
        cmbtpIsencaoPF.Items.Add("5 - Outros (especificar)")
        cmbtpIsencaoPF.Items.Add("6 - Lucros e dividendos pagos a partir de 1996")
        cmbtpIsencaoPF.Items.Add("7 - Valores pagos a titular ou sócio de microempresa ou empresa de pequeno porte, exceto pró-labore e alugueis")
        cmbtpIsencaoPF.Items.Add("8 - Pensão, aposentadoria ou reforma por moléstia grave ou acidente em serviço")
        cmbtpIsencaoPF.Items.Add("9 - Benefícios indiretos e/ou reembolso de despesas recebidas por voluntário da copa do mundo ou da copa das confederações")
        cmbtpIsencaoPF.Items.Add("10 - Bolsa de estudo recebida por médico-residente")
        cmbtpIsencaoPF.Items.Add("11 - Complementação de aposentadoria, correspondente às contribuições efetuadas no período de 01/01/1989 a 31/12/1995")


        cmbtpIsencaoPF.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Deduction types 1 to 6 are all single digits, so the save handler's Substring(0, 1) recovers
    ''' the whole code.
    ''' </summary>
    Private Sub PreencheComboboxcmbindTpDeducao()

        If cmbindTpDeducaoPF.Items.Count > 0 Then
            cmbindTpDeducaoPF.Items.Clear()
        End If

        cmbindTpDeducaoPF.Items.Add("1 - Previdência Oficial")
        cmbindTpDeducaoPF.Items.Add("2 - Previdência Privada")
        cmbindTpDeducaoPF.Items.Add("3 - Fapi")
        cmbindTpDeducaoPF.Items.Add("4 - Funpresp")
        cmbindTpDeducaoPF.Items.Add("5 - Pensão Alimentícia")
        cmbindTpDeducaoPF.Items.Add("6 - Dependentes")


        cmbindTpDeducaoPF.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Yes/no indicator stored as its first letter, "S" or "N", by the save handler.
    ''' </summary>
    Private Sub PreencheComboboxindSuspExig()

        If cmbindSuspExigPF.Items.Count > 0 Then
            cmbindSuspExigPF.Items.Clear()
        End If

        cmbindSuspExigPF.Items.Add("S - Sim")
        cmbindSuspExigPF.Items.Add("N - Não")

        cmbindSuspExigPF.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Same S/N pattern as the suspension indicator; the first letter becomes indDecTerceiroPF.
    ''' </summary>
    Private Sub PreencheComboboxcmbindDecTerceiro()

        If cmbindDecTerceiroPF.Items.Count > 0 Then
            cmbindDecTerceiroPF.Items.Clear()
        End If

        cmbindDecTerceiroPF.Items.Add("S - Sim")
        cmbindDecTerceiroPF.Items.Add("N - Não")

        cmbindDecTerceiroPF.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' NIF situation codes 1 to 3; the save handler forwards the single leading digit as indNIF.
    ''' </summary>
    Private Sub PreencheComboboxindNIF()

        If cmbindNIF.Items.Count > 0 Then
            cmbindNIF.Items.Clear()
        End If

        cmbindNIF.Items.Add("1 - Beneficiário com NIF")
        cmbindNIF.Items.Add("2 - Beneficiário dispensado do NIF")
        cmbindNIF.Items.Add("3 - País não exige NIF")

        cmbindNIF.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' The helper object fills the country combo itself, using both connection strings. The save
    ''' handler later reads cmbPaisResid.SelectedValue rather than its text, so what gets stored
    ''' depends on how the helper binds the list. Any exception is reported in a message box and not
    ''' rethrown.
    ''' </summary>
    Public Sub PreencheComboPaises()
        Try

            Dim R2070Funcoes As New TORROREXFuncoes.R2070Funcoes
            R2070Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R2070Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R2070Funcoes.PreencheComboPaises(cmbPaisResid)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a proposed record ID and writes it to txtID. The save handler reads txtID.Text as the
    ''' ID, so an ID that is never built, or is edited by hand, is what gets saved.
    ''' </summary>
    Public Sub BuscaID()
        Try
            Dim R2070Funcoes As New TORROREXFuncoes.R2070Funcoes
            R2070Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R2070Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER

            Dim ID As String = ""
            ' The ID is built as "1", then the first 8 characters of CaixaEntrada right-padded
            ' with zeros to 14, then the current time as 14 digits (yyyyMMddHHmmss), then the
            ' value returned by BuscaUltimoIDR2070. For example, if CaixaEntrada is
            ' "12345678000199", the middle part becomes "12345678000000", giving a fixed
            ' 29-character prefix before the appended value. A CaixaEntrada shorter than 8
            ' characters is still padded out to 14.
            ID = "1" + Mid(CaixaEntrada, 1, 8).PadRight(14, "0"c) + Format(Date.Now, "yyyyMMddHHmmss") & R2070Funcoes.BuscaUltimoIDR2070
            txtID.Text = ID

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rectification indicator: the save handler forwards "1" or "2" as indRetif, depending on the
    ''' selection.
    ''' </summary>
    Private Sub PreencheComboboxcmbIndRetif()

        If cmbIndRetif.Items.Count > 0 Then
            cmbIndRetif.Items.Clear()
        End If

        cmbIndRetif.Items.Add("1 - Arquivo original")
        cmbIndRetif.Items.Add("2 - Arquivo de retificação")

        cmbIndRetif.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Unlike the other fill routines, this one preselects the first entry ("1 - Pessoa Jurídica").
    ''' LimpaTela sets it back to -1, so after a clear the field stays unset unless the user picks
    ''' one.
    ''' </summary>
    Private Sub PreencheComboboxcmbtpInscBenef()

        If cmbtpInscBenef.Items.Count > 0 Then
            cmbtpInscBenef.Items.Clear()
        End If

        cmbtpInscBenef.Items.Add("1 - Pessoa Jurídica")
        cmbtpInscBenef.Items.Add("2 - Pessoa Física")

        cmbtpInscBenef.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Copies every control into a fresh R2070Funcoes instance, then calls ValidaConteudo,
    ''' GeraR2070XML and SalvaR2070 in that order. A combo with no selection leaves its property
    ''' untouched. Any exception from any step stops the sequence and is shown as a message.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGerar.Click
        Try
            Dim R2070Funcoes As New TORROREXFuncoes.R2070Funcoes
            R2070Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            R2070Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            R2070Funcoes.CaixaEntrada = CaixaEntrada
            R2070Funcoes.Usuario = MySettingsUsuarioLogin
            ' The year and month come from dtpGeracao, while perApur at the next step comes from
            ' the separate dtpperApur picker in "yyyy-MM" form, so the two dates can differ.
            R2070Funcoes.Ano = dtpGeracao.Value.Year
            R2070Funcoes.Mes = dtpGeracao.Value.Month
            ' CodPagtoClass is only ever set by the payment-code lookup dialog, so a code typed
            ' straight into txtcodPgto is sent with whatever description was last chosen.
            R2070Funcoes.CodPagtoClass = CodPagtoClass 'PASSA A DESCRICAO DO CODIGO PARA A FUNCAO
            R2070Funcoes.ID = txtID.Text

            ' This guard repeats for every combo: with nothing selected, Text is not cut and the
            ' property keeps its default value.
            If cmbIndRetif.SelectedIndex <> -1 Then
                R2070Funcoes.indRetif = cmbIndRetif.Text.Substring(0, 1)
            End If

            R2070Funcoes.nrRecibo = txtnrRecibo.Text
            R2070Funcoes.perApur = Format(dtpperApur.Value, "yyyy-MM")
            ' These header values are fixed here and not taken from the form; tpInsc "1" goes with
            ' nrInsc set to CaixaEntrada.
            R2070Funcoes.tpAmb = "3"
            R2070Funcoes.procEmi = "1"
            R2070Funcoes.verProc = "1"
            R2070Funcoes.tpInsc = "1"
            R2070Funcoes.nrInsc = CaixaEntrada
            R2070Funcoes.codPgto = txtcodPgto.Text

            If cmbtpInscBenef.SelectedIndex <> -1 Then
                R2070Funcoes.tpInscBenef = cmbtpInscBenef.Text.Substring(0, 1)
            End If

            R2070Funcoes.nrInscBenef = txtnrInscBenef.Text
            R2070Funcoes.nmRazaoBenef = txtnmRazaoBenef.Text
            ' SelectedValue is Nothing when no country is selected; that case is not guarded like
            ' the text-based combos are.
            R2070Funcoes.PaisResid = cmbPaisResid.SelectedValue
            R2070Funcoes.codPostal = txtcodPostal.Text
            R2070Funcoes.dscLograd = txtdscLograd.Text
            R2070Funcoes.nrLograd = txtnrLograd.Text
            R2070Funcoes.complem = txtcomplem.Text
            R2070Funcoes.bairro = txtbairro.Text
            R2070Funcoes.cidade = txtcidade.Text

            If cmbindNIF.SelectedIndex <> -1 Then
                R2070Funcoes.indNIF = cmbindNIF.Text.Substring(0, 1)
            End If
            R2070Funcoes.nifBenef = txtnifBenef.Text
            R2070Funcoes.relFontePagad = txtrelFontePagad.Text
            ' The date pickers are passed as their Text, so the string follows the control's
            ' display format; perRefPagtoPF further down is passed as Value instead.
            R2070Funcoes.dtLaudo = dtpdtLaudo.Text

            If cmbtpInscEstab.SelectedIndex <> -1 Then
                R2070Funcoes.tpInscEstab = cmbtpInscEstab.Text.Substring(0, 1)
            End If

            R2070Funcoes.nrInscEstab = txtnrInscEstab.Text
            R2070Funcoes.dtPagtoExt = dtpdtPagtoExt.Text
            R2070Funcoes.vlrPgtoExt = txtvlrPgtoExt.Text
            R2070Funcoes.vlrRetExt = txtvlrRetExt.Text

            If cmbtpRendimentoExt.SelectedIndex <> -1 Then
                ' A fixed three-character cut is needed because every income-type code in the list
                ' is three digits.
                R2070Funcoes.tpRendimentoExt = cmbtpRendimentoExt.Text.Substring(0, 3)
            End If

            If cmbformaTributacaoExt.SelectedIndex <> -1 Then
                R2070Funcoes.formaTributacaoExt = cmbformaTributacaoExt.Text.Substring(0, 2)
            End If


            R2070Funcoes.dtPagtoPJ = dtpdtPagtoPJ.Text
            R2070Funcoes.vlrRendTributavelPJ = txtvlrRendTributavelPJ.Text
            R2070Funcoes.vlrRetPJ = txtvlrRetPJ.Text

            R2070Funcoes.dtPgtoPF = dtpdtPgtoPF.Text

            If cmbindSuspExigPF.SelectedIndex <> -1 Then
                R2070Funcoes.indSuspExigPF = cmbindSuspExigPF.Text.Substring(0, 1)
            End If

            If cmbindDecTerceiroPF.SelectedIndex <> -1 Then
                R2070Funcoes.indDecTerceiroPF = cmbindDecTerceiroPF.Text.Substring(0, 1)
            End If

            R2070Funcoes.vlrRendTributavelPF = txtvlrRendTributavelPF.Text
            R2070Funcoes.vlrIRFPF = txtvlrIRFPF.Text

            If cmbindTpDeducaoPF.SelectedIndex <> -1 Then
                R2070Funcoes.indTpDeducaoPF = cmbindTpDeducaoPF.Text.Substring(0, 1)
            End If

            R2070Funcoes.vlrDeducaoPF = txtvlrDeducaoPF.Text

            If cmbtpIsencaoPF.SelectedIndex <> -1 Then
                ' The code is taken as everything before the first space, because exemption codes
                ' can be one or two digits.
                R2070Funcoes.tpIsencaoPF = cmbtpIsencaoPF.Text.Split(" "c)(0)
            End If

            R2070Funcoes.vlrIsentoPF = txtvlrIsentoPF.Text
            R2070Funcoes.descRendimentoPF = txtdescRendimentoPF.Text

            If cmbindPerReferenciaPF.SelectedIndex <> -1 Then
                R2070Funcoes.indPerReferenciaPF = cmbindPerReferenciaPF.Text.Substring(0, 1)
            End If

            R2070Funcoes.perRefPagtoPF = dtpperRefPagtoPF.Value
            R2070Funcoes.vlrRendTributavelCompPF = txtvlrRendTributavelCompPF.Text
            R2070Funcoes.vlrCompAnoCalendPF = txtvlrCompAnoCalendPF.Text
            R2070Funcoes.vlrCompAnoAntPF = txtvlrCompAnoAntPF.Text

            If cmbtpProcRRA.SelectedIndex <> -1 Then
                R2070Funcoes.tpProcRRA = cmbtpProcRRA.Text.Substring(0, 1)
            End If

            R2070Funcoes.nrProcRRA = txtnrProcRRA.Text
            R2070Funcoes.codSuspRRA = txtcodSuspRRA.Text
            R2070Funcoes.natRRA = txtnatRRA.Text
            ' Passed as .Value, not .Text like the neighbouring fields, so this control holds a
            ' numeric value.
            R2070Funcoes.qtdMesesRRA = txtqtdMesesRRA.Value
            R2070Funcoes.vlrDespCustasCJ = txtvlrDespCustasCJ.Text
            R2070Funcoes.vlrDespAdvogadosCJ = txtvlrDespAdvogadosCJ.Text

            If cmbtpInscAdvogadoCJ.SelectedIndex <> -1 Then
                R2070Funcoes.tpInscAdvogadoCJ = cmbtpInscAdvogadoCJ.Text.Substring(0, 1)
            End If

            R2070Funcoes.nrInscAdvogadoCJ = txtnrInscAdvogadoCJ.Text
            R2070Funcoes.vlrAdvogadoCJ = txtvlrAdvogadoCJ.Text
            R2070Funcoes.nrProcJudDJ = txtnrProcJudDJ.Text
            R2070Funcoes.codSuspJudDJ = txtcodSuspJudDJ.Text

            If cmbindOrigemRecursosDJ.SelectedIndex <> -1 Then
                R2070Funcoes.indOrigemRecursosDJ = cmbindOrigemRecursosDJ.Text.Substring(0, 1)
            End If

            R2070Funcoes.cnpjOrigemRecursosJudDJ = txtcnpjOrigemRecursosJudDJ.Text
            R2070Funcoes.vlrDepJudicialJudDJ = txtvlrDepJudicialJudDJ.Text
            R2070Funcoes.vlrDespCustasJudDJ = txtvlrDespCustasJudDJ.Text
            R2070Funcoes.vlrDespAdvogadosJudDJ = txtvlrDespAdvogadosJudDJ.Text

            If cmbtpInscAdvogadoProcJudDJ.SelectedIndex <> -1 Then
                R2070Funcoes.tpInscAdvogadoProcJudDJ = cmbtpInscAdvogadoProcJudDJ.Text.Substring(0, 1)
            End If

            R2070Funcoes.nrInscAdvogadoJudDJ = txtnrInscAdvogadoJudDJ.Text
            R2070Funcoes.vlrAdvogadoJudDJ = txtvlrAdvogadoJudDJ.Text
            R2070Funcoes.nrProcJudPJ = txtnrProcJudPJ.Text
            R2070Funcoes.codSuspPJ = txtcodSuspPJ.Text

            If cmbindOrigemRecursosPJ.SelectedIndex <> -1 Then
                R2070Funcoes.indOrigemRecursosPJ = cmbindOrigemRecursosPJ.Text.Substring(0, 1)
            End If

            R2070Funcoes.cnpjOrigemRecursosPJ = txtcnpjOrigemRecursosPJ.Text
            R2070Funcoes.vlrDespCustasPJ = txtvlrDespCustasPJ.Text
            R2070Funcoes.vlrDespAdvogadosPJ = txtvlrDespAdvogadosPJ.Text

            If cmbtpInscAdvogadoPJ.SelectedIndex <> -1 Then
                R2070Funcoes.tpInscAdvogadoPJ = cmbtpInscAdvogadoPJ.Text.Substring(0, 1)
            End If

            R2070Funcoes.nrInscAdvogadoPJ = txtnrInscAdvogadoPJ.Text
            R2070Funcoes.vlrAdvogadoPJ = txtvlrAdvogadoPJ.Text

            ' When validation fails, its message is shown and the handler returns before any XML
            ' is generated or anything is saved.
            If R2070Funcoes.ValidaConteudo = False Then
                MsgBox(R2070Funcoes.MensagemErro)
                Exit Sub
            End If

            ' The XML is generated before the save call, and the success message is shown only
            ' after both calls return without an exception.
            R2070Funcoes.GeraR2070XML()
            R2070Funcoes.SalvaR2070()
            MsgBox("Salvo com sucesso!")


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Close is followed by an explicit Dispose of the form.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the fields first, then calls the load handler with Nothing as its EventArgs, so that
    ''' handler must not depend on e. Focus then returns to the ID box.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        LimpaTela()
        Me.R2070_Load(sender, Nothing)
        txtID.Focus()
    End Sub

    ''' <summary>
    ''' First blanks the text boxes, then clears every combo selection and resets the date pickers
    ''' to now. It then overwrites each monetary field with a zero formatted by "#0.00". As a
    ''' result, value fields end up showing a formatted zero rather than an empty string, including
    ''' txtvlrDespCustasJudDJ, which the first block does not touch.
    ''' </summary>
    Private Sub LimpaTela()


        txtcodPgto.Text = ""
        txtnrInscBenef.Text = ""
        txtnmRazaoBenef.Text = ""
        txtcodPostal.Text = ""
        txtdscLograd.Text = ""
        txtnrLograd.Text = ""
        txtcomplem.Text = ""
        txtbairro.Text = ""
        txtcidade.Text = ""
        txtnifBenef.Text = ""
        txtrelFontePagad.Text = ""
        txtnrInscEstab.Text = ""
        txtvlrRendTributavelPJ.Text = ""
        txtvlrRetPJ.Text = ""
        txtvlrPgtoExt.Text = ""
        txtvlrRetExt.Text = ""
        txtvlrRendTributavelPF.Text = ""
        txtvlrIRFPF.Text = ""
        txtvlrDeducaoPF.Text = ""
        txtvlrIsentoPF.Text = ""
        txtdescRendimentoPF.Text = ""
        txtvlrRendTributavelCompPF.Text = ""
        txtvlrCompAnoCalendPF.Text = ""
        txtvlrCompAnoAntPF.Text = ""
        txtnrProcRRA.Text = ""
        txtcodSuspRRA.Text = ""
        txtnatRRA.Text = ""
        txtqtdMesesRRA.Text = ""
        txtvlrDespCustasCJ.Text = ""
        txtvlrDespAdvogadosCJ.Text = ""
        txtnrInscAdvogadoCJ.Text = ""
        txtvlrAdvogadoCJ.Text = ""
        txtnrProcJudDJ.Text = ""
        txtcodSuspJudDJ.Text = ""
        txtcnpjOrigemRecursosJudDJ.Text = ""
        txtvlrDepJudicialJudDJ.Text = ""
        txtvlrDespAdvogadosJudDJ.Text = ""
        txtnrInscAdvogadoJudDJ.Text = ""
        txtvlrAdvogadoJudDJ.Text = ""
        txtnrProcJudPJ.Text = ""
        txtcodSuspPJ.Text = ""
        txtcnpjOrigemRecursosPJ.Text = ""
        txtvlrDespCustasPJ.Text = ""
        txtvlrDespAdvogadosPJ.Text = ""
        txtnrInscAdvogadoPJ.Text = ""
        txtvlrAdvogadoPJ.Text = ""

        ' Because this is set to -1, the beneficiary type is unselected after a clear, even though
        ' its fill routine selects the first entry.
        cmbtpInscBenef.SelectedIndex = -1
        cmbPaisResid.SelectedIndex = -1
        cmbindNIF.SelectedIndex = -1
        cmbtpInscEstab.SelectedIndex = -1
        cmbtpRendimentoExt.SelectedIndex = -1
        cmbformaTributacaoExt.SelectedIndex = -1
        cmbindSuspExigPF.SelectedIndex = -1
        cmbindDecTerceiroPF.SelectedIndex = -1
        cmbindTpDeducaoPF.SelectedIndex = -1
        cmbtpIsencaoPF.SelectedIndex = -1
        cmbindPerReferenciaPF.SelectedIndex = -1
        cmbtpProcRRA.SelectedIndex = -1
        cmbtpInscAdvogadoCJ.SelectedIndex = -1
        cmbindOrigemRecursosDJ.SelectedIndex = -1
        cmbtpInscAdvogadoProcJudDJ.SelectedIndex = -1
        cmbindOrigemRecursosPJ.SelectedIndex = -1
        cmbtpInscAdvogadoPJ.SelectedIndex = -1
        ' Four pickers are reset through Text, taking Now converted to a string, while
        ' dtpperRefPagtoPF is set through Value.
        dtpdtLaudo.Text = Now
        dtpdtPagtoPJ.Text = Now
        dtpdtPagtoExt.Text = Now
        dtpdtPgtoPF.Text = Now
        dtpperRefPagtoPF.Value = Now

        ' Format uses the current culture's decimal separator, so the result shows two decimal
        ' places in the user's locale.
        txtvlrRendTributavelPJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrRetPJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrPgtoExt.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrRetExt.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrRendTributavelPF.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrIRFPF.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrDeducaoPF.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrIsentoPF.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrRendTributavelCompPF.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrCompAnoCalendPF.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrCompAnoAntPF.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrDespCustasCJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrDespAdvogadosCJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrAdvogadoCJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrDepJudicialJudDJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrDespCustasJudDJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrDespAdvogadosJudDJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrAdvogadoJudDJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrDespCustasPJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrDespAdvogadosPJ.Text = Format(Funcoes.MyVal(0), "#0.00")
        txtvlrAdvogadoPJ.Text = Format(Funcoes.MyVal(0), "#0.00")

    End Sub

    ''' <summary>
    ''' The codes are 1, 3 and 4, so a combo index does not match its code; the save handler reads
    ''' the first character of the text instead.
    ''' </summary>
    Private Sub PreencheCombocmbtpInsc()

        If cmbtpInscEstab.Items.Count > 0 Then
            cmbtpInscEstab.Items.Clear()
        End If

        cmbtpInscEstab.Items.Add("1 - CNPJ")
        cmbtpInscEstab.Items.Add("3 - CPF")
        cmbtpInscEstab.Items.Add("4 - CNO")

        cmbtpInscEstab.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Opens the payment-code lookup modally, passing the same connection strings and CaixaEntrada.
    ''' Once ShowDialog returns, the description is stored in CodPagtoClass for the save handler and
    ''' the code is copied into txtcodPgto.
    ''' </summary>
    Private Sub btnCodPagto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCodPagto.Click
        Dim buscacodpagto As New BuscaCodPagto
        buscacodpagto.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        buscacodpagto.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        buscacodpagto.CaixaEntrada = CaixaEntrada
        buscacodpagto.ShowDialog()
        CodPagtoClass = buscacodpagto.Descricao
        txtcodPgto.Text = buscacodpagto.Codigo

    End Sub

    ''' <summary>
    ''' Same modal lookup pattern as the payment-code button; the chosen code is copied into
    ''' txtrelFontePagad, which the save handler passes on as relFontePagad.
    ''' </summary>
    Private Sub btnFontePagad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFontePagad.Click
        Dim buscacodfontepagad As New BuscaCodFontePagad
        buscacodfontepagad.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        buscacodfontepagad.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        buscacodfontepagad.CaixaEntrada = CaixaEntrada
        buscacodfontepagad.ShowDialog()
        txtrelFontePagad.Text = buscacodfontepagad.Codigo

    End Sub

End Class
