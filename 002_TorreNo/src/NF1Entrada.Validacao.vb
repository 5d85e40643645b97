' Checks an incoming invoice before it is saved and reports problems as text instead of raising
' exceptions. ConsistenciasHeaderGeral checks the header fields held by the class: series and
' number, tax IDs, state registrations, dates, address, totals, carrier data and the destination
' and country codes. It uses a state combo box as the list of valid UF codes.
' ConsistenciasItensGeral then walks the item grid, clearing placeholder cells and checking each
' item, including whether its CFOP fits the header's CFOP, UF and ModeloDocumento. Both functions
' read the same class fields, and both can stop to ask the user a Yes/No question through MsgBox.
Partial Public Class NF1Entrada
    'VARIÁVEIS DE NOTAS DE ENTRADA DE COMPRAS - *************************
    'HEADER
    'DESTINATÁRIO
    'TRANSPORTADOR
    'ITENS
    ''' <summary>
    ''' Validates the header and returns the errors joined with "|" ("" means no errors). The checks
    ''' are nested, so a failing check hides the ones after it, and each GoTo Sair returns at once.
    ''' Several fields (CNPJCPFEmitente, CnpjCpf, CGCTransp, IE, IETransp, IESubst) are overwritten
    ''' with their normalized form. The caller sees those values even when an error is returned. A
    ''' MsgBox may be shown, so this must run where a modal dialog can appear.
    ''' </summary>
    Public Function ConsistenciasHeaderGeral(ByRef cmbUF As ComboBox) As String
        ' Each path through the nested checks appends at most one message and then reaches Sair.
        ' So a non-empty result holds exactly one message ending in "|".
        ConsistenciasHeaderGeral = ""

        If Serie.Trim.Length = 0 Then
            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Número da Série da Nota Fiscal Inválida|"
        ElseIf Val(Numero) = 0 Then
            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Número da Nota Fiscal Inválida|"
        Else
            ' Stripping dots, slash and dash turns a masked value shaped like NN.NNN.NNN/NNNN-NN
            ' into plain digits before ValidaCNPJ_CPF sees it. Spaces are not removed here, only
            ' trimmed at the call.
            CNPJCPFEmitente = Replace(CNPJCPFEmitente, ".", "")
            CNPJCPFEmitente = Replace(CNPJCPFEmitente, "/", "")
            CNPJCPFEmitente = Replace(CNPJCPFEmitente, "-", "")
            If Len(Trim(CNPJCPFEmitente)) = 0 Then
                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CNPJ/CPF Inválido do Emitente|"
            ElseIf Not Funcoes.ValidaCNPJ_CPF(Trim(CNPJCPFEmitente)) Then
                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CNPJ/CPF Inválido do Emitente|"
            Else
                CnpjCpf = Replace(CnpjCpf, ".", "")
                CnpjCpf = Replace(CnpjCpf, "/", "")
                CnpjCpf = Replace(CnpjCpf, "-", "")
                If Len(Trim(CnpjCpf)) = 0 Then
                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CNPJ/CPF Inválido do Emitente/Destinatário|"
                ElseIf Not Funcoes.ValidaCNPJ_CPF(Trim(CnpjCpf)) Then
                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CNPJ/CPF Inválido do Destinatário|"
                Else
                    ' CnpjCpf was already stripped and validated just above, so these steps run on
                    ' a value that has passed once.
                    CnpjCpf = Replace(CnpjCpf, ".", "")
                    CnpjCpf = Replace(CnpjCpf, "/", "")
                    CnpjCpf = Replace(CnpjCpf, "-", "")
                    If Len(Trim(CnpjCpf)) = 0 Then
                        ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CNPJ/CPF Inválido do Emitente/Destinatário|"
                    ElseIf Not Funcoes.ValidaCNPJ_CPF(Trim(CnpjCpf)) Then
                        ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CNPJ/CPF Inválido do Destinatário|"
                    Else
                        ' The carrier tax ID is optional. It is only validated when something is
                        ' left after the punctuation is stripped.
                        CGCTransp = Replace(CGCTransp, ".", "")
                        CGCTransp = Replace(CGCTransp, "/", "")
                        CGCTransp = Replace(CGCTransp, "-", "")
                        If Not Len(Trim(CGCTransp)) = 0 Then
                            If Not Funcoes.ValidaCNPJ_CPF(Trim(CGCTransp)) Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CNPJ/CPF Do Transportador Inválido|"
                                GoTo Sair
                            End If
                        End If

                        ' Uppercasing first means "isento" or " Isento " is accepted as the ISENTO
                        ' literal.
                        IE = IE.Trim.ToUpper
                        IE = Replace(IE, ".", "")
                        IE = Replace(IE, "/", "")
                        IE = Replace(IE, "-", "")
                        If IE <> "ISENTO" Then
                            If Not IsNumeric(IE) Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "INSCRIÇÃO ESTADUAL DESTINATÁRIO Deve Conter Apenas Numeros ou a literal 'ISENTO'|"
                                GoTo Sair
                            End If
                            ' A registration that fails ValidaIE is not a hard error here. If the
                            ' user answers Yes, checking continues with no message added. The
                            ' carrier and substitute registrations below have no such prompt.
                            If Not Funcoes.ValidaIE(IE, UF) Then
                                If MsgBox("INSCRIÇÃO ESTADUAL DESTINATÁRIO PARECE SER INVÁLIDA!" & vbCrLf & "Deseja Salvar Assim Mesmo?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = MsgBoxResult.No Then
                                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "INSCRIÇÃO ESTADUAL DESTINATÁRIO INVÁLIDA|"
                                    GoTo Sair
                                End If
                            End If
                        End If
                        ' The carrier registration is checked against UFTransp, not UF, and only
                        ' when it is not blank.
                        If Not IETransp.Trim.Length = 0 Then
                            IETransp = IETransp.Trim.ToUpper
                            IETransp = Replace(IETransp, ".", "")
                            IETransp = Replace(IETransp, "/", "")
                            IETransp = Replace(IETransp, "-", "")
                            If IETransp <> "ISENTO" Then
                                If Not IsNumeric(IETransp) Then
                                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "INSCRIÇÃO ESTADUAL TRANSPORTADOR Deve Conter Apenas Numeros ou a literal 'ISENTO'|"
                                    GoTo Sair
                                End If
                                If Not Funcoes.ValidaIE(IETransp, UFTransp) Then
                                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "INSCRIÇÃO ESTADUAL TRANSPORTADOR INVÁLIDA|"
                                    GoTo Sair
                                End If
                            End If
                        End If
                        ' Unlike the other two registrations, the substitute taxpayer registration
                        ' may be blank but may not be ISENTO. When present, it is validated
                        ' against the recipient's UF.
                        IESubst = IESubst.Trim.ToUpper()
                        If Not IESubst.Trim.Length = 0 Then

                            IESubst = Replace(IESubst, ".", "")
                            IESubst = Replace(IESubst, "/", "")
                            IESubst = Replace(IESubst, "-", "")

                            If IESubst = "ISENTO" Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "INSCRIÇÃO ESTADUAL SUBST. TRIBUTÁRIO Não pode Conter a literal 'ISENTO'|"
                                GoTo Sair
                            End If
                            If Not IsNumeric(IESubst) Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "INSCRIÇÃO ESTADUAL SUBST. TRIBUTÁRIO Deve Conter Apenas Numeros|"
                                GoTo Sair
                            End If
                            If Not Funcoes.ValidaIE(IESubst, UF) Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "INSCRIÇÃO ESTADUAL SUBST. TRIBUTÁRIO INVÁLIDA|"
                                GoTo Sair
                            End If
                        End If

                        If ModeloDocumento.Trim.Length = 0 Then
                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Modelo Documento Não Definido|"
                        ElseIf NaturezaOperacao.Trim = "" Then
                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Natureza da Operação Não Definida|"
                        ElseIf Not IsDate(DataEmissao) Then
                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Data de Emissão da NF Inválida|"
                        ElseIf Not IsDate(DataEntradaSaida) Then
                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Data de Entrada/Saída da NF Inválida|"
                        ElseIf Format(CType(DataEntradaSaida, Date), "yyyy/MM/dd") < Format(CType(DataEmissao, Date), "yyyy/MM/dd") Then
                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Data de Entrada/Saída da NF Não Pode Ser Menor que Data de Emissão|"
                        ElseIf Not IsDate(DataEntradaSaidaApuracao) Then
                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Data de Entrada/Saída Apuração da NF Inválida|"
                        ElseIf Format(CType(DataEntradaSaidaApuracao, Date), "yyyy/MM/dd") < Format(CType(DataEmissao, Date), "yyyy/MM/dd") Then
                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Data de Entrada/Saída Apuração da NF Não Pode Ser Menor que Data de Emissão|"
                        Else
                            ' When ComandoNFP is "C", a reason of at least 15 non-blank-edged
                            ' characters is required. A 14-character reason stops validation here.
                            If ComandoNFP = "C" Then
                                If MotivoCancelamento.Trim.Length < 15 Then
                                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Motivo do Cancelamento Não Informado ou Tem Menos do que 15 caracteres de Descrição|"
                                    GoTo Sair
                                End If
                            End If
                            If CFOP.Trim.Length = 0 Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CFOP da Nota Fiscal Inválida|"
                            ElseIf RazaoSocial.Trim.Length = 0 Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Razão Social da Nota Fiscal Inválida|"
                            ElseIf Endereco.Trim.Length = 0 Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Endereço da Nota Fiscal Inválido|"
                            ElseIf Nro.Trim.Length = 0 Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Número do Endereço da Nota Fiscal Inválido|"
                            ElseIf Bairro.Trim.Length = 0 Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Bairro do Endereço da Nota Fiscal Inválido|"
                            ElseIf Cidade.Trim.Length = 0 Then
                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Cidade do Endereço da Nota Fiscal Inválido|"
                            Else
                                ' CEP is optional, but if present its trimmed length must be
                                ' exactly 8 characters. A masked "NNNNN-NNN" has 9 and is
                                ' rejected.
                                If Not CEP.Trim.Length = 0 Then
                                    If Not CEP.Trim.Length = 8 Then
                                        ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CEP Se Informado, deve ter 8 digitos|"
                                        GoTo Sair
                                    End If
                                End If
                                ' Commas become points because Val only reads "." as the decimal
                                ' mark. "12,50" becomes 12.5. Either total being non-zero is
                                ' enough to pass this test.
                                If Val(TotalProduto.Replace(",", ".")) = 0 And Val(TotalServicos.Replace(",", ".")) = 0 Then
                                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Valor Total de Produtos e/ou Serviços Inválidos|"
                                ElseIf Val(ValorTotal.Replace(",", ".")) = 0 Then
                                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Valor Total da Nota Inválida|"
                                ElseIf UF.Trim.Length = 0 Then
                                    ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "UF do Destinatário Inválido|"
                                Else
                                    If Not UFPlaca.Trim.Length = 0 Then
                                        ' FindStringExact is a case-insensitive whole-item match
                                        ' that returns -1 when nothing matches. Only a list item
                                        ' equal to the typed text counts as valid.
                                        If cmbUF.FindStringExact(UFPlaca.Trim) < 0 Then
                                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "UF da Placa do Transportador Inválido|"
                                            GoTo Sair
                                        End If
                                    End If
                                    ' The carrier UF is checked against the same combo list as the
                                    ' plate UF.
                                    If Not UFTransp.Trim.Length = 0 Then
                                        If cmbUF.FindStringExact(UFTransp.Trim) < 0 Then
                                            ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "UF do Transportador Inválido|"
                                            GoTo Sair
                                        End If
                                    End If

                                    ' EmitenteTransp is tested without Trim, so a value made only
                                    ' of spaces counts as given. The freight mode is required only
                                    ' when ModeloDocumento is "01".
                                    If EmitenteTransp.Length = 0 And ModeloDocumento = "01" Then
                                        ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Modalidade do Frete não informada para Modelo 01|"
                                    Else
                                        ' The city code can be skipped only for model "02" with a
                                        ' blank code. For example, model "02" with "" passes,
                                        ' while any other model with "" fails, because Val("") is
                                        ' 0.
                                        If CodigoCidade.Trim <> "" Or Not ModeloDocumento = "02" Then
                                            If Val(CodigoCidade) = 0 Then
                                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CODIGO DA CIDADE Destinatário Inválido|"
                                                GoTo Sair
                                            End If
                                        End If
                                        ' The country code follows the same rule as the city code.
                                        ' Model "02" may leave it blank, and any other model needs
                                        ' a non-zero Val.
                                        If CodigoPais.Trim <> "" Or Not ModeloDocumento = "02" Then
                                            If Val(CodigoPais) = 0 Then
                                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "CODIGO DO PAIS Destinatário Inválido|"
                                                GoTo Sair
                                            End If
                                        End If
                                        ' The country name is required for every model except
                                        ' "02".
                                        If Not ModeloDocumento = "02" Then
                                            If Pais.Trim.Length = 0 Then
                                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "NOME PAIS Destinatário Inválido|"
                                                GoTo Sair
                                            End If
                                        End If
                                        ' For UF "EX", CodigoCidade must equal the literal
                                        ' "9999999" exactly. No Trim is applied to the code before
                                        ' this comparison.
                                        If UF.Trim = "EX" Then
                                            If CodigoCidade <> "9999999" Then
                                                ConsistenciasHeaderGeral = ConsistenciasHeaderGeral & "Código da Cidade Para Operaçao com Exterior Inválida!|"
                                            Else

                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            End If

        End If
Sair:

    End Function
    ''' <summary>
    ''' Validates the item grid and returns "" or a single "|"-terminated message. Each failing row
    ''' check jumps to Sair at once, so later rows are not examined. It also edits the grid,
    ''' blanking "&lt;DIGITE&gt;" placeholder cells. VIEWNotas = "1" suppresses the zero-ICMS
    ''' prompt. CaixaEntradaUF is the UF that the CFOP first digit is compared against.
    ''' </summary>
    Public Function ConsistenciasItensGeral(ByRef DataGridItens As DataGridView, CaixaEntradaUF As String, Optional VIEWNotas As String = "0") As String
        ConsistenciasItensGeral = ""
        Dim Flag As Boolean
        Dim c As Integer
        Dim j As Integer
        Dim mensagetextobase As String
        Dim ccc As Integer
        ' An empty grid is reported at once, before any placeholder clearing or item checks.
        If DataGridItens.Rows.Count = 0 Then
            ConsistenciasItensGeral = ConsistenciasItensGeral & "Nenhum Item da Nota Informado|"
            GoTo Sair
        End If
        ' First pass: in rows whose OrigemMercadoria holds a value, any cell reading "<digite>" in
        ' any letter case is replaced with "". That way the blank checks below treat placeholders
        ' as missing data.
        For c = 0 To DataGridItens.Rows.Count - 1
            If Not IsDBNull(DataGridItens.Rows.Item(c).Cells("OrigemMercadoria").Value) And DataGridItens.Rows.Item(c).Cells("OrigemMercadoria").Value IsNot Nothing Then
                For j = 0 To DataGridItens.Columns.Count - 1
                    If Not DataGridItens.Rows.Item(c).Cells(j).Value Is Nothing Then
                        If DataGridItens.Rows.Item(c).Cells(j).Value.ToString.Trim.ToUpper = "<DIGITE>" Then
                            DataGridItens.Rows.Item(c).Cells(j).Value = ""
                        End If
                    End If
                Next
            End If
        Next

        ' Flag records whether any checked row's CFOP equals the header CFOP. It is tested after
        ' the loop.
        Flag = False
        For ccc = 0 To DataGridItens.Rows.Count - 1
            ' Rows whose TipoItem is DBNull or Nothing are skipped entirely, such as a blank new
            ' row. In the other rows a cell up to the CFOP that holds Nothing fails its check; the
            ' ICMS, quantity and value cells after it are read with ToString, so they must not
            ' hold Nothing.
            If Not IsDBNull(DataGridItens.Rows.Item(ccc).Cells("TipoItem").Value) And DataGridItens.Rows.Item(ccc).Cells("TipoItem").Value IsNot Nothing Then
                ' Convert.ToString turns Nothing and DBNull into "", so an empty cell and a blank
                ' cell both fail these tests the same way.
                If Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("OrigemMercadoria").Value).Trim.Length = 0 Then
                    ' Row numbers in messages are 1-based and padded to two digits. Index 0 is
                    ' reported as "01" and index 11 as "12".
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "Origem Mercadoria do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informada|" : GoTo Sair
                ElseIf Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("CodigoProduto").Value).Trim.Length = 0 Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & " Código do Produto no Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informado|" : GoTo Sair
                End If
                ' The usage code is required only when the class's TipoEntrada is True.
                If TipoEntrada = True Then
                    If Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("UsoNFEntrada").Value).Trim.Length = 0 Then
                        ConsistenciasItensGeral = ConsistenciasItensGeral & " Código do Uso do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informado|" : GoTo Sair
                    End If
                End If
                ' NCM length is counted in characters after Trim. It must be exactly 2 or 8, so a
                ' 4-character code fails.
                If (Not Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("NCM").Value).Trim.Length = 2 And Not Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("NCM").Value).Trim.Length = 8) Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "NCM do Item na linha: " & Format(CType(ccc + 1, Integer), "00") & " Código NCM Deve Ter 8 Digitos ou 2 Digitos do Gênero do Produto|" : GoTo Sair
                ElseIf Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("Tributacao").Value).Trim.Length = 0 Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "Tributação ICMS do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informada|" : GoTo Sair
                ElseIf Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("Descricao").Value).Trim.Length = 0 Or Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("Descricao").Value).Trim = "<digite>" Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "Descrição do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informada|" : GoTo Sair
                ElseIf Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("Unidade").Value).Trim.Length = 0 Or Convert.ToString(DataGridItens.Rows.Item(ccc).Cells("Unidade").Value).Trim.Length > 6 Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "Unidade do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informada|" : GoTo Sair
                ElseIf DataGridItens.Rows.Item(ccc).Cells("CFOPItem").Value Is Nothing Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "CFOP do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informado|" : GoTo Sair
                ElseIf DataGridItens.Rows.Item(ccc).Cells("CFOPItem").Value.ToString.Trim.Length = 0 Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "CFOP do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informado|" : GoTo Sair
                ElseIf Not ModeloDocumento.Trim = "08" Then
                    If DataGridItens.Rows.Item(ccc).Cells("CFOPItem").Value.ToString.Trim.Substring(0, 1) = "5" And Not UF = CaixaEntradaUF Then
                        ConsistenciasItensGeral = ConsistenciasItensGeral & "CFOP do Item: " & Format(CType(ccc + 1, Integer), "00") & " Incoerente Com o UF do Emitente|" : GoTo Sair
                    ElseIf DataGridItens.Rows.Item(ccc).Cells("CFOPItem").Value.ToString.Trim.Substring(0, 1) = "6" And UF = CaixaEntradaUF Then
                        ConsistenciasItensGeral = ConsistenciasItensGeral & "CFOP do Item: " & Format(CType(ccc + 1, Integer), "00") & " Incoerente Com o UF do Emitente|" : GoTo Sair
                    End If
                Else
                    ' For model "08", every item CFOP must match the header CFOP exactly after
                    ' trimming. So every row that passes this check also sets Flag.
                    If DataGridItens.Rows.Item(ccc).Cells("CFOPItem").Value.ToString.Trim <> CFOP.Trim Then
                        ConsistenciasItensGeral = ConsistenciasItensGeral & "CFOP do Item: " & Format(CType(ccc + 1, Integer), "00") & " Diverge da CFOP Principal Informada|" : GoTo Sair
                    End If
                End If
                If DataGridItens.Rows.Item(ccc).Cells("CFOPItem").Value.ToString.Trim = CFOP.Trim Then
                    Flag = True
                End If
                ' A zero ICMS rate on a product row ("P") is only a warning. Val reads "18,5" as
                ' 18 without the comma swap, which still counts as non-zero.
                If Val(DataGridItens.Rows.Item(ccc).Cells("ICMS").Value.ToString) = 0 And DataGridItens.Rows.Item(ccc).Cells("TipoItem").Value.ToString = "P" And Not VIEWNotas = "1" Then '22/10/2015
                    mensagetextobase = "Aliq. ICMS do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informada"
                    ' Because this is a single-line If, the append and the GoTo Sair both belong
                    ' to its Then part. Answering Yes skips both, and checking goes on with the
                    ' quantities.
                    If MsgBox(mensagetextobase & ". Deseja Salvar Assim Mesmo?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = MsgBoxResult.No Then _
                    ConsistenciasItensGeral = ConsistenciasItensGeral & mensagetextobase & "|" : GoTo Sair
                End If

                ' Only zero is rejected. Negative quantities and values pass, for example "-1",
                ' which Val reads as -1.
                If Val(DataGridItens.Rows.Item(ccc).Cells("Qtde").Value.ToString.Replace(",", ".")) = 0 Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "Quantidade do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informada|" : GoTo Sair
                ElseIf Val(DataGridItens.Rows.Item(ccc).Cells("ValUni").Value.ToString.Replace(",", ".")) = 0 Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "Valor Unitário do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informado|" : GoTo Sair
                ElseIf Val(DataGridItens.Rows.Item(ccc).Cells("ValTot").Value.ToString.Replace(",", ".")) = 0 Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "Valor Total do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Calculado|" : GoTo Sair
                ElseIf DataGridItens.Rows.Item(ccc).Cells("TipoItem").Value.ToString.Trim.Length = 0 Then
                    ConsistenciasItensGeral = ConsistenciasItensGeral & "Tipo do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Informado|" : GoTo Sair
                ElseIf DataGridItens.Rows.Item(ccc).Cells("TipoItem").Value.ToString.Trim = "S" Then

                ElseIf DataGridItens.Rows.Item(ccc).Cells("TipoItem").Value.ToString.Trim = "P" Then
                    If Val(DataGridItens.Rows.Item(ccc).Cells("ValorICMSSubs").Value.ToString.Replace(",", ".")) < 0 Then
                        ConsistenciasItensGeral = ConsistenciasItensGeral & "Valor ICMS Subst. Tributária do Item: " & Format(CType(ccc + 1, Integer), "00") & " Não Pode Ser Negativo|" : GoTo Sair
                    End If
                End If
            End If
        Next
        ' This point is reached only when no row check failed, so the result is either "" or this
        ' one message. It is also produced when every row was skipped for a missing TipoItem.
        If Flag = False Then
            ConsistenciasItensGeral = ConsistenciasItensGeral & "Pelo Menos um Item do Documento Deve Ter a sua CFOP igual a CFOP Geral do Documento|"
        Else
        End If


Sair:
    End Function

End Class
