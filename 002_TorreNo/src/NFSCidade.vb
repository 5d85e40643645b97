' Imports a fixed-width municipal service-invoice text file into the frmA100 form, one invoice at
' a time, by calling the form's own New, New Item and Save handlers. ProcessaSaoPaulo reads the
' chosen file twice. The first pass counts lines and checks that every non-blank line starts with
' 1, 2 or 9. The second pass checks type 1 header lines against the municipal registration, the
' 001 layout and the form's competence month, and turns each type 2 line into one saved document
' with a single item row. Product and tax data entered for the first invoice are kept in the class
' fields and reused for every later invoice in the same call. Invoices with an unusable
' participant code are skipped and reported together at the end.
Imports System.IO
Imports System.Text

Public Class NFSCidade
    Private modoBackground As Boolean = True

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Item product and tax values shared across all invoices of one import. They are cleared at
    ''' the start of each call (_NAT_BC_CRED is not) and are filled only once, because the product
    ''' prompt runs only while _COD_ITEM is empty.
    ''' </summary>
    Private _IND_OPER As String = ""
    Private _COD_ITEM As String = ""
    Private _DESCR_COMPL As String = ""
    Private _CST_PIS As String = ""
    Private _ALIQ_PIS As String = ""
    Private _CST_COFINS As String = ""
    Private _ALIQ_COFINS As String = ""
    Private _COD_CTA As String = ""
    Private _NAT_BC_CRED As String = ""

    ''' <summary>
    ''' CaixaEntrada is compared with the 14 characters at positions 71-84 of each invoice to decide
    ''' its direction. InscricaoMunicipal must equal the header's positions 5-12. RegimeTributario
    ''' "R" enables the credit-code choice. TSPED is passed through to the product lookup.
    ''' </summary>
    Public Sub ProcessaSaoPaulo(ByRef Form As TorreNo.frmA100, ByVal CaixaEntrada As String, ByVal InscricaoMunicipal As String, ByVal RegimeTributario As String, ByVal TSPED As String)

        ' Empty event arguments passed to the form's click handlers when they are called directly.
        Dim erro = New EventArgs
        ' Set on the form before its button handlers are invoked below, and not reset here.
        Form.modoBackground = True

        Dim NaoExiste As String = ""
        Dim Incluido As Boolean = False

        _IND_OPER = ""
        _COD_ITEM = ""
        _DESCR_COMPL = ""
        _CST_PIS = ""
        _ALIQ_PIS = ""
        _CST_COFINS = ""
        _ALIQ_COFINS = ""
        _COD_CTA = ""

        Dim caminho As String = ""
        Dim registro As String

        Form.ofd.DefaultExt = "TXT"
        Form.ofd.Filter = "(texto)|*.TXT"
        ' Cancelling the dialog leaves before the Try, so no message or progress reset happens.
        If Not (Form.ofd.ShowDialog() = DialogResult.OK) Then
            Exit Sub
        Else
            caminho = Form.ofd.FileName
        End If

        Try
            ' The total line count, blank lines included, becomes the progress bar maximum for the
            ' second pass.
            Dim LinhasArquivo As Long = 0
            Dim ValidaEntrada As Boolean = True
            Using rd As StreamReader = New StreamReader(caminho, System.Text.Encoding.ASCII)
                Do While Not rd.EndOfStream
                    LinhasArquivo += 1

                    registro = rd.ReadLine

                    ' A blank or space first character is accepted here; in the second pass such
                    ' lines match neither type and are passed over, as are type 9 lines.
                    If Not Mid(registro, 1, 1).ToString.Trim = "" Then
                        If Not (Mid(registro, 1, 1).ToString.Trim = "1") Then
                            If Not (Mid(registro, 1, 1).ToString.Trim = "2") Then
                                If Not (Mid(registro, 1, 1).ToString.Trim = "9") Then
                                    ValidaEntrada = False
                                    Exit Do
                                End If
                            End If
                        End If
                    End If
                Loop
                rd.Close()
            End Using

            If Not ValidaEntrada Then
                MsgBox("Arquivo não contém somente os registros válidos do REDEF.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            If MsgBox("Deseja importar o arquivo abaixo?" & vbCrLf & caminho, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' File.Delete does not fail when the file is absent. Any other failure is rethrown
            ' with a readable message, caught by the outer Catch and shown, which stops the
            ' import.
            Dim GeraLogProcessamento = System.AppDomain.CurrentDomain.BaseDirectory & "LogImportacaoECF_Processadas.TXT"
            Try
                File.Delete(GeraLogProcessamento)
            Catch ex As Exception
                Throw New System.Exception("Não foi possível excluir o arquivo de Log de notas processadas: " & GeraLogProcessamento & vbCrLf & "Verifique se o mesmo não se encontra aberto - Erro: " & ex.Message.Trim)
            End Try

            Dim pessoaNatural_exterior As Boolean
            Dim pessoaNatural As Boolean

            Form.ProgressBar1.Minimum = 0
            Form.ProgressBar1.Maximum = LinhasArquivo
            Form.ProgressBar1.Value = 0
            pessoaNatural_exterior = False
            pessoaNatural = False

            Dim data As String = ""
            Dim dataFinal As String = ""
            Dim dataNota As String = ""
            Using rd As StreamReader = New StreamReader(caminho, System.Text.Encoding.ASCII)
                Do While Not rd.EndOfStream
                    ' The increment is capped at the first-pass count. DoEvents lets the label
                    ' repaint during the long loop.
                    If Form.ProgressBar1.Value + 1 <= Form.ProgressBar1.Maximum Then
                        Form.ProgressBar1.Value = Form.ProgressBar1.Value + 1
                        Form.lblStatus.Text = "Processando Linha: " & Form.ProgressBar1.Value & " / " & Form.ProgressBar1.Maximum
                        Application.DoEvents()
                    End If

                    registro = rd.ReadLine

                    If Mid(registro, 1, 1) = "1" Then
                        ' A header mismatch leaves the whole import. The Finally still reports the
                        ' skipped invoices, but the progress reset at the end is bypassed.
                        If Not Mid(registro, 5, 8) = InscricaoMunicipal Then
                            MsgBox("Arquivo é da Inscrição Municipal " & Mid(registro, 5, 8) & " e não pertence à Caixa de Entrada Selecionada que tem a Inscrição Municipal " & InscricaoMunicipal, MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Sub
                        End If

                        If Not Mid(registro, 2, 3) = "001" Then
                            MsgBox("Arquivo não foi gerado com o layout 001 (arquivo nfe_layout_emitidas_recebidas.pdf) suportado por esta versão. Entre no site da prefeitura e selecione a opção de versão de layout 001.", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Sub
                        End If

                        ' The header holds start and end dates as YYYYMMDD at positions 13-20 and
                        ' 21-28. For example, characters "YYYYMMDD" become "DD/MM/YYYY" so that
                        ' IsDate and CDate can parse them.
                        data = Mid(registro, 19, 2) & "/" & Mid(registro, 17, 2) & "/" & Mid(registro, 13, 4)
                        dataFinal = Mid(registro, 27, 2) & "/" & Mid(registro, 25, 2) & "/" & Mid(registro, 21, 4)
                        If Not IsDate(data) Or Not IsDate(dataFinal) Then
                            MsgBox("Arquivo Não Possui Data de Movimento Válidas.", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Sub
                        End If
                        ' Or evaluates both sides, so the start date and the end date must both
                        ' fall in the competence month chosen on the form.
                        If Not (Format(CDate(data), "yyyyMM") = Format(Form.txtCompetencia.Value, "yyyyMM")) Or _
                            Not (Format(CDate(dataFinal), "yyyyMM") = Format(Form.txtCompetencia.Value, "yyyyMM")) Then
                            MsgBox("Arquivo possui Registro de " & data & " a " & dataFinal & " e deve conter apenas registros da competência selecionada na tela.", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Sub
                        End If
                    End If

                    If Mid(registro, 1, 1) = "2" Then
                        ' Clears the form for a new document before any field is filled. Every
                        ' type 2 line gets this call, even one later skipped.
                        Form.btnNovo_Click(Form.btnNovo, erro)

                        Dim entradaCodparticipante = ""

                        ' When the 14 characters at 71-84 equal the inbox identifier, the invoice
                        ' is filled as outgoing (_IND_OPER "1") with the counterpart read from
                        ' position 518 onward. Otherwise it is filled as incoming (_IND_OPER "0")
                        ' with the counterpart read from position 70 onward.
                        If Mid(registro, 71, 14) = CaixaEntrada Then
                            pessoaNatural = False
                            pessoaNatural_exterior = False
                            If Mid(registro, 518, 1) = "1" Then
                                pessoaNatural = True
                            ElseIf Mid(registro, 518, 1) = "2" Then
                                pessoaNatural_exterior = True
                            ElseIf Mid(registro, 518, 1) = "3" Then
                                pessoaNatural_exterior = True
' The loop exits only on a non-zero code that the user confirms. Cancelling the InputBox returns
' an empty string, which Val reads as 0, so the prompt repeats.
REINf:
                                entradaCodparticipante = InputBox("Entre com o Código Participante Exterior:" & vbCrLf & vbCrLf & Mid(registro, 553, 75).Trim.ToUpper, "PARTICIPANTE EXTERIOR")
                                If Val(entradaCodparticipante.Trim) = 0 Then
                                    MsgBox("Codigo Participante Exterior Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                                    GoTo REINf
                                End If
                                ' The code is padded to 14 digits; for example, "123" becomes
                                ' "00000000000123".
                                entradaCodparticipante = Format(Val(entradaCodparticipante.Trim), "00000000000000")
                                If MsgBox(entradaCodparticipante & "-" & Mid(registro, 553, 75).Trim.ToUpper & vbCrLf & vbCrLf & "Confirma ?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                    GoTo REINf
                                End If
                            End If
                            _IND_OPER = "1"
                            Form.cmbIND_OPER.SelectedIndex = 1
                            Form.cmbIND_EMIT.SelectedIndex = 0
                            Form.cmbCodCred.SelectedIndex = 0

                            ' Flag "2" takes all 14 characters at 519-532. Other flags take only
                            ' the last 11 characters of that field.
                            Form.txtCOD_PART.Text = IIf(pessoaNatural_exterior, Mid(registro, 519, 14), Mid(registro, 522, 11)) ' CNPJ
                            ' A zero code skips the invoice, except under flag "3", whose code is
                            ' replaced by the typed one further down.
                            If Val(Form.txtCOD_PART.Text) = 0 And Not Mid(registro, 518, 1) = "3" Then
                                NaoExiste += "Registro Ignorado. CNPJ/CPF Inválido para o Documento " & Val(Mid(registro, 2, 8))
                                GoTo pula_notaSP
                            End If
                            Form.txtRazaoSocial.Text = IIf(Mid(registro, 553, 75).Trim.Length > 0, Mid(registro, 553, 75).Trim.ToUpper, Mid(registro, 519, 14))
                            Form.txtIE.Text = "ISENTO"
                            Form.txtCidade.Text = Mid(registro, 751, 50).Trim.ToUpper
                            Form.txtCodigoCidade.Text = ""
                            ' Reading the file as ASCII turns any non-ASCII byte into "?". Both
                            ' spellings, with "Ã" and with "S?O", are therefore tested before the
                            ' fixed city code is set.
                            If Form.txtCidade.Text.Replace("Ã", "A").IndexOf("SAO") >= 0 And Form.txtCidade.Text.IndexOf("PAULO") >= 0 Then
                                Form.txtCodigoCidade.Text = "3550308"
                            End If
                            If Form.txtCidade.Text.Replace("S?O", "SAO").IndexOf("SAO") >= 0 And Form.txtCidade.Text.IndexOf("PAULO") >= 0 Then
                                Form.txtCodigoCidade.Text = "3550308"
                            End If
                            Form.cmbUF.Text = Mid(registro, 801, 2).Trim.ToUpper
                            Form.txtSuframa.Text = ""
                            ' Outgoing invoices get the placeholders "RUA", "S/N" and "BAIRRO"
                            ' when the address fields are blank. Incoming invoices below are
                            ' copied as they are.
                            Form.txtEndereco.Text = IIf(Mid(registro, 631, 50).Trim.Length > 0, Mid(registro, 628, 3).Trim.ToUpper & " " & Mid(registro, 631, 50).Trim.ToUpper, "RUA")
                            Form.txtNro.Text = IIf(Mid(registro, 681, 10).Trim.Length > 0, Mid(registro, 681, 10).Trim.ToUpper, "S/N")
                            Form.txtComplemento.Text = Mid(registro, 691, 30).Trim.ToUpper
                            Form.txtBairro.Text = IIf(Mid(registro, 721, 30).Trim.Length > 0, Mid(registro, 721, 30).Trim.ToUpper, "BAIRRO")

                            ' Applied after the generic fill so that flag "3" overrides the
                            ' participant code, city code and UF read from the line.
                            If Mid(registro, 518, 1) = "3" Then  '  Pessoa Natural Exterior
                                Form.txtCOD_PART.Text = entradaCodparticipante
                                Form.txtCodigoCidade.Text = "9999999"
                                Form.cmbUF.Text = "EX"
                            End If
                            Incluido = True
                        Else
                            pessoaNatural = False
                            pessoaNatural_exterior = False
                            If Mid(registro, 70, 1) = "1" Then
                                pessoaNatural = True
                            ElseIf Mid(registro, 70, 1) = "2" Then
                                pessoaNatural_exterior = True
                            End If

                            _IND_OPER = "0"
                            Form.cmbIND_OPER.SelectedIndex = 0
                            Form.cmbIND_EMIT.SelectedIndex = 1
                            If RegimeTributario = "R" Then
                                ' Under any other regime, cmbCodCred keeps whatever the New
                                ' handler left in it.
                                Form.cmbCodCred.SelectedIndex = IIf(pessoaNatural_exterior, 1, 0)
                            End If

                            Form.txtCOD_PART.Text = IIf(pessoaNatural_exterior, Mid(registro, 71, 14), Mid(registro, 74, 11)) ' CNPJ/CPF
                            ' Unlike the outgoing branch, flag "3" at position 518 always skips an
                            ' incoming invoice.
                            If Val(Form.txtCOD_PART.Text) = 0 Or Mid(registro, 518, 1) = "3" Then
                                NaoExiste += "Registro Ignorado. CNPJ/CPF Inválido para o Documento " & Val(Mid(registro, 2, 8))
                                GoTo pula_notaSP
                            End If
                            Form.txtRazaoSocial.Text = Mid(registro, 85, 75).Trim.ToUpper
                            Form.txtIE.Text = ""
                            Form.txtCidade.Text = Mid(registro, 283, 50).Trim.ToUpper
                            Form.txtCodigoCidade.Text = ""
                            If Form.txtCidade.Text.Replace("Ã", "A").IndexOf("SAO") >= 0 And Form.txtCidade.Text.IndexOf("PAULO") >= 0 Then
                                Form.txtCodigoCidade.Text = "3550308"
                            End If
                            If Form.txtCidade.Text.Replace("S?O", "SAO").IndexOf("SAO") >= 0 And Form.txtCidade.Text.IndexOf("PAULO") >= 0 Then
                                Form.txtCodigoCidade.Text = "3550308"
                            End If
                            Form.cmbUF.Text = Mid(registro, 333, 2).Trim.ToUpper
                            Form.txtSuframa.Text = ""
                            Form.txtEndereco.Text = Mid(registro, 160, 3).Trim.ToUpper & " " & Mid(registro, 163, 50).Trim.ToUpper
                            Form.txtNro.Text = Mid(registro, 213, 10).Trim.ToUpper
                            Form.txtComplemento.Text = Mid(registro, 223, 30).Trim.ToUpper
                            Form.txtBairro.Text = Mid(registro, 253, 30).Trim.ToUpper
                            Incluido = True
                        End If
                        ' Position 419 set to "C" selects the second situation entry; anything
                        ' else keeps the first.
                        Form.cmbCOD_SIT.SelectedIndex = 0                                               ' No Sistema
                        If Mid(registro, 419, 1) = "C" Then
                            Form.cmbCOD_SIT.SelectedIndex = 1
                        End If
                        Form.txtSER.Text = "A"                                                          ' Série da Nota Fiscal
                        Form.txtSUB.Text = ""
                        ' Val drops leading zeros from positions 2-9; for example, "00000123"
                        ' becomes 123.
                        Form.txtNUM_DOC.Text = Val(Mid(registro, 2, 8))                                            ' Numero da Nota Fiscal
                        Form.txtCHV_NFSE.Text = ""                                              ' Chave da Nota Fiscal

                        ' The invoice date is YYYYMMDD at positions 10-17, rearranged to
                        ' DD/MM/YYYY as in the header.
                        dataNota = Mid(registro, 16, 2) & "/" & Mid(registro, 14, 2) & "/" & Mid(registro, 10, 4)

                        Form.txtDT_DOC.Text = dataNota                                                  ' Data do Documento
                        Form.txtDT_EXE_SERV.Text = dataNota                                                  ' Data de Execução do Serviço
                        ' The 15 digits at 448-462 are in cents; for example, "000000000012345" /
                        ' 100 = 123.45, formatted with the current culture's decimal separator.
                        Form.txtVL_DOC.Text = Format(Val(CDbl(Mid(registro, 448, 15)) / 100), "#0.00")

                        Form.cmbIND_PGTO.SelectedIndex = 0                                              ' À Vista
                        Form.txtVL_PIS_RET.Text = "0,00"
                        Form.txtVL_COFINS_RET.Text = "0,00"
                        Form.txtVL_ISS.Text = Format(Val(CDbl(Mid(registro, 487, 15)) / 100), "#0.00")
                        Form.cmbCodContribuicao.SelectedIndex = 1
                        Form.txtNatRec.Text = ""
                        Form.cmbCOD_ATIV_ECON.SelectedIndex = -1

                        ' Runs only for the first invoice of the import, because _COD_ITEM then
                        ' stays filled and its lookup results apply to every later invoice.
                        If Incluido And _COD_ITEM.Trim.Length = 0 Then
' Jumping back here runs the Dim again, which clears msgSaida. Answering No leaves the whole
' import with the current invoice unsaved.
CodServ_SP:
                            Dim msgSaida As String = ""
                            _COD_ITEM = InputBox("Entre com o Código de Produto do Serviço")
                            If _COD_ITEM.Trim.Length = 0 Then
                                msgSaida = "Código do Produto não informado"
                            ElseIf _COD_ITEM.Trim.Length > 25 Then
                                msgSaida = "Codigo Produto Se Informado Deve Ter No Máximo 25 Caracteres"
                            Else
                                ' The lookup is built for the competence year, competence month
                                ' and inbox, and reports success through its Boolean result.
                                Dim BuscaDados As New A100(CStr(Form.txtCompetencia.Value.Year), CStr(Form.txtCompetencia.Value.Month), CaixaEntrada, False)
                                If Not BuscaDados.BuscaDescricaoProdutos(TSPED, _IND_OPER, _COD_ITEM, _DESCR_COMPL, _CST_PIS, _ALIQ_PIS, _CST_COFINS, _ALIQ_COFINS, _COD_CTA, _NAT_BC_CRED) Then
                                    msgSaida = "Codigo Produto Não Existente na Base do SPED"
                                End If
                            End If
                            If Not msgSaida.Trim.Length = 0 Then
                                If MsgBox(msgSaida & vbCrLf & "Deseja Entrar Novamente com o Codigo do Produto?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                    Exit Sub
                                Else
                                    GoTo CodServ_SP
                                End If
                            End If
                        End If

                        ' The New Item handler is expected to append a row, so the last grid row
                        ' is taken as the item being filled.
                        Form.btnNovoItem_Click(Form.btnNovoItem, erro)
                        With Form.DataGridItens.Rows(Form.DataGridItens.Rows.Count - 1)                                     ' Corpo da Nota
                            .Cells("COD_ITEM").Value = _COD_ITEM
                            .Cells("DESCR_COMPL").Value = _DESCR_COMPL.Trim.ToUpper
                            .Cells("VL_ITEM").Value = Format(Val(CDbl(Mid(registro, 448, 15)) / 100), "#0.00")
                            .Cells("VL_DESC").Value = "0,00"
                            If Not pessoaNatural_exterior Then
                                .Cells("NAT_BC_CRED").Value = _NAT_BC_CRED
                            End If
                            ' Only for incoming invoices (combo text starting with "0") from a
                            ' flag "1" counterpart, CST "73" and a zero rate replace the looked-up
                            ' values. The same rule applies to COFINS.
                            .Cells("CST_PIS").Value = IIf(pessoaNatural And Mid(Form.cmbIND_OPER.Text, 1, 1) = "0", "73", _CST_PIS)
                            .Cells("VL_BC_PIS").Value = "0,00"
                            .Cells("ALIQ_PIS").Value = IIf(pessoaNatural And Mid(Form.cmbIND_OPER.Text, 1, 1) = "0", "0,00", _ALIQ_PIS)
                            .Cells("VL_PIS").Value = "0,00"
                            .Cells("CST_COFINS").Value = IIf(pessoaNatural And Mid(Form.cmbIND_OPER.Text, 1, 1) = "0", "73", _CST_COFINS)
                            .Cells("VL_BC_COFINS").Value = "0,00"
                            .Cells("ALIQ_COFINS").Value = IIf(pessoaNatural And Mid(Form.cmbIND_OPER.Text, 1, 1) = "0", "0,00", _ALIQ_COFINS)
                            .Cells("VL_COFINS").Value = "0,00"
                            .Cells("COD_CTA").Value = _COD_CTA                                                  ' Conta Contabil
                            .Cells("COD_CCUS").Value = ""                                               ' Não é Utilizado

                            ' Without a rate, the base and tax stay "0,00". For example, a base of
                            ' "100,00" with rate "1,65" becomes 100 * 1.65 / 100 = 1.65, shown as
                            ' "1,65"; commas become dots so that Val can parse them.
                            If Not Val(_ALIQ_PIS.Replace(",", ".")) = 0 Then
                                .Cells("VL_BC_PIS").Value = IIf(pessoaNatural And Mid(Form.cmbIND_OPER.Text, 1, 1) = "0", "0,00", .Cells("VL_ITEM").Value)
                                .Cells("VL_PIS").Value = Format(((Val(.Cells("VL_BC_PIS").Value.ToString.Replace(",", ".")) * (Val(_ALIQ_PIS.Replace(",", ".")) / 100))), "#0.00")
                            End If
                            If Not Val(_ALIQ_COFINS.Replace(",", ".")) = 0 Then
                                .Cells("VL_BC_COFINS").Value = IIf(pessoaNatural And Mid(Form.cmbIND_OPER.Text, 1, 1) = "0", "0,00", .Cells("VL_ITEM").Value)
                                .Cells("VL_COFINS").Value = Format(((Val(.Cells("VL_BC_COFINS").Value.ToString.Replace(",", ".")) * (Val(_ALIQ_COFINS.Replace(",", ".")) / 100))), "#0.00")
                            End If

                        End With

                        ' Saves one document per type 2 line, after both header and item are
                        ' filled.
                        Form.btnSalvar_Click(Form.btnSalvar, erro)
                    End If

' Skipped invoices jump here, leaving their partly filled form unsaved, and the loop moves to the
' next line.
pula_notaSP:
                Loop
                rd.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs after any exception and after each Exit Sub inside the Try, so skipped invoices
            ' are always reported.
            If Not NaoExiste.Trim.Length = 0 Then
                MsgBox("Houve as Seguintes Inconsistencias:" & vbCrLf & NaoExiste, MsgBoxStyle.Critical, "MENSAGEM")
            End If
        End Try

        ' Reached only after a full pass or a caught exception; early exits inside the Try leave
        ' the progress bar as it was.
        Form.lblStatus.Text = ""
        Form.ProgressBar1.Minimum = 0
        Form.ProgressBar1.Maximum = 0
        Form.ProgressBar1.Value = 0
    End Sub
End Class
