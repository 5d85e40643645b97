' Handles five grid tools on one form, telling them apart by the clicked control's name, and any
' of them stops early while OperacaoProibida is True. Manual entry writes one InputBox answer into
' every selected cell. It then checks that cell by its column, recomputes the tax values that
' depend on it and marks the row with FlagSalvar. The copy buttons move item values into base or
' PLU columns, picking columns by TipoDocumento. The NCM copy checks the month's status, then runs
' a chain of SQL statements that overwrite NCM and unit in Buffer_C100, Buffer_C400 and
' Buffer_C800 with the active product catalog.
Imports System.Data.OleDb
Imports System.Data.Common
Imports RaldaTor.Configuracoes
Imports TORROREXFuncoes
Imports ValdaNo

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every branch compares the late-bound sender.name, so renaming any of these five controls
    ''' silently disables its branch.
    ''' </summary>
    Private Sub mnuEntrarDados_Click(sender As Object, e As System.EventArgs) Handles mnuEntrarDados.Click, btnCopiarBase.Click, btnCopiarNCM.Click, btnCopiarProdutoParaProvavelPLU.Click, btnCopiarBaseICMS.Click

        ' Mes, Ano and OperacaoProibida are form state. Only the NCM copy refreshes them here, and
        ' its SQL later filters by these same Mes and Ano values.
        If sender.name = "btnCopiarNCM" Then
             ' The pattern pads the numbers, so month 3 becomes "03" and the year is always four
             ' digits.
             Mes = Format(txtCompetencia.Value.Month, "00")
             Ano = Format(txtCompetencia.Value.Year, "0000")

            txtDe.Text = "01"
            txtAte.Text = ""

            OperacaoProibida = False

            Dim TSPEDCommon As New TSPEDCompetencia(Diversos.ConnectionStringDB)
            Dim StatusEscrita As String = "", StatusEstoque As String = ""

            'primeiro, usuário não deve poder alterar competencias historicas, ou competencias fechadas
            TSPEDCommon.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, StatusEscrita, StatusEstoque)
            ' Here only the writing status has to be "A". StatusEstoque is filled but only tested
            ' in the second check after the SQL run.
            If StatusEscrita <> "A" Then
                OperacaoProibida = True
            End If

            ' A "S" in this setting blocks the operation whatever the status is.
            If My.Settings.EstaServidorHistorico = "S" Then
                OperacaoProibida = True
            End If

        End If

        ' The other four senders reach this test without refreshing the flag, so they are blocked
        ' by whatever value it held when the handler was entered.
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        If sender.name = "mnuEntrarDados" Then

            ' DoEvents lets the wait cursor paint before the InputBox opens. Every Exit Sub below
            ' resets the cursor itself, because those paths skip the reset at the end.
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim Valor As String = ""
            Dim NomeCampo As String
            Dim Celula As DataGridViewCell
            Dim contador As Integer


            ' InputBox also returns an empty string on Cancel, so cancelling leads to the "leave
            ' blank" question rather than quitting at once.
            Valor = InputBox("Entre a Informação para as Linhas Selecionadas", "Entrar Informação", "")

            ' An empty answer goes on only after Yes, and then every selected cell is set to an
            ' empty string.
            If Valor.Trim.Length = 0 Then
                If MsgBox("Deseja Deixar em Branco as Células da GRID ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

            End If

            ' The selection can span several columns, and each cell follows its own column's
            ' rules. The first failed check ends the whole loop, so cells handled earlier keep the
            ' new value.
            For contador = 0 To DataGridView1.SelectedCells.Count - 1
                Celula = DataGridView1.SelectedCells(contador)
                NomeCampo = DataGridView1.Columns(Celula.ColumnIndex).Name

                ' The test is a substring match, so names such as C170_CFOP or C170_CST_ICMS also
                ' pass. One column outside the list aborts the loop at that cell.
                If My.Settings.Intervencao = "S" Then
                    'com intervenção ativa, o usuário logado pode editar apenas os campos listados abaixo
                    If NomeCampo.IndexOf("CST_ICMS") < 0 And _
                       NomeCampo.IndexOf("CFOP") < 0 And _
                       NomeCampo.IndexOf("RF_TomarCreditoICMS") < 0 And _
                       NomeCampo.IndexOf("QTD") < 0 Then

                        MsgBox("Usuário Sem Permissão para Editar Essa Informação", MsgBoxStyle.Information, "MENSAGEM")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If


                ' The value is stored before the checks below. A failed check clears it again
                ' and stops.
                Celula.Value = Valor.Trim
                ' IndexOf matches substrings, so prefixed names such as C170_VL_BC_PIS also enter
                ' this block. The length checks and recalculations inside use exact names, so a
                ' prefixed column is only flagged for saving.
                If NomeCampo.IndexOf("QUANT_BC_PIS") >= 0 Or _
                   NomeCampo.IndexOf("VL_BC_PIS") >= 0 Or _
                   NomeCampo.IndexOf("VL_BC_COFINS") >= 0 Or _
                   NomeCampo.IndexOf("ALIQ_PIS") >= 0 Or _
                   NomeCampo.IndexOf("ALIQ_COFINS") >= 0 Or _
                   NomeCampo.IndexOf("ALIQ_PIS") >= 0 Or _
                   NomeCampo.IndexOf("ALIQ_COFINS") >= 0 Or _
                   NomeCampo.IndexOf("ALIQ_PIS_V") >= 0 Or _
                   NomeCampo.IndexOf("ALIQ_COFINS_V") >= 0 Or _
                   NomeCampo.IndexOf("CST_PIS") >= 0 Or _
                   NomeCampo.IndexOf("CST_COFINS") >= 0 Or _
                   NomeCampo.IndexOf("NatRec") >= 0 Or _
                   NomeCampo.IndexOf("CodContribuicao") >= 0 Or _
                   NomeCampo.IndexOf("NatBCCred") >= 0 Or _
                   NomeCampo.IndexOf("C170_COD_CTA") >= 0 Or _
                   NomeCampo.IndexOf("CodCred") >= 0 Then
                    ' Only the length is tested, and empty is allowed so a value can be cleared.
                    ' For example, "12" fails for NatRec while "123" or "ABC" passes.
                    If NomeCampo = "NatRec" Then
                        If Valor.Trim.Length <> 0 And Valor.Trim.Length <> 3 Then
                            Celula.Value = ""
                            MsgBox("NatRec se Informado deve ter 3 dígitos", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    ElseIf NomeCampo = "CodContribuicao" Then
                        ' Same rule with two characters: "1" is rejected and the cell emptied,
                        ' "01" is kept.
                        If Valor.Trim.Length <> 0 And Valor.Trim.Length <> 2 Then
                            Celula.Value = ""
                            MsgBox("CodContribuicao se Informado deve ter 2 dígitos", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If

                    ElseIf NomeCampo = "NatBCCred" Then
                        If Valor.Trim.Length <> 0 And Valor.Trim.Length <> 2 Then
                            Celula.Value = ""
                            MsgBox("NatBCCred se Informado deve ter 2 dígitos", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    ElseIf NomeCampo = "CodCred" Then
                        If Valor.Trim.Length <> 0 And Valor.Trim.Length <> 3 Then
                            Celula.Value = ""
                            MsgBox("CodCred se Informado deve ter 3 dígitos", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If

                    ' Val reads only '.' as the decimal point, hence the comma replacement. The
                    ' rate cell already holds the new value. Example: base "200,00" and rate
                    ' "1,65" give 200 × 1.65 / 100 = 3.3, shown with two decimals. An empty cell
                    ' counts as 0.
                    If NomeCampo = "ALIQ_PIS" Then
                        DataGridView1.Rows(Celula.RowIndex).Cells("VL_PIS").Value = Format((Val(DataGridView1.Rows(Celula.RowIndex).Cells("VL_BC_PIS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(Celula.RowIndex).Cells("ALIQ_PIS").Value.ToString.Replace(",", "."))) / 100, "##0.00")
                    ElseIf NomeCampo = "ALIQ_COFINS" Then
                        DataGridView1.Rows(Celula.RowIndex).Cells("VL_COFINS").Value = Format((Val(DataGridView1.Rows(Celula.RowIndex).Cells("VL_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(Celula.RowIndex).Cells("ALIQ_COFINS").Value.ToString.Replace(",", "."))) / 100, "##0.00")
                    End If

                    ' The account is checked after it was stored. On failure the cell is emptied
                    ' before the message.
                    If NomeCampo = "C170_COD_CTA" Then
                        If Funcoes.ValidaContaContabil(DataGridView1.Rows(Celula.RowIndex).Cells("C170_COD_CTA").Value, Diversos.ConnectionStringDB) = False Then
                            Celula.Value = ""
                            MsgBox("Conta Contabil Inexistente no Plano de Contas", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If

                    ' This flag is set only when the column exists. FlagSalvar is indexed without
                    ' that check, so the grid must contain it.
                    If DataGridView1.Columns.Contains("EditadoDadosCadastroFederais") = True Then
                        DataGridView1.Rows(Celula.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
                    End If

                    DataGridView1.Rows(Celula.RowIndex).Cells("FlagSalvar").Value = "S"

                End If

                ' The FCP ST names contain spaces and an accent, so they must match the grid
                ' column names character for character.
                If NomeCampo.IndexOf("AliqCredICMSSimplesNac") >= 0 Or _
                    NomeCampo.IndexOf("VL_BC_ICMS") >= 0 Or _
                    NomeCampo.IndexOf("ALIQ_ICMS") >= 0 Or _
                    NomeCampo.IndexOf("VL_BC_IPI") >= 0 Or _
                    NomeCampo.IndexOf("ALIQ_IPI") >= 0 Or _
                    NomeCampo.IndexOf("CFOP") >= 0 Or _
                    NomeCampo.IndexOf("CST_ICMS") >= 0 Or _
                    NomeCampo.IndexOf("CST_IPI") >= 0 Or _
                    NomeCampo.IndexOf("BC do FCP ST") >= 0 Or _
                    NomeCampo.IndexOf("Alíquota do FCP ST") >= 0 Or _
                    NomeCampo.IndexOf("RF_TomarCreditoIPI") >= 0 Or _
                    NomeCampo.IndexOf("Valor do FCP ST") >= 0 Then

                    ' Writes the cell's displayed text back as its value. It also sets
                    ' OKNaoConverteDePara to "S", as the other ICMS edits below do.
                    If NomeCampo = "RF_TomarCreditoIPI" Then
                        DataGridView1.Rows(Celula.RowIndex).Cells(NomeCampo).Value = Celula.FormattedValue.ToString
                        DataGridView1.Rows(Celula.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                    End If

                    If NomeCampo = "ALIQ_ICMS" Or NomeCampo = "VL_BC_ICMS" Then
                        ' When the text has a comma, dots are taken as thousand separators and
                        ' removed first. So "1.234,56" becomes "1234.56" and is stored with four
                        ' decimals. Text without a comma, such as "12.5", is read as it is.
                        DataGridView1.Rows(Celula.RowIndex).Cells(NomeCampo).Value = Format((Val(If(Celula.FormattedValue.ToString.Contains(","), Celula.FormattedValue.ToString.Replace(".", ""), Celula.FormattedValue.ToString).Replace(",", "."))), "##0.0000")
                        DataGridView1.Rows(Celula.RowIndex).Cells("OKNaoConverteDePara").Value = "S"

                        ' Recomputed from both cells after the edited one is normalised. For
                        ' example, base 1000 with rate 18 gives 180, stored with two decimals.
                        DataGridView1.Rows(Celula.RowIndex).Cells("VL_ICMS").Value = Format((Val(DataGridView1.Rows(Celula.RowIndex).Cells("VL_BC_ICMS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(Celula.RowIndex).Cells("ALIQ_ICMS").Value.ToString.Replace(",", "."))) / 100, "##0.00")
                    End If

                    ' Same normalisation for the C170 columns, but with two decimals instead of
                    ' four.
                    If NomeCampo = "C170_ALIQ_ICMS" Or NomeCampo = "C170_VL_BC_ICMS" Then

                        DataGridView1.Rows(Celula.RowIndex).Cells(NomeCampo).Value = Format((Val(If(Celula.FormattedValue.ToString.Contains(","), Celula.FormattedValue.ToString.Replace(".", ""), Celula.FormattedValue.ToString).Replace(",", "."))), "##0.00")
                        DataGridView1.Rows(Celula.RowIndex).Cells("OKNaoConverteDePara").Value = "S"

                        DataGridView1.Rows(Celula.RowIndex).Cells("C170_VL_ICMS").Value = Format((Val(DataGridView1.Rows(Celula.RowIndex).Cells("C170_VL_BC_ICMS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(Celula.RowIndex).Cells("C170_ALIQ_ICMS").Value.ToString.Replace(",", "."))) / 100, "##0.00")

                    End If

                    ' Either input refreshes "Valor do FCP ST" as base × rate / 100. For example,
                    ' base 500 and rate 2 give 10.00.
                    If NomeCampo = "Alíquota do FCP ST" Or NomeCampo = "BC do FCP ST" Then

                        DataGridView1.Rows(Celula.RowIndex).Cells(NomeCampo).Value = Format((Val(If(Celula.FormattedValue.ToString.Contains(","), Celula.FormattedValue.ToString.Replace(".", ""), Celula.FormattedValue.ToString).Replace(",", "."))), "##0.0000")
                        DataGridView1.Rows(Celula.RowIndex).Cells("Valor do FCP ST").Value = Format((Val(DataGridView1.Rows(Celula.RowIndex).Cells("BC do FCP ST").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(Celula.RowIndex).Cells("Alíquota do FCP ST").Value.ToString.Replace(",", "."))) / 100, "##0.00")

                    End If

                    ' A value typed here is only normalised. Base and rate are left as they are.
                    If NomeCampo = "Valor do FCP ST" Then

                        DataGridView1.Rows(Celula.RowIndex).Cells(NomeCampo).Value = Format((Val(If(Celula.FormattedValue.ToString.Contains(","), Celula.FormattedValue.ToString.Replace(".", ""), Celula.FormattedValue.ToString).Replace(",", "."))), "##0.0000")

                    End If

                    ' The CST is stored first and validated afterwards. On failure the cell is
                    ' emptied, the row gets an ErrorText and the loop stops.
                    If NomeCampo = "C170_CST_ICMS" Then
                        DataGridView1.Rows(Celula.RowIndex).Cells(NomeCampo).Value = Celula.FormattedValue.ToString
                        DataGridView1.Rows(Celula.RowIndex).Cells("OKNaoConverteDePara").Value = "S"

                        If Funcoes.ValidaSituacaoTributaria("ICMS", Celula.FormattedValue.ToString.Trim) = False Then
                            DataGridView1.Rows(Celula.RowIndex).Cells(Celula.ColumnIndex).Value = ""
                            DataGridView1.Rows(Celula.RowIndex).ErrorText = "CST do ICMS Não Existe ou é Inválido"
                            MsgBox("CST do ICMS Não Existe ou é Inválido", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If

                    End If

                    If NomeCampo = "Alíquota do FCP ST" Or NomeCampo = "BC do FCP ST" Then

                        DataGridView1.Rows(Celula.RowIndex).Cells(NomeCampo).Value = Format((Val(If(Celula.FormattedValue.ToString.Contains(","), Celula.FormattedValue.ToString.Replace(".", ""), Celula.FormattedValue.ToString).Replace(",", "."))), "##0.0000")
                        DataGridView1.Rows(Celula.RowIndex).Cells("Valor do FCP ST").Value = Format((Val(DataGridView1.Rows(Celula.RowIndex).Cells("BC do FCP ST").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(Celula.RowIndex).Cells("Alíquota do FCP ST").Value.ToString.Replace(",", "."))) / 100, "##0.00")

                    End If

                    ' A CFOP edit only marks OKNaoConverteDePara. There is no value to recompute.
                    If NomeCampo = "C170_CFOP" Then
                        DataGridView1.Rows(Celula.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                    End If

                    ' Set for every column matched by this block, including those whose only
                    ' effect was a recalculation.
                    DataGridView1.Rows(Celula.RowIndex).Cells("FlagSalvar").Value = "S"

                End If
            Next


        ElseIf sender.name = "btnCopiarBase" Then


            ' One pass per selected cell, so a row with three selected cells is copied three times
            ' with the same result. Unlike manual entry, the copy branches set neither FlagSalvar
            ' nor OKNaoConverteDePara.
            For contador As Integer = 0 To DataGridView1.SelectedCells.Count - 1

                ' TipoDocumento picks the column set: "59" uses plain names, "2D" uses
                ' C470/C481/C485 names, and any other type uses the C170 names.
                If TipoDocumento = "59" Then
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("VL_BC_PIS").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("VL_ITEM").Value
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("VL_BC_COFINS").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("VL_ITEM").Value
                ElseIf TipoDocumento = "2D" Then
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C481_VL_BC_PIS").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C470_VL_ITEM").Value
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C485_VL_BC_COFINS").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C470_VL_ITEM").Value
                Else
                    ' Only this branch also recomputes the PIS and COFINS values. For example,
                    ' item 500,00 with COFINS rate 7,6 gives 38.00.
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_BC_PIS").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_ITEM").Value
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_BC_COFINS").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_ITEM").Value

                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_PIS").Value = Format((Val(DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_BC_PIS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_ALIQ_PIS").Value.ToString.Replace(",", "."))) / 100, "##0.00")
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_COFINS").Value = Format((Val(DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_ALIQ_COFINS").Value.ToString.Replace(",", "."))) / 100, "##0.00")
                End If
            Next

        ElseIf sender.name = "btnCopiarBaseICMS" Then
            For contador As Integer = 0 To DataGridView1.SelectedCells.Count - 1
                ' Only "59" has its own columns here, and every other type, "2D" included, uses
                ' the C170 columns. The ICMS value is recomputed from the copied base and the
                ' row's rate.
                If TipoDocumento = "59" Then
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("VL_BC_ICMS").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("VL_ITEM").Value

                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("VL_ICMS").Value = Format((Val(DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("VL_BC_ICMS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("ALIQ_ICMS").Value.ToString.Replace(",", "."))) / 100, "##0.00")

                Else
                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_BC_ICMS").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_ITEM").Value

                    DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_ICMS").Value = Format((Val(DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_VL_BC_ICMS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("C170_ALIQ_ICMS").Value.ToString.Replace(",", "."))) / 100, "##0.00")
                End If
            Next

        ElseIf sender.name = "btnCopiarProdutoParaProvavelPLU" Then
            For contador As Integer = 0 To DataGridView1.SelectedCells.Count - 1
                ' Copies the Produto value of each selected row into ProvavelPLU, unchanged.
                DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("ProvavelPLU").Value = DataGridView1.Rows(DataGridView1.SelectedCells(contador).RowIndex).Cells("Produto").Value
            Next

        ElseIf sender.name = "btnCopiarNCM" Then

            ' The confirmation warns that the run covers every inbox sharing the CNPJ root, not
            ' just the selected one. Answering No leaves before any database work.
            Dim Mensagem As String = "Deseja Copiar o NCM da 1a. Ocorrencia encontrada para Todos os Produtos (Entradas & Saidas) desta Caixa de Entrada?" & vbCrLf
            Mensagem += vbCrLf + "ALERTA: A Aplicação será feita a partir da Caixa de Entrada Selecionada para TODAS AS CAIXAS DE ENTRADA DA MESMA RAIZ DO CNPJ" & vbCrLf
            Mensagem += vbCrLf + "Esteja certo de estar selecionado com a Caixa de Entrada Desejada para ser utilizada como a referencia nesta funcionalidade" & vbCrLf
            Mensagem += vbCrLf + "Executar Agora?"


            If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If


            Dim CNPJCaixaEntradaRaiz As String
            Try
                ' Open is called only when the state is Closed. The Finally block closes it again
                ' on every path through this Try.
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                ' The first eight characters of CaixaEntrada are the CNPJ root, so
                ' "12345678000199" gives "12345678". The buffer tables are filtered on
                ' CaixaEntradaMatriz by this root.
                CNPJCaixaEntradaRaiz = Mid(CaixaEntrada, 1, 8)

                ' A CommandTimeout of 0 removes the time limit, since these statements touch whole
                ' months of buffer rows.
                cmd.CommandTimeout = 0
                ' #ncm is the reference for all three buffers: the NCM is capitulo and item
                ' concatenated after trimming. A null unit becomes 'UN', and a null desativado
                ' counts as active.
                SQL = "select COD_NCM = rtrim(capitulo) + rtrim(item), COD_ITEM = Produto, UNID_INV = isnull(UnidadeComercial,'UN') into #ncm "
                SQL += " from Produtos with (NOLOCK)"
                SQL += " where Isnull(desativado,'N') ='N'"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Collects each distinct item/NCM/unit combination of the month across every inbox
                ' of the root.
                SQL = "select	c.C170_Cod_item, c.R200_COD_NCM, c.R200_UNID_INV"
                SQL += " into	#b100"
                SQL += " from	Buffer_C100 c with (NOLOCK)  "
                SQL += " where	c.CaixaEntradaMatriz  = " & Funcoes.aspas(CNPJCaixaEntradaRaiz)
                SQL += " and	c.ano = " & Funcoes.aspas(Ano)
                SQL += " and	c.Mes = " & Funcoes.aspas(Mes)
                SQL += " group by c.C170_Cod_item, c.R200_COD_NCM, c.R200_UNID_INV"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Drops combinations that already match the catalog exactly. What remains are the
                ' items whose NCM or unit differs.
                SQL = "delete #b100"
                SQL += " where	exists (select 1 from #ncm (NOLOCK)"
                SQL += " 				where	#b100.C170_Cod_item		= #ncm.COD_ITEM"
                SQL += " 				and		#b100.R200_COD_NCM		= #ncm.COD_NCM"
                SQL += " 				and		#b100.R200_UNID_INV		= #ncm.UNID_INV)"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Every remaining row of an item gets the catalog values, so items that had
                ' several divergent combinations end up with identical rows.
                SQL = "update	#b100"
                SQL += " set	#b100.R200_COD_NCM	= #ncm.COD_NCM,"
                SQL += " 		#b100.R200_UNID_INV	= #ncm.UNID_INV"
                SQL += " from	#ncm (NOLOCK)"
                SQL += " where	#b100.C170_Cod_item	= #ncm.COD_ITEM"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' The join is on item code only. Because all rows of an item in #b100 now carry
                ' the same values, any match writes the same result. The EXISTS clause skips items
                ' absent from #ncm.
                SQL = "update	Buffer_C100 "
                SQL += " set	R200_COD_NCM	= #b100.R200_COD_NCM,"
                SQL += " 		R200_UNID_INV	= #b100.R200_UNID_INV"
                SQL += " from	#b100 (NOLOCK)"
                SQL += " where	Buffer_C100.CaixaEntradaMatriz = " & Funcoes.aspas(CNPJCaixaEntradaRaiz)
                SQL += " and	Buffer_C100.ano = " & Funcoes.aspas(Ano)
                SQL += " and	Buffer_C100.Mes = " & Funcoes.aspas(Mes)
                SQL += " and	Buffer_C100.C170_Cod_item = #b100.C170_Cod_item"
                SQL += " and	exists (select 1 from #ncm (NOLOCK) where #ncm.COD_ITEM = #b100.C170_Cod_item)"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                'entradas de cupom fiscal
                SQL = "select	c.C470_Cod_item, c.NCM, c.C470_UNID"
                SQL += " into	#b400"
                SQL += " from	Buffer_C400 c with (NOLOCK) "
                SQL += " where	c.CaixaEntradaMatriz  = " & Funcoes.aspas(CNPJCaixaEntradaRaiz)
                SQL += " and	c.ano = " & Funcoes.aspas(Ano)
                SQL += " and	c.Mes = " & Funcoes.aspas(Mes)
                SQL += " group by c.C470_Cod_item, c.NCM, c.C470_UNID"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "delete #b400"
                SQL += " where	exists (select 1 from #ncm (NOLOCK)"
                SQL += " 				where	#b400.C470_Cod_item = #ncm.COD_ITEM"
                SQL += " 				and		#b400.NCM			= #ncm.COD_NCM"
                SQL += " 				and		#b400.C470_UNID		= #ncm.UNID_INV )"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "update	#b400"
                SQL += " set	#b400.NCM	= #ncm.COD_NCM,"
                SQL += " 		#b400.C470_UNID	= #ncm.UNID_INV "
                SQL += " from	#ncm (NOLOCK)"
                SQL += " where	#b400.C470_Cod_item	= #ncm.COD_ITEM"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "update	Buffer_C400 "
                SQL += " set	NCM			= #b400.NCM,"
                SQL += " 		C470_UNID	= #b400.C470_UNID"
                SQL += " from	#b400 (NOLOCK)"
                SQL += " where	Buffer_C400.CaixaEntradaMatriz = " & Funcoes.aspas(CNPJCaixaEntradaRaiz)
                SQL += " and	Buffer_C400.ano = " & Funcoes.aspas(Ano)
                SQL += " and	Buffer_C400.Mes = " & Funcoes.aspas(Mes)
                SQL += " and	Buffer_C400.C470_Cod_item = #b400.C470_Cod_item"
                SQL += " and	exists (select 1 from #ncm (NOLOCK) where #ncm.COD_ITEM = #b400.C470_Cod_item)"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' Same four steps for the C800 buffer, with columns Cod_item, NCM and UNID.
                SQL = "select c.Cod_item, c.NCM, c.UNID"
                SQL += " into	#b800"
                SQL += " from	Buffer_C800 c with (NOLOCK) "
                SQL += " where	c.CaixaEntradaMatriz = " & Funcoes.aspas(CNPJCaixaEntradaRaiz)
                SQL += " and	c.ano = " & Funcoes.aspas(Ano)
                SQL += " and	c.Mes = " & Funcoes.aspas(Mes)
                SQL += " group by c.Cod_item, c.NCM, c.UNID"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "delete #b800"
                SQL += " where	exists (select 1 from #ncm (NOLOCK)"
                SQL += " 				where	#b800.Cod_item = #ncm.COD_ITEM"
                SQL += " 				and		#b800.NCM		= #ncm.COD_NCM"
                SQL += " 				and		#b800.UNID		= #ncm.UNID_INV )"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "update	#b800"
                SQL += " set	#b800.NCM	= #ncm.COD_NCM,"
                SQL += " 		#b800.UNID	= #ncm.UNID_INV "
                SQL += " from	#ncm (NOLOCK)"
                SQL += " where	#b800.Cod_item	= #ncm.COD_ITEM"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "update	Buffer_C800 "
                SQL += " set	NCM		= #b800.NCM,"
                SQL += " 		UNID	= #b800.UNID"
                SQL += " from	#b800 (NOLOCK)"
                SQL += " where	Buffer_C800.CaixaEntradaMatriz = " & Funcoes.aspas(CNPJCaixaEntradaRaiz)
                SQL += " and	Buffer_C800.ano = " & Funcoes.aspas(Ano)
                SQL += " and	Buffer_C800.Mes = " & Funcoes.aspas(Mes)
                SQL += " and	Buffer_C800.Cod_item = #b800.Cod_item"
                SQL += " and	exists (select 1 from #ncm (NOLOCK) where #ncm.COD_ITEM = #b800.Cod_item)"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' This is reached only if every statement for the three buffers ran without an
                ' exception.
                MsgBox("Operação Concluída Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

                ' The month and status are re-read after the run. This time both StatusEscrita and
                ' StatusEstoque must be "A" to clear the flag.
                Mes = Format(txtCompetencia.Value.Month, "00")
                Ano = Format(txtCompetencia.Value.Year, "0000")

                txtDe.Text = "01"
                txtAte.Text = ""

                OperacaoProibida = False

                Dim TSPEDCommon As New TSPEDCompetencia(Diversos.ConnectionStringDB)
                Dim StatusEscrita As String = "", StatusEstoque As String = ""

                'primeiro, usuário não deve poder alterar competencias historicas, ou competencias fechadas
                TSPEDCommon.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, StatusEscrita, StatusEstoque)
                If StatusEscrita <> "A" Or StatusEstoque <> "A" Then
                    OperacaoProibida = True
                End If

                ' Leaving here skips AjustaTabsBotoes and the cursor reset, but the Finally block
                ' still runs.
                If My.Settings.EstaServidorHistorico = "S" Then
                    OperacaoProibida = True
                    Exit Sub
                End If
                AjustaTabsBotoes()

            Catch ex As OleDbException
                ' The OleDbException handler comes first because the general Exception handler
                ' would otherwise catch it.
                MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub

            Catch ex As Exception
                MsgBox("Mensagem: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub

            Finally
                ' Runs on success, on either error and on the early exit above.
                If DB.State = ConnectionState.Open Then
                    DB.Close()
                End If
            End Try


        End If

        ' Only paths that reach the end of the handler restore the cursor here.
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

End Class
