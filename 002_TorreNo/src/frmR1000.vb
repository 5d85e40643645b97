''' <summary>
''' Windows form for filling in and sending the REINF R1000 event for the taxpayer whose CNPJ the
''' caller puts in CaixaEntrada. The caller must set the public fields before the form loads,
''' because Load reads CaixaEntrada, Mes and Ano. Load fills the option lists, pulls contact data
''' through R1000Funcoes and sets defaults. On save, a fresh R1000Funcoes is loaded from the
''' controls and validated, then builds the XML, stores the event and transmits it through
''' TORROREXReinfPrincipalFuncoes. FilaTickets is left as "S" only when transmission succeeds; every
''' other outcome of a save sets it to "N".
''' </summary>
Public Class frmR1000
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GCD As String = ""
    Public FilaTickets As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Private Sub R1000_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any exception here shows its message and skips the remaining steps, so a bad Mes or Ano
        ' leaves the ID empty. BuscaDadosContato catches its own errors and does not stop this
        ' sequence.
        Try

            'MONTA COMBO BOX
            PreencheComboboxClassTributaria()
            PreencheComboboxEscrituracao()
            PreencheComboboxDesonFolha()
            PreencheComboboxIsencaoMulta()
            PreencheComboboxSitPessoaJur()
            PreencheComboEFR()
            BuscaDadosContato()

            'BUSCA INFORMAÇÕES DA HS
            txttpInsc.Text = "1 - CNPJ"
            txtnrInsc.Text = CaixaEntrada
            txtCNPJSoft.Text = "00000000000000"
            txtRazaoSocialSoft.Text = "EXEMPLO SISTEMAS"
            txtContatoSoft.Text = "Joana Pereira"
            txtTelefoneSoft.Text = "1100000000"
            txtEmailSoft.Text = "joana.pereira@softhouse.example"


            ' The date is built day-first from Mes and Ano, so how CDate reads it depends on the
            ' current culture's date order. All four pickers start on the first day of that month.
            dtpDe.Value = CDate("01/" & Mes & "/" & Ano)
            dtpAte.Value = CDate("01/" & Mes & "/" & Ano)
            dtpDeNovaValidade.Value = CDate("01/" & Mes & "/" & Ano)
            dtpAteNovaValidade.Value = CDate("01/" & Mes & "/" & Ano)

            ' The ID is "1", then the CNPJ's first 8 characters padded with zeros to 14, then a
            ' yyyyMMddHHmmss timestamp, then "00001". With a 14-digit CaixaEntrada that gives 1 +
            ' 14 + 14 + 5 = 34 characters. Reloading the form a second later gives a different ID.
            txtID.Text = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0") & Format(Date.Now, "yyyyMMddHHmmss") & "00001"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each fill routine below adds fixed items and picks a default, so it expects to run once per
    ''' form instance. Calling it again appends duplicates, because Clear runs only when the list is
    ''' already empty.
    ''' </summary>
    Sub PreencheComboEFR()
        If cmbEFR.Items.Count = 0 Then
            cmbEFR.Items.Clear()
        End If

        cmbEFR.Items.Add("S - É EFR")
        cmbEFR.Items.Add("N - Não é EFR")


        ' FindString matches the first item that starts with "N", which is index 1. With the combo
        ' disabled, ideEFR is always sent as "N".
        cmbEFR.SelectedIndex = cmbEFR.FindString("N")

        cmbEFR.Enabled = False


        ' The EFR CNPJ is the same taxpayer CNPJ given in CaixaEntrada.
        txtCNPJEFR.Text = CaixaEntrada
    End Sub

    Sub PreencheComboboxSitPessoaJur()
        If cmbSitPessoaJur.Items.Count = 0 Then
            cmbSitPessoaJur.Items.Clear()
        End If

        cmbSitPessoaJur.Items.Add("0 - Situação Normal")
        cmbSitPessoaJur.Items.Add("1 - Extinção")
        cmbSitPessoaJur.Items.Add("2 - Fusão")
        cmbSitPessoaJur.Items.Add("3 - Cisão")
        cmbSitPessoaJur.Items.Add("4 - Incorporação")

        cmbSitPessoaJur.SelectedIndex = 0
    End Sub

    Sub PreencheComboboxDesonFolha()
        If cmbDesonFolha.Items.Count = 0 Then
            cmbDesonFolha.Items.Clear()
        End If

        cmbDesonFolha.Items.Add("0 - Não Aplicável")
        cmbDesonFolha.Items.Add("1 - Empresa enquadrada nos termos da Lei 12.546/2011 e alterações")

        cmbDesonFolha.SelectedIndex = 0
    End Sub

    Sub PreencheComboboxEscrituracao()
        If cmbEscritContabil.Items.Count = 0 Then
            cmbEscritContabil.Items.Clear()
        End If

        cmbEscritContabil.Items.Add("0 - Não faz")
        cmbEscritContabil.Items.Add("1 - Empresa entrega a ECD")

        cmbEscritContabil.SelectedIndex = 1
    End Sub

    Sub PreencheComboboxIsencaoMulta()
        If cmbIsencaoMulta.Items.Count = 0 Then
            cmbIsencaoMulta.Items.Clear()
        End If

        cmbIsencaoMulta.Items.Add("0 - Sem acordo")
        cmbIsencaoMulta.Items.Add("1 - Com acordo")

        cmbIsencaoMulta.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Codes 05, 12, 15 to 20 and the others not listed are never offered. Save sends the first two
    ''' characters of the selected text, so each entry must keep a two-digit prefix.
    ''' </summary>
    Sub PreencheComboboxClassTributaria()
        If cmbClassTributaria.Items.Count = 0 Then
            cmbClassTributaria.Items.Clear()
        End If

        cmbClassTributaria.Items.Add("01 - Empresa enquadrada no regime de tributação Simples Nacional com tributação previdenciária substituída")
        cmbClassTributaria.Items.Add("02 - Empresa enquadrada no regime de tributação Simples Nacional com tributação previdenciária não substituída")
        cmbClassTributaria.Items.Add("03 - Empresa enquadrada no regime de tributação Simples Nacional com tributação previdenciária substituída e não substituída")
        cmbClassTributaria.Items.Add("04 - MEI - Micro Empreendedor Individual")

        cmbClassTributaria.Items.Add("06 - Agroindústria")
        cmbClassTributaria.Items.Add("07 - Produtor Rural Pessoa Jurídica")
        cmbClassTributaria.Items.Add("08 - Consórcio Simplificado de Produtores Rurais")
        cmbClassTributaria.Items.Add("09 - Órgão Gestor de Mão de Obra")
        cmbClassTributaria.Items.Add("10 - Entidade Sindical a que se refere a Lei 12.023/2009")
        cmbClassTributaria.Items.Add("11 - Associação Desportiva que mantém Clube de Futebol Profissional")

        cmbClassTributaria.Items.Add("13 - Banco, caixa econômica, sociedade de crédito, financiamento e investimento e demais empresas relacionadas no parágrafo 1º do art. 22 da Lei 8.212./91")
        cmbClassTributaria.Items.Add("14 - Sindicatos em geral, exceto aquele classificado no código [10]")

        cmbClassTributaria.Items.Add("21 - Pessoa Física, exceto Segurado Especial")
        cmbClassTributaria.Items.Add("22 - Segurado Especial")

        cmbClassTributaria.Items.Add("60 - Missão Diplomática ou Repartição Consular de carreira estrangeira")
        cmbClassTributaria.Items.Add("70 - Empresa de que trata o Decreto 5.436/2005")
        cmbClassTributaria.Items.Add("80 - Entidade Imune ou Isenta")
        cmbClassTributaria.Items.Add("85 - Ente Federativo, Órgãos da União, Autarquias e Fundações Públicas")
        cmbClassTributaria.Items.Add("99 - Pessoas Jurídicas em Geral")


        ' Index 18 is the nineteenth item counting from 0: the four Simples/MEI codes take 0 to 3,
        ' and 06 through 85 take 4 to 17. Adding or removing an item above moves this default.
        cmbClassTributaria.SelectedIndex = 18 '99 - Pessoas Jurídicas em Geral
    End Sub


    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A single handler serves all three radio buttons. Exclusion disables the data groups, but
    ''' save still reads their current values into R1000Funcoes.
    ''' </summary>
    Private Sub rdbInclusao_CheckedChanged(sender As Object, e As EventArgs) Handles rdbInclusao.CheckedChanged, rdbAlteracao.CheckedChanged, rdbExclusao.CheckedChanged


        If rdbExclusao.Checked = True Then
            grpInfoBloco.Enabled = False
            grpInfoContrib.Enabled = False
            grpEFR.Enabled = False
            grpSoftHouse.Enabled = False

        Else
            grpInfoBloco.Enabled = True
            grpInfoContrib.Enabled = True
            grpEFR.Enabled = True
            grpSoftHouse.Enabled = True
        End If
    End Sub

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click


        Try

            Dim vR1000Funcoes As TORROREXFuncoes.R1000Funcoes

            vR1000Funcoes = New TORROREXFuncoes.R1000Funcoes
            vR1000Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            vR1000Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            vR1000Funcoes.CaixaEntrada = CaixaEntrada

            vR1000Funcoes.ID = txtID.Text

            ' Only month and year reach R1000Funcoes, as "MM/yyyy". The day chosen in the picker
            ' is dropped.
            vR1000Funcoes.PeriodoDe = Format(CDate(dtpDe.Value.ToString), "MM/yyyy")
            vR1000Funcoes.PeriodoAte = Format(CDate(dtpAte.Value.ToString), "MM/yyyy")

            vR1000Funcoes.Usuario = MySettingsUsuarioLogin

            vR1000Funcoes.Ano = Ano
            vR1000Funcoes.Mes = Mes

            ' The new-validity period is sent only for alteration ("A"). For "I" and "E" those
            ' properties keep whatever R1000Funcoes starts with.
            If rdbInclusao.Checked = True Then
                vR1000Funcoes.IND = "I"
            ElseIf rdbAlteracao.Checked = True Then
                vR1000Funcoes.IND = "A"
                vR1000Funcoes.PeriodoDeNovaValidade = Format(CDate(dtpDeNovaValidade.Value.ToString), "MM/yyyy")
                vR1000Funcoes.PeriodoAteNovaValidade = Format(CDate(dtpAteNovaValidade.Value.ToString), "MM/yyyy")
            ElseIf rdbExclusao.Checked = True Then
                vR1000Funcoes.IND = "E"
            End If

            ' Each indicator is the code prefix of the selected item. For example, "1 - Empresa
            ' entrega a ECD" sends "1", and "99 - Pessoas Jurídicas em Geral" sends "99".
            If cmbClassTributaria.SelectedIndex <> -1 Then
                vR1000Funcoes.classTrib = cmbClassTributaria.Text.Substring(0, 2)
            End If

            If cmbEscritContabil.SelectedIndex <> -1 Then
                vR1000Funcoes.indEscrituracao = cmbEscritContabil.Text.Substring(0, 1)
            End If

            If cmbDesonFolha.SelectedIndex <> -1 Then
                vR1000Funcoes.indDesoneracao = cmbDesonFolha.Text.Substring(0, 1)
            End If

            If cmbIsencaoMulta.SelectedIndex <> -1 Then
                vR1000Funcoes.indAcordoIsenMulta = cmbIsencaoMulta.Text.Substring(0, 1)
            End If

            If cmbSitPessoaJur.SelectedIndex <> -1 Then
                vR1000Funcoes.indSitPJ = cmbSitPessoaJur.Text.Substring(0, 1)
            End If

            vR1000Funcoes.nmCtt = txtNomeContato.Text.Trim
            ' Only commas and hyphens are stripped from the CPF text before it is sent.
            vR1000Funcoes.cpfCtt = txtCPFContato.Text.Replace(",", "").Replace("-", "").Trim
            ' Parentheses, hyphens and spaces are removed, so "(11) 9999-0000" becomes
            ' "1199990000".
            vR1000Funcoes.foneFixo = txtTelefoneContato.Text.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "").Trim
            vR1000Funcoes.foneCel = txtCelContato.Text.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "").Trim
            vR1000Funcoes.email = txtEmailContato.Text.Trim

            If cmbEFR.SelectedIndex <> -1 Then
                vR1000Funcoes.ideEFR = cmbEFR.Text.Substring(0, 1)
            End If

            vR1000Funcoes.cnpjEFR = txtCNPJEFR.Text.Replace(",", "").Replace("-", "").Replace("/", "").Trim


            ' Nothing is written or sent unless ValidaConteudo returns True. Otherwise the reasons
            ' in MensagemErro are shown and FilaTickets becomes "N".
            If vR1000Funcoes.ValidaConteudo = True Then
                ' The steps run in a fixed order: generate XML, store the event, then transmit.
                ' XMLEvt is read only after both calls on this instance, and the transmission uses
                ' the same ID that was stored.
                vR1000Funcoes.GeraR1000XML(My.Settings.PathNFeXML, GCD, Diversos.IDCentralizador)

                vR1000Funcoes.SalvaR1000()
                Try
                    Me.Cursor = Cursors.WaitCursor
                    ' DoEvents lets the wait cursor paint before the blocking transmission call.
                    Application.DoEvents()

                    Dim TORROREXReinfPrincipalFuncoes As TORROREXFuncoes.TORROREXReinfPrincipalFuncoes = New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

                    Dim EnvioOK As Boolean = TORROREXReinfPrincipalFuncoes.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, vR1000Funcoes.ID, "R1000", vR1000Funcoes.XMLEvt, vR1000Funcoes.Ano, vR1000Funcoes.Mes, Diversos.UsuarioLogin)

                    If EnvioOK = False Then
                        MsgBox("Evento do REINF Não Enviado!", MsgBoxStyle.Exclamation, "MENSAGEM")
                        FilaTickets = "N"
                    Else
                        MsgBox("Evento do REINF Enviado com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
                        FilaTickets = "S"
                        ' On success the form closes right away. The Finally block still runs, and
                        ' the caller can read FilaTickets afterwards.
                        Me.Close()
                        Me.Dispose()
                    End If

                Catch ex As Exception
                    ' The inner error is rethrown with only its message. The outer handler then
                    ' shows it and sets FilaTickets to "N".
                    Throw New Exception(ex.Message)
                End Try

            Else
                MsgBox("Não foi possível enviar o Evento do REINF (R1000) por conta das seguintes informações: " & vbCrLf & vbCrLf & vR1000Funcoes.MensagemErro, MsgBoxStyle.Critical, "MENSAGEM")
                FilaTickets = "N"
                ' Exit Sub still passes through Finally, which restores the default cursor.
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            FilaTickets = "N"
        Finally
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End Try

    End Sub

    ''' <summary>
    ''' A separate R1000Funcoes instance is used only to read contact data for CaixaEntrada. Its
    ''' values go into the contact text boxes, and save later reads them back from there. A failure
    ''' here shows its message and leaves the boxes empty.
    ''' </summary>
    Sub BuscaDadosContato()

        Try
            Dim vR1000Funcoes As TORROREXFuncoes.R1000Funcoes

            vR1000Funcoes = New TORROREXFuncoes.R1000Funcoes
            vR1000Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            vR1000Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            vR1000Funcoes.CaixaEntrada = CaixaEntrada

            vR1000Funcoes.BuscaDadosContato()

            txtNomeContato.Text = vR1000Funcoes.nmCtt
            txtCPFContato.Text = vR1000Funcoes.cpfCtt
            txtTelefoneContato.Text = vR1000Funcoes.foneFixo
            txtCelContato.Text = vR1000Funcoes.foneCel
            txtEmailContato.Text = vR1000Funcoes.email

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
