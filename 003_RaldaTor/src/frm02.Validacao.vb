' Validates the fields of the frm02 registration screen before a record is accepted, running one
' fixed sequence of checks and stopping at the first failure. Each failing check shows a message
' box, often switches TabControl to the page holding the field and focuses it, then leaves the
' function so it returns False. Several checks also normalise the text boxes in place by stripping
' punctuation or upper-casing, so later checks and any code reading those fields afterwards see
' the cleaned text. Document-number, state-registration and e-mail rules are delegated to the
' shared Funcoes helpers. The result is True only when every check passes and the final assignment
' is reached.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataGridView
Imports System
Imports TORROREXFuncoes


Partial Public Class frm02
    Inherits System.Windows.Forms.Form

#Region "Funçoes"


    ''' <summary>
    ''' Returns True only when every rule passes. Acao is used once, in the e-mail check, where "I"
    ''' makes an empty e-mail stop validation. Every Exit Function returns the default Boolean,
    ''' False, so any early exit reports failure. Two checks do not fail: a missing access code and
    ''' a missing e-mail on non-"I" calls only warn and continue. Three confirmation dialogs can
    ''' turn a pass into a failure if the user answers No.
    ''' </summary>
    Private Function Consistencias(Acao As String) As Boolean

        ' Stays False unless execution reaches the assignment near the end of the e-mail Else
        ' branch, so taking either of the first two e-mail branches also returns False.
        Dim validou As Boolean = False


        ' Dots, slashes and hyphens are removed and written back to the textbox, so
        ' "12.345.678/0001-90" becomes the 14-digit "12345678000190". The later length test and
        ' the Mid-based branch test depend on this bare-digit form.
        txtIdentificacao.Text = Replace(txtIdentificacao.Text, ".", "")
        txtIdentificacao.Text = Replace(txtIdentificacao.Text, "/", "")

        txtIdentificacao.Text = Replace(txtIdentificacao.Text, "-", "")

        'verifica PF ou PJ

        If Funcoes.ValidaCNPJ_CPF(Trim(txtIdentificacao.Text)) = False Then
            ' Page 0 is selected before the message so the user sees the identification field when
            ' the dialog closes.
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            MsgBox("CNPJ/CPF Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        ' Runs before the 14-length check, so an 11-digit CPF can reach it. Mid(text, 9, 4) then
        ' returns only three characters, "901" for "12345678901", which can never equal "0001".
        If chkConsiderarComoMatrizFederal.Checked Then


            'Contrab Gerecial não pode estar com o 4 digitos zerado (Matriz)
            If Mid(txtIdentificacao.Text, 9, 4) = "0001" Then
                MsgBox("CNPJ/CPF é Matriz. Indicador para Considerar como Matriz se aplica apenas para Filiais!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If


        End If

        ' The reference identifier is optional. It is validated with the same CNPJ/CPF routine
        ' only when something was typed, and no punctuation is stripped from it here.
        If txtCaixaEntradaBaseRelacionaProduto.Text.Trim.Length <> 0 AndAlso Funcoes.ValidaCNPJ_CPF(Trim(txtCaixaEntradaBaseRelacionaProduto.Text)) = False Then
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            MsgBox("Caixa de Entrada Referencial para Sincronização de Produtos Fornecedor Relacionados (SPED) Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If


        'Somente CNPJ poder ser Caixa de Entrada 
        If txtIdentificacao.Text.Trim.Length <> 14 Then
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            MsgBox("Somente CNPJ Pode ser Cadastrado como Caixa de Entrada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        'AA UF Obrigatório
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("UF Inválida", MsgBoxStyle.Information, "MENSAGEM")
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            cmbUF.Focus()
            Exit Function
        End If

        ' Parentheses, hyphens and spaces are removed in place, so "(11) 3456-7890" becomes
        ' "1134567890". The numeric and length checks below then count digits only.
        txtTelefone.Text = txtTelefone.Text.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "").Trim

        ' An empty phone fails here as well, because IsNumeric of an empty string is False.
        If Not IsNumeric(txtTelefone.Text.Trim) Then
            MsgBox("Telefone Não Informado ou Inválido!", MsgBoxStyle.Information, "MENSAGEM")
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            txtTelefone.Focus()
            Exit Function
        End If

        'posso ter 3 digitos de DDD maior não pq o typele hj não deixa mas devido a entrada antiga existem com 3 digitos, ex: 0xx(DDD) xxxx - xxxx = 13 digitos
        If txtTelefone.Text.Trim.Length > 14 Then
            MsgBox("Telefone Deve Possuir até 14 digitos - (DDD + Número)", MsgBoxStyle.Information, "MENSAGEM")
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            txtTelefone.Focus()
            Exit Function
        End If

        'posso ter 3 digitos de DDD maior não pq o typele hj não deixa mas devido a entrada antiga existem com 3 digitos, ex: 0xx(DDD) xxxx - xxxx = 13 digitos
        If txtTelefone.Text.Trim.Length < 10 Then
            MsgBox("Telefone Deve Possuir No Mínimo 10 digitos - (DD + Número)", MsgBoxStyle.Information, "MENSAGEM")
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            txtTelefone.Focus()
            Exit Function
        End If


        'TABELA CNAE É OBRIGATÓRIO
        If Not txtCNAE.Text.Trim.Length = 7 Or Not IsNumeric(txtCNAE.Text) Then
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            MsgBox("Código CNAE É Obrigatório e deve ser Informado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            txtCNAE.Focus()
            Exit Function
        End If

        'INSCRIÇÃO ESTADUAL
        txtIE.Text = txtIE.Text.Trim.ToUpper
        txtIE.Text = Replace(txtIE.Text, ".", "")
        txtIE.Text = Replace(txtIE.Text, "/", "")
        txtIE.Text = Replace(txtIE.Text, "-", "")

        ' Accepts an empty field, the word ISENTO, or a purely numeric value after the punctuation
        ' was stripped above.
        If txtIE.Text.Trim.Length <> 0 AndAlso Not txtIE.Text = "ISENTO" AndAlso Not IsNumeric(txtIE.Text) Then
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            MsgBox("INSCRIÇÃO ESTADUAL Deve Conter Apenas Numeros ou a literal 'ISENTO'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        ' Any non-empty value, ISENTO included, goes to Funcoes.ValidaIE together with the
        ' selected UF. How ISENTO is treated is therefore up to that routine, and the UF must
        ' already be filled, which the check above guarantees.
        If txtIE.Text.Trim.Length <> 0 AndAlso Not Funcoes.ValidaIE(txtIE.Text, cmbUF.Text) Then
            MsgBox("INSCRIÇÃO ESTADUAL Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        'NOME
        If txtNome.Text.Trim.Length = 0 Then
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            MsgBox("Nome Inválido", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        'DATA DA ABERTURA
        If Not IsDate(txtDataAberturaCNPJ.Text.Trim) Then
            MsgBox("Data da Abertura do CNPJ Inválida", MsgBoxStyle.Information, "MENSAGEM")
            TabControl.SelectedTab = TabControl.TabPages.Item(0)
            txtDataAberturaCNPJ.Focus()
            Exit Function
        End If

        ' A field holding only slashes and spaces counts as empty, so the closing date is optional
        ' and parsed only when real characters were entered.
        If txtDataBaixaCNPJ.Text.Replace("/", "").Trim.Length > 0 Then
            If Not IsDate(txtDataBaixaCNPJ.Text.Trim) Then
                MsgBox("Data da Baixa do CNPJ Inválida", MsgBoxStyle.Information, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(0)
                txtDataBaixaCNPJ.Focus()
                Exit Function
            End If
        End If

        'CODIGO DE ACESSO
        If txtCodigoAcesso.Text.Trim.Length = 0 Then
            MsgBox("Entre posteriormente com o Código de Acesso o mais breve possível", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            If txtCodigoAcesso.Text.Trim.Length <> 4 Then
                TabControl.SelectedTab = TabControl.TabPages.Item(0)
                MsgBox("Entre Com 4 (quatro) caracteres Numericos no Código de Acesso", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            ' Length is checked first, so this test only sees four-character values. "12a4" fails
            ' here, and "12345" already failed above.
            If Not IsNumeric(txtCodigoAcesso.Text) Then
                TabControl.SelectedTab = TabControl.TabPages.Item(0)
                MsgBox("Entre apenas com caracteres Numericos no Código de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

        End If

        'TABELAS SPED BLOCO P
        If txtCOD_ATIV_ECON.Text.Trim <> "" And Not chkBlocoP.Checked Then
            MsgBox("Código de Atividade do Bloco P só deve ser preenchida se opção de processar o bloco estiver marcada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        ' SelectedIndex -1 means nothing was picked, so the user must explicitly choose whether
        ' the entity opts into Simples Nacional.
        If cmbOptanteSimplesNacional.SelectedIndex = -1 Then
            MsgBox("Informação Sobre Ser ou Não Optante do Simples Nacional Inválida!", MsgBoxStyle.Exclamation, "MENSAGEM")
            TabControl.SelectedTab = TabControl.TabPages.Item(1)
            cmbOptanteSimplesNacional.Focus()
            Exit Function
        End If


        ' This block and the next two cross-check the SEFAZ user, password and category. Once any
        ' one of them is filled in, the companions checked for it are required as well.
        If txtUsuarioSefaz.Text.Trim.Length <> 0 Then
            If txtSenhaSefaz.Text.Trim.Length = 0 Then
                MsgBox("Senha Sefaz Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                txtSenhaSefaz.Focus()
                Exit Function
            End If

            If cmbCategoriaUsuarioSefaz.SelectedIndex = -1 Then
                MsgBox("Categoria Usuário Sefaz Inválida!", MsgBoxStyle.Exclamation, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                cmbCategoriaUsuarioSefaz.Focus()
                Exit Function
            End If


        End If


        ' The mirror of the block above, starting from the password: a password without a user or
        ' without a category is rejected.
        If txtSenhaSefaz.Text.Trim.Length <> 0 Then
            If txtUsuarioSefaz.Text.Trim.Length = 0 Then
                MsgBox("Usuário Sefaz Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                txtUsuarioSefaz.Focus()
                Exit Function
            End If

            If cmbCategoriaUsuarioSefaz.SelectedIndex = -1 Then
                MsgBox("Categoria Usuário Sefaz Inválida!", MsgBoxStyle.Exclamation, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                cmbCategoriaUsuarioSefaz.Focus()
                Exit Function
            End If

        End If

        ' A chosen category demands a user name. The second test in this block checks the same
        ' user field again, so it can never be reached after the first one passes.
        If cmbCategoriaUsuarioSefaz.SelectedIndex <> -1 Then
            If txtUsuarioSefaz.Text.Trim.Length = 0 Then
                MsgBox("Usuário Sefaz Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                txtUsuarioSefaz.Focus()
                Exit Function
            End If

            If txtUsuarioSefaz.Text.Trim.Length = 0 Then
                MsgBox("Informe a Senha!", MsgBoxStyle.Exclamation, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                txtUsuarioSefaz.Focus()
                Exit Function
            End If
        End If

        ' When ECF or model 1 note files are enabled without the RFD web option, the user must
        ' confirm that files will be received but not forwarded. DefaultButton2 makes No the
        ' default, so pressing Enter cancels and the function returns False.
        If (chkECF.Checked Or chkNF1.Checked) And Not chkRFDWeb.Checked Then
            If MsgBox("Atenção: Os Arquivos da Nota Fiscal Paulista (ECF 3 NF mod 1) serão recebidos mas NÃO serão enviados à SEFAZ conforme a opção selecionada na Tela." & vbCrLf & vbCrLf & "Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.No Then
                Exit Function
            End If
        End If

        'E-mail
        If txtEmail.Text.Trim.Length = 0 And Acao = "I" Then
            MsgBox("Nenhum Email Foi Informado!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf txtEmail.Text.Trim.ToLower.IndexOf("xmlentrada@provedor.example") >= 0 Or txtEmail.Text.Trim.ToLower.IndexOf(My.Settings.EmailRemetenteXML.Trim.ToLower) >= 0 And My.Settings.EmailRemetenteXML.Trim.Length <> 0 Then
            MsgBox("Emails Inválidos Para Receber Notificações, porque esta sendo informado Email Exclusivo para Envio de XML para xmlentrada@provedor.example", MsgBoxStyle.Information, "MENSAGEM")
        Else

            ' Funcoes.ValidaDominioEmail gives its own feedback, if any, since no message is shown
            ' here before returning False.
            If txtEmail.Text.Trim.Length > 0 AndAlso Funcoes.ValidaDominioEmail(txtEmail.Text) = False Then
                Exit Function
            End If

            ' The ISS service code and the municipal registration are optional, but must be
            ' numeric when given. Both are on tab page 1.
            If txtCodigoServicoISS.Text.Trim.Length <> 0 AndAlso Not IsNumeric(txtCodigoServicoISS.Text) Then
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                MsgBox("Codigo de Serviço Deve Conter Apenas Caracteres Numericos", MsgBoxStyle.Exclamation, "MENSAGEM")
                txtCodigoServicoISS.Focus()
                Exit Function
            End If

            If txtInscricaoMunicipal.Text.Trim.Length <> 0 AndAlso Not IsNumeric(txtInscricaoMunicipal.Text) Then
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                MsgBox("Inscrição Municipal Deve Conter Apenas Caracteres Numericos", MsgBoxStyle.Exclamation, "MENSAGEM")
                txtInscricaoMunicipal.Focus()
                Exit Function
            End If

            ' Address, district, number and city code are mandatory. Only emptiness is tested, not
            ' format.
            If txtEndereco.Text.Trim.Length = 0 Then
                MsgBox("Endereço Inválido", MsgBoxStyle.Information, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(0)
                txtEndereco.Focus()
                Exit Function
            End If

            If txtBairro.Text.Trim.Length = 0 Then
                MsgBox("Bairro Inválido", MsgBoxStyle.Information, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(0)
                txtBairro.Focus()
                Exit Function
            End If

            If txtNro.Text.Trim.Length = 0 Then
                MsgBox("Número Inválido", MsgBoxStyle.Information, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(0)
                txtNro.Focus()
                Exit Function
            End If

            If txtCodigoCidade.Text.Trim.Length = 0 Then
                MsgBox("Código da Cidade Inválida", MsgBoxStyle.Information, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(0)
                txtCodigoCidade.Focus()
                Exit Function

            End If

            ' The CEP must be exactly 8 characters as typed. No punctuation is stripped, so
            ' "12345-678" (9 characters) is rejected.
            If txtCEP.Text.Trim.Length <> 8 Then
                MsgBox("CEP Inválida", MsgBoxStyle.Information, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(0)
                txtCEP.Focus()
                Exit Function
            End If

            ' SUFRAMA is optional. When present it must have exactly 9 characters, with no numeric
            ' test.
            If txtSuframa.Text.Trim.Length <> 0 And txtSuframa.Text.Trim.Length <> 9 Then
                MsgBox("Inscrição SUFRAMA Se Informado Deve Possuir 9 Caracteres", MsgBoxStyle.Information, "MENSAGEM")
                TabControl.SelectedTab = TabControl.TabPages.Item(1)
                txtSuframa.Focus()
                Exit Function
            End If

            ' Including IPI in the PIS/COFINS base is allowed only when the tax-regime combo text
            ' starts with "R".
            If chkConsiderarIPInoPISCOFINS.Checked And Mid(cmbRegimeTributario.Text.Trim, 1, 1) <> "R" Then
                MsgBox("Incluir o IPI na Base de Cálculo do PIS/COFINS para fins de crédito IN 404/04. Inválido para a Alíquotas a Serem Praticadas Selecionada.", MsgBoxStyle.Information, "MENSAGEM")
                Exit Function
            End If

                ' Reused across grid rows; each row overwrites both values before use.
                Dim ufG As String = ""
                Dim inscID As String = ""

            ' Validates every row of the state-registration grid by UF, registration number and
            ' validity period. Any row with a UF then gets a pairwise duplicate and overlap scan
            ' against all other complete rows. Messages report the 1-based row as two digits, so
            ' index 0 shows as "01".
            For myRowG = 0 To DataGridView2.Rows.Count - 1

                ' Rows whose UF cell is Nothing or blank are skipped entirely, so empty rows never
                ' block saving.
                If Not DataGridView2.Item("UF", myRowG).Value Is Nothing Then

                    ufG = DataGridView2.Item("UF", myRowG).Value.ToString.Trim

                    If ufG.Trim <> "" Then

                        ' A numeric UF such as "35" is rejected before the lookup. Only letter
                        ' codes are accepted, and they must also be known to
                        ' Funcoes.CodigoUFCodigo, which returns blank for an unknown one.
                        If IsNumeric(ufG.Trim) Then
                            MsgBox("UF: " & ufG & " Inválido Na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Function
                    End If

                        If Funcoes.CodigoUFCodigo(ufG).Trim = "" Then
                            MsgBox("UF: " & ufG & " Inválido Na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Function
                    End If

                        ' Convert.ToString turns a Nothing cell into an empty string, so a missing
                        ' registration reaches the "not informed" message instead of failing on a
                        ' null.
                        inscID = Convert.ToString(DataGridView2.Item("InscricaoRG", myRowG).Value).Trim

                        'nº da insc estadual
                        If inscID.Trim.Length = 0 Then
                            MsgBox("Incrição Estadual Não Informada Na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If

                        'nº da insc estadual
                        If Not IsNumeric(inscID.Trim) Then
                            MsgBox("Incrição Estadual Inválida Na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If

                        ' Together with the numeric test, this limits the registration to at most
                        ' 14 digits before the UF-specific check by Funcoes.ValidaIE.
                        If inscID.Trim.Length > 14 Then
                            MsgBox("Incrição Estadual Deve Ser Somente Numerico e Ter Até 14 digitos Na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If

                        'vou checar se é uma IE valida
                        If Not Funcoes.ValidaIE(inscID, ufG) Then
                            MsgBox("Incrição Estadual Inválida para a UF: " & ufG, MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If


                        ' Both validity cells must exist before ToString is called on them below;
                        ' a Nothing cell would otherwise raise an exception.
                        If DataGridView2.Item("VigenciaInicial", myRowG).Value Is Nothing Then
                            MsgBox("Vigência Inicial da Incrição Estadual " & inscID & "  não informada na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If

                        If DataGridView2.Item("VigenciaFinal", myRowG).Value Is Nothing Then
                            MsgBox("Vigência Final da Incrição Estadual " & inscID & " não informada na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If

                        Dim vigInicialstr As String = DataGridView2.Item("VigenciaInicial", myRowG).Value.ToString.Trim
                        Dim vigFinalstr As String = DataGridView2.Item("VigenciaFinal", myRowG).Value.ToString.Trim

                        ' A cell holding only slashes counts as empty, the same convention used
                        ' for the date text boxes.
                        If vigInicialstr.ToString.Replace("/", "").Trim.Length = 0 Or vigFinalstr.ToString.Replace("/", "").Trim.Length = 0 Then
                            MsgBox("Vigência da Incrição Estadual " & inscID & " inválida na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If

                        If Not IsDate(vigInicialstr.ToString) Or Not IsDate(vigFinalstr.ToString) Then
                            MsgBox("Vigência da Incrição Estadual " & inscID & " inválida na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If

                        ' The start may equal the end, giving a one-day validity. Only a start
                        ' later than the end is rejected.
                        If CDate(vigInicialstr.ToString) > CDate(vigFinalstr.ToString) Then
                            MsgBox("Vigência Inicial da Incrição Estadual " & inscID & " não pode ser maior que a Vigência Final na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Function
                        End If

                        ' Compares the current row against every other row with all four cells
                        ' filled. Each pair is therefore examined from both sides, once with each
                        ' row as the current one.
                        For mrG = 0 To DataGridView2.Rows.Count - 1

                            ' Rows missing any of the four cells are left out of the comparison,
                            ' so an incomplete row neither triggers nor hides a conflict.
                            If Not myRowG = mrG AndAlso (Not DataGridView2.Item("UF", mrG).Value Is Nothing And Not DataGridView2.Item("InscricaoRG", mrG).Value Is Nothing And Not DataGridView2.Item("VigenciaInicial", mrG).Value Is Nothing And Not DataGridView2.Item("VigenciaFinal", mrG).Value Is Nothing) Then

                                Dim ufs As String = ""
                                Dim inscIDs As String = ""
                                Dim inscVigInicialstr As String
                                Dim inscVigFinalstr As String

                                ufs = DataGridView2.Item("UF", mrG).Value.ToString.Trim
                                inscIDs = DataGridView2.Item("InscricaoRG", mrG).Value.ToString.Trim
                                inscVigInicialstr = DataGridView2.Item("VigenciaInicial", mrG).Value.ToString.Trim
                                inscVigFinalstr = DataGridView2.Item("VigenciaFinal", mrG).Value.ToString.Trim

                                ' The same UF and registration number on two rows is a duplicate
                                ' regardless of dates. The message names the current row, the
                                ' first of the pair met in the outer loop.
                                If ufs = ufG And inscIDs = inscID Then
                                    MsgBox("Incrição Estadual " & inscID & " para a UF " & ufG & " informada em duplicidade na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                                    Exit Function
                                End If

                                If ufs = ufG Then

                                    ' Other rows with unparseable dates are skipped here. They
                                    ' will still fail their own date checks when the outer loop
                                    ' reaches them.
                                    If IsDate(inscVigInicialstr) And IsDate(inscVigFinalstr) Then
                                        'se vigencia inicial for maior ou igual a inicial da linha do grid e menor ou 
                                        'igual a final da linha do grid, então já está em uso
                                        If CDate(vigInicialstr) >= CDate(inscVigInicialstr) And CDate(vigInicialstr) <= CDate(inscVigFinalstr) Then
                                            MsgBox("Sobreposição da Vigência Inicial da Incrição Estadual " & inscID & " para a UF " & ufG & " na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                                            Exit Function
                                        End If

                                        'se vigencia final for maior ou igual a inicial da linha do grid e menor ou 
                                        'igual a final da linha do grid, então já está em uso
                                        If CDate(vigFinalstr) >= CDate(inscVigInicialstr) And CDate(vigFinalstr) <= CDate(inscVigFinalstr) Then
                                            MsgBox("Sobreposição da Vigência Final da Incrição Estadual " & inscID & " para a UF " & ufG & " na Linha: " & Format(myRowG + 1, "00"), MsgBoxStyle.Exclamation, "MENSAGEM")
                                            Exit Function
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            Next

            ' The four Bloco M revenue codes are optional but must be exactly 6 characters when
            ' filled. On failure, page 0 of TabControl1, a separate tab control from TabControl,
            ' is selected.
            If txtCodRecM205_12.Text.Trim.Length <> 0 AndAlso txtCodRecM205_12.Text.Trim.Length <> 6 Then
                MsgBox("Códigos de Contribuição da Receita do PIS Cumulativo para ao Bloco M na aba SPED Federal Dever ter 6 digitos conforme os anexos do Ato Declaratório Executivo Codac nº 99, de 29 de dezembro de 2011.", MsgBoxStyle.Information, "MENSAGEM")
                TabControl1.SelectedTab = TabControl1.TabPages(0)
                txtCodRecM205_12.Focus()
                Exit Function
            End If

            If txtCodRecM605_12.Text.Trim.Length <> 0 AndAlso txtCodRecM605_12.Text.Trim.Length <> 6 Then
                MsgBox("Códigos de Contribuição da Receita do COFINS Cumulativo para ao Bloco M na aba SPED Federal Dever ter 6 digitos conforme os anexos do Ato Declaratório Executivo Codac nº 99, de 29 de dezembro de 2011.", MsgBoxStyle.Information, "MENSAGEM")
                TabControl1.SelectedTab = TabControl1.TabPages(0)
                txtCodRecM605_12.Focus()
                Exit Function
            End If

            If txtCodRecM205_08.Text.Trim.Length <> 0 AndAlso txtCodRecM205_08.Text.Trim.Length <> 6 Then
                MsgBox("Códigos de Contribuição da Receita do PIS Não Cumulativo para ao Bloco M na aba SPED Federal Dever ter 6 digitos conforme os anexos do Ato Declaratório Executivo Codac nº 99, de 29 de dezembro de 2011.", MsgBoxStyle.Information, "MENSAGEM")
                TabControl1.SelectedTab = TabControl1.TabPages(0)
                txtCodRecM205_08.Focus()
                Exit Function
            End If

            If txtCodRecM605_08.Text.Trim.Length <> 0 AndAlso txtCodRecM605_08.Text.Trim.Length <> 6 Then
                MsgBox("Códigos de Contribuição da Receita do COFINS Não Cumulativo para ao Bloco M na aba SPED Federal Dever ter 6 digitos conforme os anexos do Ato Declaratório Executivo Codac nº 99, de 29 de dezembro de 2011.", MsgBoxStyle.Information, "MENSAGEM")
                TabControl1.SelectedTab = TabControl1.TabPages(0)
                txtCodRecM605_08.Focus()
                Exit Function
            End If

            ' Any validation-manifestation option other than one starting with "N" requires either
            ' SPK or the manifestation checkbox to be set.
            If Not Mid(cmbValidacaoManifestacao.Text, 1, 1) = "N" And Not (SPK Or chkManifestacao.Checked) Then
                MsgBox("Opções de Manifestação x Validação Não é Possivel se a Caixa de Entrada não estiver Habilitada para Manfiestação do Destinatário ou Contratado o Security Pack.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            ' The special ICMS regime needs a date. A field of only slashes counts as missing, and
            ' this date is not run through IsDate.
            If chkRegimeEspecialICMS2.Checked And txtDataRegimeEspecialICMS2.Text.Replace("/", "").Trim.Length = 0 Then
                MsgBox("Data do Regime Especial Obrigatorio!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            ' When granted credit is enabled, both dates must be present and parseable, and the
            ' end must not precede the start. Equal dates are accepted.
            If chkCreditoOutorgado.Checked Then
                If txtVigenciaInicialCreditoOutorgado.Text.Replace("/", "").Trim.Length = 0 Or txtVigenciaFinalCreditoOutorgado.Text.Replace("/", "").Trim.Length = 0 Or Not IsDate(txtVigenciaInicialCreditoOutorgado.Text) Or Not IsDate(txtVigenciaFinalCreditoOutorgado.Text) Then
                    MsgBox("Vigência do Credito Outorgado Inválida!", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Function
                Else
                    If CDate(txtVigenciaFinalCreditoOutorgado.Text) < CDate(txtVigenciaInicialCreditoOutorgado.Text) Then
                        MsgBox("Vigência do Credito Outorgado Inválida!", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Function
                    End If
                End If
            End If

            ' Same rule as the granted-credit period, applied to the credit-limit validity dates.
            If chkLimiteCredito.Checked Then
                If txtVigenciaInicialLimiteCredito.Text.Replace("/", "").Trim.Length = 0 Or txtVigenciaFinalLimiteCredito.Text.Replace("/", "").Trim.Length = 0 Or Not IsDate(txtVigenciaInicialLimiteCredito.Text) Or Not IsDate(txtVigenciaFinalLimiteCredito.Text) Then
                    MsgBox("Vigência Preenchida na Regra de Importação Inválda !", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Function
                Else
                    If CDate(txtVigenciaFinalLimiteCredito.Text) < CDate(txtVigenciaInicialLimiteCredito.Text) Then
                        MsgBox("Vigência Preenchida na Regra de Importação Inválda !", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Function
                    End If
                End If
            End If


            'criado em 26/11/2014
            If txtCIAPCentroCusto.Text.Trim.Length > 0 And txtCIAPDescricaoCusto.Text.Trim.Length = 0 Then
                MsgBox("Preenchimento da Descrição do Centro de Custo Obrigatório!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            If txtCIAPDescricaoCusto.Text.Trim.Length > 0 And txtCIAPCentroCusto.Text.Trim.Length = 0 Then
                MsgBox("Preenchimento da Centro de Custo Obrigatório!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            ' Activity "0" requires an IPI establishment classification to be chosen.
            If cmbIndAtiv.SelectedValue = "0" And cmbCLAS_ESTAB_IND.SelectedValue = "" Then
                MsgBox("Preenchimento Classificação de Contribuintes do IPI (Industria) Obrigatório quando a ativade selecionada for Industria!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            ' A classification chosen while the activity is "1" or "2" is allowed only after the
            ' user confirms. Answering No returns False.
            If cmbCLAS_ESTAB_IND.SelectedValue <> "" Then
                If cmbIndAtiv.SelectedValue = "1" Or cmbIndAtiv.SelectedValue = "2" Then
                    If MsgBox("A Classificação do Contribuinte do IPI deverá ser preenchida somente se a Caixa de Entrada for Industrial ou equiparado a Industria." & vbCrLf & "Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                        Exit Function
                    End If
                End If
            End If

            ' The two special ICMS regime checkboxes exclude each other; at most one may be
            ' ticked.
            If chkRegimeEspecialICMS.Checked And chkRegimeEspecialICMSDePara.Checked Then
                MsgBox("Somente uma das opções para a regra do Regime Especial de ICMS 3,20% pode ser Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            'deduzir icms do pis/cofins do Sat e NFC com a visão do XML e cadastro nao podem estar marcados ao mesmo tempo:
            'Inválido informar que Importar SAT e NF com a visão do XML (PIS e COFINS estiver marcada e o critério de exlcusão do ICMS for opção 3 da Caixa de Entrada ( Aba Federal )
            If cmbDeduzirICMSdePisConfinsSATNFC.SelectedValue = 3 And chkSATComVisaoXML.Checked = True Then
                MsgBox("Esta opção não pode ser utilizada ao mesmo tempo que a opção 3 - Aplicar a Exclusão do ICMS a Base de Cálculo do  PIS/COFINS utilizando a Visão do Cadastro, para Notas Fiscaisdo SAT e NFC-e", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            'A Flag 'Assumir Base de Cálculo de PIS e COFINS do XML pra Notas Fiscais de Entrada na Caixa de Entrada - Aba Federal não pode ser desmarcada caso a opção 1 (XML como Referência) na Caixa de Entrada / Aba Federal estiver ativa. Quando a opção 1 está ativa, obrigatoriamente a opção do 'Assumir Base de Cálculo de PIS e COFINS de XML para Notas de Entrada com o modelo 55é gerada como regra, ficando embaixo da aba 'Opções Regras' uma regra vigente com data igual ao cadastro até 31/12/2030. Caso a regra seja desabilitada, o processo e Exclusão não funciona
            If cmbDeduzirICMSdePisConfinsNFEEntradas.SelectedValue = 1 And chkBasePisCofinsXML.Checked = False Then
                MsgBox("A Flag 'Assumir Base de Cálculo de PIS e COFINS do XML pra Notas Fiscais de Entrada Modelo 55' não pode ser desmarcada caso a opção 1 esteja selecionada  na Caixa de Entrada / Exclusão ICMS da Base de Calculo do PIS e COFINS /  Entradas", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            ' Options 2 and 3 for sales returns cannot coexist with generating debit reversal for
            ' returns.
            If ((cmbDeduzirICMSdePisConfinsDevolucoesSaidas.SelectedValue = 2 Or cmbDeduzirICMSdePisConfinsDevolucoesSaidas.SelectedValue = 3) And chkGerarEstornoDevulucaoVendas.Checked = True) Then
                MsgBox(" A Exclusão do ICMS é realizada por Item, não poderá seguir a parametrização com a Flag 'Gerar Estorno de Débito de Devoluções de Venda' habilitada na Caixa de Entrada ( Aba Federal)." & vbCrLf & "Após Desabilitar a Flag 'Gerar Estorno de Débito de Devoluções de Venda', será necessário reimportar todas as Notas de Devoluções para que as mesmas recebam o novo critério de Cálculo.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            ' Options 1 and 2 for SAT/NFC-e require the XML view flag. Together with the option-3
            ' check above, option 3 requires the flag to be off and options 1 and 2 require it on.
            If ((cmbDeduzirICMSdePisConfinsSATNFC.SelectedValue = 1 Or cmbDeduzirICMSdePisConfinsSATNFC.SelectedValue = 2) And chkSATComVisaoXML.Checked = False) Then
                MsgBox("A opção ''Importar SAT e NFC com a visão do XML (PIS e COFINS)'' não pode ser desabilitada quando o cliente estiver utilizando as opções 1 e 2 para SAT e NFC nos parâmetros da Exclusão na Caixa de Entrada" & vbCrLf & "Após Desabilitar a Flag 'Gerar Estorno de Débito de Devoluções de Venda', será necessário reimportar todas as Notas de Devoluções para que as mesmas recebam o novo critério de Cálculo.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Function
            End If

            ' Reached only when every check in the Else branch passed and no earlier exit
            ' occurred.
            validou = True

        End If


        ' A first-branch e-mail case ends here with validou still False.
        Return validou

    End Function

#End Region

End Class
