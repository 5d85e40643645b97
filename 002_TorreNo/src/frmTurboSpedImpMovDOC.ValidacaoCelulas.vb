' Checks and normalizes each cell the user edits in DataGridView1 before the edit is accepted,
' choosing the rule by the column's name. Numeric cells are parsed with either comma or dot
' decimals and written back with a fixed number of decimals. Some edits also update related cells:
' a PIS value is mirrored into its COFINS partner, a tax value is recomputed as base times rate
' over 100, and the row flag cells OKNaoConverteDePara and EditadoDadosCadastroFederais are set.
' Code and text cells are checked by length, by first digit, or by lookups through Funcoes and
' Produtos, and several rules depend on the form-level values IND_OPER, TipoDocumento and
' OptanteSimplesNacional. Every rejection sets the row's ErrorText and e.Cancel and jumps to one
' shared exit, which shows and clears the message, or calls RefreshEdit when the edit was
' accepted.
Imports System.Data.OleDb
Imports TORROREXFuncoes.FuncoesSQL


Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The column blocks below are separate If statements rather than one chain, so a single column
    ''' can pass through more than one of them, in order. For example, ALIQ_ICMS contains the
    ''' substring "ALIQ_ICMS", so it is first formatted with two decimals in the large numeric block
    ''' and then reformatted with four decimals in its own block further down. The handler writes
    ''' straight into the cell's Value while validating, and e.FormattedValue always holds the text
    ''' the user typed.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        Dim NomeColuna As String
        ' Created only in the NCM branch, and only after the typed code has passed the length
        ' check.
        Dim Produtos As TORROREXFuncoes.Produtos
        ' Used only by the CodigoReferencialImposto branch, to hold the trimmed text for the
        ' pattern check.
        Dim CodigoReferencial As String

        ' CellValidating also fires when focus merely leaves a cell that was never edited. Without
        ' this exit, every cell the user moved past would be reformatted, recomputed and possibly
        ' rejected.
        If DataGridView1.IsCurrentCellInEditMode = False Then Exit Sub

        ' Every later decision is made on this name. Many tests use IndexOf, so they match any
        ' column whose name contains the text; for example, "CFOP" matches both C170_CFOP and
        ' CFOP.
        NomeColuna = DataGridView1.Columns(e.ColumnIndex).Name

        ' In intervention mode, only columns whose names contain CST_ICMS, CFOP,
        ' RF_TomarCreditoICMS or QTD may be edited; any other column is refused. Because the test
        ' is by substring, RF_TomarCreditoICMSST is also allowed.
        If My.Settings.Intervencao = "S" Then
            If NomeColuna.IndexOf("CST_ICMS") < 0 And NomeColuna.IndexOf("CFOP") < 0 And NomeColuna.IndexOf("RF_TomarCreditoICMS") < 0 And NomeColuna.IndexOf("QTD") < 0 Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Usuário Sem Permissão para Editar Essa Informação"
                e.Cancel = True
                GoTo L0
            End If
        End If

        ' A product code longer than 25 characters is refused. An empty code is accepted and
        ' stored as typed.
        If NomeColuna = "Produto" Then
            If e.FormattedValue.ToString.Length > 25 Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Codigo Produto Se Informado Deve Ter No Máximo 25 Caracteres"
                e.Cancel = True
                GoTo L0
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
            End If
        End If

        If NomeColuna = "UsoNFEntrada" Then
            ' Val returns 0 for text that does not start with a number, so an empty or non-numeric
            ' entry is refused along with anything above 7. For example, "3" passes, while "8" and
            ' "x" fail.
            If Val(e.FormattedValue.ToString) = 0 Or Val(e.FormattedValue.ToString) > 7 Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Uso Entrada Inválido"
                ' A failed entry still marks the row with OKNaoConverteDePara = "S".
                ' SalvaUsoEntrada is a form-level flag that records whether the last edit of this
                ' column was accepted.
                DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                SalvaUsoEntrada = False
                e.Cancel = True
                GoTo L0
            Else
                SalvaUsoEntrada = True
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
            End If
        End If

        If NomeColuna = "Aplicacao" Then
            ' The value must be exactly one character, and it is compared as a string against "0"
            ' and "6". So only the single digits 0 to 6 pass, and "7", "a" or "10" fail. On
            ' failure the stored value is cleared, not kept.
            If e.FormattedValue.ToString.Length <> 1 Or e.FormattedValue.ToString < "0" Or e.FormattedValue.ToString > "6" Then
                DataGridView1.Rows(e.RowIndex).Cells("Aplicacao").Value = ""
                DataGridView1.Rows(e.RowIndex).ErrorText = "Codigo do Uso Inválido"
                e.Cancel = True
                GoTo L0
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
            End If
        End If

        ' This group holds the money, base, rate and quantity columns. The IndexOf tests also
        ' catch prefixed names such as C470_VL_ITEM, C470_ALIQ_ICMS and C470_VL_ICMS, and also
        ' VL_ICMS_UF_DEST and VL_ICMS_UF_REM, which contain "VL_ICMS". Those columns are therefore
        ' formatted here first and handled again by their own blocks later.
        If NomeColuna.IndexOf("VL_ITEM") >= 0 Or NomeColuna = "C170_VL_FRT" Or NomeColuna = "C170_VL_DESC" Or NomeColuna = "C170_VL_SEG" Or NomeColuna = "C170_VL_OUT_DA" Or NomeColuna.IndexOf("VL_BC_ICMS") >= 0 Or NomeColuna.IndexOf("VL_ICMS") >= 0 Or NomeColuna = "C170_VL_BC_ICMS_ST" Or NomeColuna = "C170_VL_ICMS_ST" Or NomeColuna = "C170_ALIQ_ST" Or NomeColuna = "C170_VL_ICMS_ST" Or NomeColuna = "C170_VL_BC_IPI" Or NomeColuna.IndexOf("QUANT_BC_PIS") >= 0 Or NomeColuna.IndexOf("BC_COFINS") >= 0 Or NomeColuna = "AliqCredICMSSimplesNac" Or NomeColuna = "ValorCredICMSSimplesNac" Or NomeColuna.IndexOf("ALIQ_IPI") >= 0 Or NomeColuna = "C170_ALIQ_IPI_CADPROD" Or NomeColuna = "C170_VL_IPI" Or NomeColuna.IndexOf("VL_BC_PIS") >= 0 Or NomeColuna.IndexOf("VL_BC_COFINS") >= 0 Or NomeColuna.IndexOf("ALIQ_ICMS") >= 0 Or NomeColuna = "C199_VL_PIS_IMP" Or NomeColuna = "C199_VL_COFINS_IMP" Then
            ' Any column containing C170_VL_ITEM must hold a positive amount. Zero, a negative
            ' number or non-numeric text clears the cell and refuses the edit.
            If NomeColuna.IndexOf("C170_VL_ITEM") >= 0 Then
                ' The comma is turned into a dot because Val always reads a dot as the decimal
                ' point, whatever the culture.
                If Val(e.FormattedValue.ToString.Replace(",", ".")) <= 0 Then
                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Valor do Item Deve Ser Maior do que Zero"
                    e.Cancel = True
                    GoTo L0
                End If
            End If
            ' When the text has a comma, the comma is taken as the decimal mark and any dots as
            ' thousand separators, so the dots are removed first. For example, "1.234,5" becomes
            ' "1234,5", then "1234.5", and Val gives 1234.5. Text without a comma is read as it
            ' stands. Format then writes the number with two decimals, using the current culture's
            ' separator.
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(If(e.FormattedValue.ToString.Contains(","), e.FormattedValue.ToString.Replace(".", ""), e.FormattedValue.ToString).Replace(",", ".")), "#0.00")
            ' The two quantity bases are kept equal. Whichever of them is edited is copied,
            ' already formatted, into the other, and the row is marked as having edited federal
            ' data.
            If NomeColuna = "C170_QUANT_BC_PIS" Then
                DataGridView1.Rows(e.RowIndex).Cells("C170_QUANT_BC_COFINS").Value = DataGridView1.Rows(e.RowIndex).Cells("C170_QUANT_BC_PIS").Value
                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            ElseIf NomeColuna = "C170_QUANT_BC_COFINS" Then
                DataGridView1.Rows(e.RowIndex).Cells("C170_QUANT_BC_PIS").Value = DataGridView1.Rows(e.RowIndex).Cells("C170_QUANT_BC_COFINS").Value
                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            End If
            If NomeColuna = "QUANT_BC_PIS" Then
                DataGridView1.Rows(e.RowIndex).Cells("QUANT_BC_COFINS").Value = DataGridView1.Rows(e.RowIndex).Cells("QUANT_BC_PIS").Value
                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            ElseIf NomeColuna = "QUANT_BC_COFINS" Then
                DataGridView1.Rows(e.RowIndex).Cells("QUANT_BC_PIS").Value = DataGridView1.Rows(e.RowIndex).Cells("QUANT_BC_COFINS").Value
                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            End If
            ' The C170 PIS and COFINS value bases are mirrored in the same way, and the row is
            ' flagged as edited.
            If NomeColuna = "C170_VL_BC_PIS" Then
                DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_COFINS").Value = DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_PIS").Value
                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            ElseIf NomeColuna = "C170_VL_BC_COFINS" Then
                DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_PIS").Value = DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_COFINS").Value
                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            End If
            ' The unprefixed bases are mirrored too, but unlike the other pairs this does not set
            ' EditadoDadosCadastroFederais.
            If NomeColuna = "VL_BC_PIS" Then
                DataGridView1.Rows(e.RowIndex).Cells("VL_BC_COFINS").Value = DataGridView1.Rows(e.RowIndex).Cells("VL_BC_PIS").Value
            ElseIf NomeColuna = "VL_BC_COFINS" Then
                DataGridView1.Rows(e.RowIndex).Cells("VL_BC_PIS").Value = DataGridView1.Rows(e.RowIndex).Cells("VL_BC_COFINS").Value
            End If
            If NomeColuna = "AliqCredICMSSimplesNac" Then
                ' The credit value is recomputed only when the XML ICMS code is 101, 201 or 900.
                ' With any other code, only the rate changes.
                If DataGridView1.Rows(e.RowIndex).Cells("XMLCST_ICMS").Value = "101" Or DataGridView1.Rows(e.RowIndex).Cells("XMLCST_ICMS").Value = "201" Or DataGridView1.Rows(e.RowIndex).Cells("XMLCST_ICMS").Value = "900" Then
                    ' The credit value is the ICMS base times the just-formatted rate, divided by
                    ' 100. For example, a base of 1000 at 2.5 gives 25.00. Both cells are read
                    ' through Replace and Val because Format may have written them with a comma.
                    DataGridView1.Rows(e.RowIndex).Cells("ValorCredICMSSimplesNac").Value = Format((Val(DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_ICMS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(e.RowIndex).Cells("AliqCredICMSSimplesNac").Value.ToString.Replace(",", "."))) / 100, "#0.00")
                End If
                DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
            End If

            ' The ICMS value is recomputed only when both the base and the rate are non-empty.
            ' CDec parses using the current culture, unlike Val, and the product is stored without
            ' formatting. For example, a base of 200 at 18 gives 36.
            If NomeColuna = "C170_VL_BC_ICMS" Or NomeColuna = "C170_ALIQ_ICMS" Then
                If DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_ICMS").Value <> "" And DataGridView1.Rows(e.RowIndex).Cells("C170_ALIQ_ICMS").Value <> "" Then
                    DataGridView1.Rows(e.RowIndex).Cells("C170_VL_ICMS").Value = CDec(DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_ICMS").Value) * CDec(DataGridView1.Rows(e.RowIndex).Cells("C170_ALIQ_ICMS").Value) / 100
                End If
                DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
            End If
            ' This is the unprefixed version of the ICMS calculation. For these two columns, the
            ' result is replaced further down by a two-decimal value that is computed again.
            If NomeColuna = "VL_BC_ICMS" Or NomeColuna = "ALIQ_ICMS" Then
                If DataGridView1.Rows(e.RowIndex).Cells("VL_BC_ICMS").Value <> "" And DataGridView1.Rows(e.RowIndex).Cells("ALIQ_ICMS").Value <> "" Then
                    DataGridView1.Rows(e.RowIndex).Cells("VL_ICMS").Value = CDec(DataGridView1.Rows(e.RowIndex).Cells("VL_BC_ICMS").Value) * CDec(DataGridView1.Rows(e.RowIndex).Cells("ALIQ_ICMS").Value) / 100
                End If
            End If
            ' The IPI value is the base times the rate, divided by 100, and it is computed only
            ' when both cells are filled. The row is then marked with OKNaoConverteDePara = "S".
            If NomeColuna = "C170_VL_BC_IPI" Or NomeColuna = "C170_ALIQ_IPI" Then
                If DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_IPI").Value <> "" And DataGridView1.Rows(e.RowIndex).Cells("C170_ALIQ_IPI").Value <> "" Then
                    DataGridView1.Rows(e.RowIndex).Cells("C170_VL_IPI").Value = CDec(DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_IPI").Value) * CDec(DataGridView1.Rows(e.RowIndex).Cells("C170_ALIQ_IPI").Value) / 100
                End If
                DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
            End If
        End If

        If NomeColuna = "C170_ALIQ_PIS" Or NomeColuna = "C170_ALIQ_COFINS" Then
            ' PIS and COFINS rates are kept with four decimals. Unlike the amount columns, dots
            ' are not stripped, so "1,65" is read as 1.65.
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(e.FormattedValue.ToString.Replace(",", ".")), "#0.0000")
            DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            If NomeColuna = "C170_ALIQ_PIS" Then
                ' The PIS value is the PIS base times the rate that was just stored, divided by
                ' 100, shown with two decimals. For example, a base of 1000 at 1.65 gives 16.50.
                ' COFINS uses its own base in the same way.
                DataGridView1.Rows(e.RowIndex).Cells("C170_VL_PIS").Value = Format((Val(DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_PIS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(e.RowIndex).Cells("C170_ALIQ_PIS").Value.ToString.Replace(",", "."))) / 100, "#0.00")
            ElseIf NomeColuna = "C170_ALIQ_COFINS" Then
                DataGridView1.Rows(e.RowIndex).Cells("C170_VL_COFINS").Value = Format((Val(DataGridView1.Rows(e.RowIndex).Cells("C170_VL_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(e.RowIndex).Cells("C170_ALIQ_COFINS").Value.ToString.Replace(",", "."))) / 100, "#0.00")
            End If
        End If

        If NomeColuna = "C170_ALIQ_PIS_CADPROD" Or NomeColuna = "C170_ALIQ_COFINS_CADPROD" Then
            ' This test reads the cell's stored Value, which is the value from before the edit,
            ' not the typed text. A new rate is accepted only when the stored rate is exactly 1 or
            ' 4.6.
            If CDec(Val(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim.Replace(",", "."))) = 1 Or CDec(Val(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim.Replace(",", "."))) = 4.6 Then
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(e.FormattedValue.ToString.Replace(",", ".")), "#0.0000")
                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            Else
                ' Here the edit is refused without any ErrorText. So no message box is shown, and
                ' the shared exit calls RefreshEdit, which puts the stored value back into the
                ' editor.
                e.Cancel = True
                GoTo L0
            End If
        End If

        ' These are the unprefixed PIS and COFINS rates. They get the same four-decimal formatting
        ' and value calculation as the C170 ones, and also set the edited-federal-data flag.
        If NomeColuna = "ALIQ_PIS" Or NomeColuna = "ALIQ_COFINS" Then
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(e.FormattedValue.ToString.Replace(",", ".")), "#0.0000")
            DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            If NomeColuna = "ALIQ_PIS" Then
                DataGridView1.Rows(e.RowIndex).Cells("VL_PIS").Value = Format((Val(DataGridView1.Rows(e.RowIndex).Cells("VL_BC_PIS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(e.RowIndex).Cells("ALIQ_PIS").Value.ToString.Replace(",", "."))) / 100, "#0.00")
            ElseIf NomeColuna = "ALIQ_COFINS" Then
                DataGridView1.Rows(e.RowIndex).Cells("VL_COFINS").Value = Format((Val(DataGridView1.Rows(e.RowIndex).Cells("VL_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(e.RowIndex).Cells("ALIQ_COFINS").Value.ToString.Replace(",", "."))) / 100, "#0.00")
            End If
        End If
        ' Rates in the _V columns are amounts per unit, so the value is the quantity base times
        ' the rate with no division by 100. For example, a quantity of 100 at 0.5 gives 50.00.
        If NomeColuna = "C170_ALIQ_PIS_V" Or NomeColuna = "C170_ALIQ_COFINS_V" Then
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(e.FormattedValue.ToString.Replace(",", ".")), "#0.0000")
            DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
            If NomeColuna = "C170_ALIQ_PIS_V" Then
                DataGridView1.Rows(e.RowIndex).Cells("C170_VL_PIS").Value = Format((Val(DataGridView1.Rows(e.RowIndex).Cells("C170_QUANT_BC_PIS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(e.RowIndex).Cells("C170_ALIQ_PIS_V").Value.ToString.Replace(",", "."))), "#0.00")
            ElseIf NomeColuna = "C170_ALIQ_COFINS_V" Then
                DataGridView1.Rows(e.RowIndex).Cells("C170_VL_COFINS").Value = Format((Val(DataGridView1.Rows(e.RowIndex).Cells("C170_QUANT_BC_COFINS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(e.RowIndex).Cells("C170_ALIQ_COFINS_V").Value.ToString.Replace(",", "."))), "#0.00")
            End If
        End If

        ' When the user types a PIS or COFINS value by hand, it is normalized like the other
        ' amounts and the row is flagged as edited. No base or rate is changed.
        If NomeColuna = "C170_VL_PIS" Or NomeColuna = "C170_VL_COFINS" Then
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(If(e.FormattedValue.ToString.Contains(","), e.FormattedValue.ToString.Replace(".", ""), e.FormattedValue.ToString).Replace(",", ".")), "#0.00")
            DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
        End If

        ' These two columns were already formatted with two decimals in the numeric block. Here
        ' they are reformatted with four decimals, and VL_ICMS is then recomputed and formatted
        ' with two decimals. That replaces the unformatted product stored earlier in the handler.
        If NomeColuna = "ALIQ_ICMS" Or NomeColuna = "VL_BC_ICMS" Then
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(If(e.FormattedValue.ToString.Contains(","), e.FormattedValue.ToString.Replace(".", ""), e.FormattedValue.ToString).Replace(",", ".")), "#0.0000")
            DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
            DataGridView1.Rows(e.RowIndex).Cells("VL_ICMS").Value = Format((Val(DataGridView1.Rows(e.RowIndex).Cells("VL_BC_ICMS").Value.ToString.Replace(",", ".")) * Val(DataGridView1.Rows(e.RowIndex).Cells("ALIQ_ICMS").Value.ToString.Replace(",", "."))) / 100, "#0.00")
        End If

        If NomeColuna = "C470_ALIQ_ICMS" Then
            ' Only negative C470 rates are refused; zero is accepted. The cell already holds the
            ' two-decimal text written by the numeric block.
            If Val(e.FormattedValue.ToString.Replace(",", ".")) < 0 Then
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                DataGridView1.Rows(e.RowIndex).ErrorText = "Alíquota de ICMS Deve Ser Maior do que Zero"
                e.Cancel = True
                GoTo L0
            End If
            ' The C470 ICMS value is the item value times the rate, divided by 100. It is computed
            ' with CDec and stored without formatting.
            If DataGridView1.Rows(e.RowIndex).Cells("C470_VL_ITEM").Value <> "" And DataGridView1.Rows(e.RowIndex).Cells("C470_ALIQ_ICMS").Value <> "" Then
                DataGridView1.Rows(e.RowIndex).Cells("C470_VL_ICMS").Value = CDec(DataGridView1.Rows(e.RowIndex).Cells("C470_VL_ITEM").Value) * CDec(DataGridView1.Rows(e.RowIndex).Cells("C470_ALIQ_ICMS").Value) / 100
            End If
        End If

        ' A negative C470 ICMS value is refused. Any other value is normalized to two decimals,
        ' which overwrites the formatting already applied by the numeric block.
        If NomeColuna = "C470_VL_ICMS" Then
            If Val(e.FormattedValue.ToString.Replace(",", ".")) < 0 Then
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                DataGridView1.Rows(e.RowIndex).ErrorText = "Valor de ICMS Deve Ser Maior do que Zero"
                e.Cancel = True
                GoTo L0
            End If
            DataGridView1.Rows(e.RowIndex).Cells("C470_VL_ICMS").Value = Format(Val(If(e.FormattedValue.ToString.Contains(","), e.FormattedValue.ToString.Replace(".", ""), e.FormattedValue.ToString).Replace(",", ".")), "#0.00")
        End If


        ' This group holds the code and text columns. Each value is stored exactly as typed first,
        ' and the column-specific checks below may then clear it or reject it. "CÓDIGO REFERENCIAL
        ' IMPOSTO" has no inner branch, so it is only stored as typed. The column named
        ' CodigoReferencialImposto is handled in the Else part.
        If NomeColuna.IndexOf("CFOP") >= 0 Or NomeColuna.IndexOf("CST_ICMS") >= 0 Or NomeColuna = "C170_CST_IPI" Or NomeColuna.IndexOf("CST_PIS") >= 0 Or NomeColuna.IndexOf("CST_COFINS") >= 0 Or NomeColuna = "NatRec" Or NomeColuna = "C170_COD_CTA" Or NomeColuna = "CodContribuicao" Or NomeColuna = "NatBCCred" Or NomeColuna = "CodCred" Or NomeColuna.IndexOf("COD_ITEM") >= 0 Or NomeColuna = "R200_COD_NCM" Or NomeColuna = "R150_PART_NOME" Or NomeColuna = "ProvavelPLU" Or NomeColuna = "NCM" Or NomeColuna = "CNPJ_CPF" Or NomeColuna = "CÓDIGO REFERENCIAL IMPOSTO" Or NomeColuna = "C199_COD_DOC_IMP" Or NomeColuna = "C199_DT_DOC_IMP" Then
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString
            If NomeColuna.IndexOf("CFOP") >= 0 Then
                ' IND_OPER "0" means an entry document, which needs a CFOP starting with 1, 2 or
                ' 3; otherwise the CFOP must start with 5, 6 or 7. For example, "5102" is refused
                ' on an entry and accepted on an exit. An empty CFOP has no first digit, so it is
                ' always refused.
                If IND_OPER = "0" Then
                    If Mid(e.FormattedValue.ToString.Trim, 1, 1) <> "1" And Mid(e.FormattedValue.ToString.Trim, 1, 1) <> "2" And Mid(e.FormattedValue.ToString.Trim, 1, 1) <> "3" Then
                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                        DataGridView1.Rows(e.RowIndex).ErrorText = "CFOP Inválida para Documento de Entrada"
                        e.Cancel = True
                    Else
                        DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                    End If
                Else
                    If Mid(e.FormattedValue.ToString.Trim, 1, 1) <> "5" And Mid(e.FormattedValue.ToString.Trim, 1, 1) <> "6" And Mid(e.FormattedValue.ToString.Trim, 1, 1) <> "7" Then
                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                        DataGridView1.Rows(e.RowIndex).ErrorText = "CFOP Inválida para Documento de Saída"
                        e.Cancel = True
                    Else
                        ' A valid exit CFOP sets OKNaoConverteDePara to "N", while a valid entry
                        ' CFOP sets it to "S".
                        DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "N"
                    End If
                End If
            Else
                If NomeColuna.IndexOf("CST_ICMS") >= 0 Then
                    ' When OptanteSimplesNacional is "1" or "2", the code is checked against the
                    ' CSOSN table instead of the ICMS CST table.
                    If OptanteSimplesNacional = "1" Or OptanteSimplesNacional = "2" Then
                        If Not Funcoes.ValidaSituacaoTributaria("CSOSN", e.FormattedValue.ToString.Trim) Then
                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                            DataGridView1.Rows(e.RowIndex).ErrorText = "CSOSN do ICMS Não Existe ou é Inválido"
                            e.Cancel = True
                            GoTo L0
                        End If
                    Else
                        ' On type 55 entry documents that have an original CST, the first
                        ' character (the origin) may not change. For example, with an original of
                        ' "060", typing "100" puts "060" back into the cell and refuses the edit.
                        ' When the original is empty, this check is skipped.
                        If TipoDocumento = "55" And IND_OPER = "0" Then
                            If DataGridView1.Rows(e.RowIndex).Cells("C170_CST_ICMS_Original").Value.ToString.Trim.Length > 0 Then
                                If Mid(e.FormattedValue.ToString.Trim, 1, 1) <> Mid(DataGridView1.Rows(e.RowIndex).Cells("C170_CST_ICMS_Original").Value.ToString.Trim, 1, 1) Then
                                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = DataGridView1.Rows(e.RowIndex).Cells("C170_CST_ICMS_Original").Value
                                    DataGridView1.Rows(e.RowIndex).ErrorText = "A Origem da Mercadoria não pode ser alterada (Origem/CST)."
                                    e.Cancel = True
                                    GoTo L0
                                End If
                            End If
                        End If

                        ' This lookup runs only after the origin check has passed, so it checks
                        ' the full code.
                        If Not Funcoes.ValidaSituacaoTributaria("ICMS", e.FormattedValue.ToString.Trim) Then
                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                            DataGridView1.Rows(e.RowIndex).ErrorText = "CST do ICMS Não Existe ou é Inválido"
                            e.Cancel = True
                            GoTo L0
                        End If
                    End If
                    ' This line is reached only when the CSOSN or CST is valid, because each
                    ' failure above jumps to the exit first.
                    DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                Else
                    If NomeColuna = "C170_CST_IPI" Then
                        If Not Funcoes.ValidaSituacaoTributaria("IPI", e.FormattedValue.ToString.Trim) Then
                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                            DataGridView1.Rows(e.RowIndex).ErrorText = "CST do IPI Não Existe ou é Inválido"
                            e.Cancel = True
                        Else
                            DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                        End If
                    Else
                        ' PIS and COFINS codes are both checked against the "PIS" table.
                        If NomeColuna.IndexOf("CST_PIS") >= 0 Or NomeColuna.IndexOf("CST_COFINS") >= 0 Then
                            If Not Funcoes.ValidaSituacaoTributaria("PIS", e.FormattedValue.ToString.Trim) Then
                                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                DataGridView1.Rows(e.RowIndex).ErrorText = "CST do PIS/COFINS Não Existe ou é Inválido"
                                e.Cancel = True
                            Else
                                ' Outside document types 59 and 2D, a code outside 50 to 69 clears
                                ' CodCred. The comparison is between strings, so "56" keeps the
                                ' value, while "01", "73" and a single "5" clear it.
                                If TipoDocumento <> "59" And TipoDocumento <> "2D" Then
                                    If Not (e.FormattedValue.ToString.Trim >= "50" And e.FormattedValue.ToString.Trim < "70") Then
                                        DataGridView1.Rows(e.RowIndex).Cells("CodCred").Value = ""
                                    End If
                                End If

                                ' On entry documents, the same 50 to 69 range decides whether the
                                ' PIS and COFINS credit flags are set to "S" or to "N".
                                If IND_OPER = "0" Then
                                    If e.FormattedValue.ToString.Trim >= "50" And e.FormattedValue.ToString.Trim < "70" Then
                                        DataGridView1.Rows(e.RowIndex).Cells("RF_TomarCreditoPIS").Value = "S"
                                        DataGridView1.Rows(e.RowIndex).Cells("RF_TomarCreditoCOFINS").Value = "S"
                                    Else
                                        DataGridView1.Rows(e.RowIndex).Cells("RF_TomarCreditoPIS").Value = "N"
                                        DataGridView1.Rows(e.RowIndex).Cells("RF_TomarCreditoCOFINS").Value = "N"
                                    End If
                                End If

                                ' The edited-federal-data flag is not set for document types 59 or
                                ' 2D.
                                If TipoDocumento <> "59" And TipoDocumento <> "2D" Then
                                    DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
                                End If
                            End If
                        Else
                            If NomeColuna = "NatRec" Then
                                ' NatRec may be left empty or must have exactly 3 characters. The
                                ' flag is written only if that column exists in the grid, unlike
                                ' the other branches, which assume it does.
                                If e.FormattedValue.ToString.Trim.Length <> 0 And e.FormattedValue.ToString.Trim.Length <> 3 Then
                                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                    DataGridView1.Rows(e.RowIndex).ErrorText = "NatRec se Informado deve ter 3 dígitos"
                                    e.Cancel = True
                                Else
                                    If DataGridView1.Columns.Contains("EditadoDadosCadastroFederais") Then
                                        DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
                                    End If
                                End If
                            Else
                                ' CodContribuicao may be empty or must have exactly 2 characters.
                                ' The flag is not set for document type 2D.
                                If NomeColuna = "CodContribuicao" Then
                                    If e.FormattedValue.ToString.Trim.Length <> 0 And e.FormattedValue.ToString.Trim.Length <> 2 Then
                                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                        DataGridView1.Rows(e.RowIndex).ErrorText = "CodContribuicao se Informado deve ter 2 dígitos"
                                        e.Cancel = True
                                    Else
                                        If TipoDocumento <> "2D" Then
                                            DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
                                        End If
                                    End If
                                Else
                                    ' NatBCCred may be empty or must have exactly 2 characters.
                                    ' CodCred, below, may be empty or must have exactly 3.
                                    If NomeColuna = "NatBCCred" Then
                                        If e.FormattedValue.ToString.Trim.Length <> 0 And e.FormattedValue.ToString.Trim.Length <> 2 Then
                                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                            DataGridView1.Rows(e.RowIndex).ErrorText = "NatBCCred se Informado deve ter 2 dígitos"
                                            e.Cancel = True
                                        Else
                                            DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
                                        End If
                                    Else
                                        If NomeColuna = "CodCred" Then
                                            If e.FormattedValue.ToString.Trim.Length <> 0 And e.FormattedValue.ToString.Trim.Length <> 3 Then
                                                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                DataGridView1.Rows(e.RowIndex).ErrorText = "CodCred se Informado deve ter 3 dígitos"
                                                e.Cancel = True
                                            Else
                                                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
                                            End If
                                        Else
                                            ' R200_COD_NCM may be empty or must have exactly 8
                                            ' characters. It is stored trimmed and sets no flag.
                                            If NomeColuna = "R200_COD_NCM" Then
                                                If e.FormattedValue.ToString.Trim.Length <> 0 And e.FormattedValue.ToString.Trim.Length <> 8 Then
                                                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                    DataGridView1.Rows(e.RowIndex).ErrorText = "NCM se Informado deve ter 8 dígitos"
                                                    e.Cancel = True
                                                Else
                                                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                                                End If
                                            Else
                                                ' The participant name is required. A blank or
                                                ' all-space value is refused.
                                                If NomeColuna = "R150_PART_NOME" Then
                                                    If e.FormattedValue.ToString.Trim.Length = 0 Then
                                                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                        DataGridView1.Rows(e.RowIndex).ErrorText = "R150_PART_NOME Não Informado"
                                                        e.Cancel = True
                                                    Else
                                                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                                                    End If
                                                Else
                                                    ' An item code is required. It is the only branch
                                                    ' that sets EditadoDadosCadastroFederais to "N"
                                                    ' instead of "S".
                                                    If NomeColuna.IndexOf("COD_ITEM") >= 0 Then
                                                        If e.FormattedValue.ToString.Trim.Length = 0 Then
                                                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                            DataGridView1.Rows(e.RowIndex).ErrorText = "C170_COD_ITEM Não Informado"
                                                            e.Cancel = True
                                                        Else
                                                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                                                            DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "N"
                                                        End If
                                                    Else
                                                        If NomeColuna = "ProvavelPLU" Then
                                                            If e.FormattedValue.ToString.Trim.Length = 0 Then
                                                                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                                DataGridView1.Rows(e.RowIndex).ErrorText = "ProvavelPLU Não Informado"
                                                                e.Cancel = True
                                                            Else
                                                                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                                                            End If
                                                        Else
                                                            If NomeColuna = "C199_COD_DOC_IMP" Then
                                                                If e.FormattedValue.ToString.Trim.Length <> 0 Then
                                                                    ' If given, the import document code must be exactly
                                                                    ' "0" or "1". An empty value is accepted and stored
                                                                    ' as empty.
                                                                    If e.FormattedValue.ToString.Trim <> "0" And e.FormattedValue.ToString.Trim <> "1" Then
                                                                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                                        DataGridView1.Rows(e.RowIndex).ErrorText = "C199_COD_DOC_IMP Inválido. Deve ser '0' ou '1'"
                                                                        e.Cancel = True
                                                                        GoTo L0
                                                                    End If
                                                                End If
                                                                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                                                            Else
                                                                If NomeColuna = "C199_DT_DOC_IMP" Then
                                                                    If e.FormattedValue.ToString.Trim.Length <> 0 Then
                                                                        ' IsDate uses the current culture's date rules. An
                                                                        ' empty date is accepted.
                                                                        If Not IsDate(e.FormattedValue.ToString.Trim) Then
                                                                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                                            DataGridView1.Rows(e.RowIndex).ErrorText = "C199_DT_DOC_IMP Inválido."
                                                                            e.Cancel = True
                                                                            GoTo L0
                                                                        End If
                                                                    End If
                                                                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                                                                Else
                                                                    ' Unlike R200_COD_NCM, this NCM column is required.
                                                                    ' It needs exactly 8 characters and then a lookup.
                                                                    If NomeColuna = "NCM" Then
                                                                        If e.FormattedValue.ToString.Trim.Length = 0 Then
                                                                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                                            DataGridView1.Rows(e.RowIndex).ErrorText = "NCM Não Informado"
                                                                            e.Cancel = True
                                                                        Else
                                                                            If e.FormattedValue.ToString.Trim.Length <> 0 Then
                                                                                If e.FormattedValue.ToString.Trim.Length <> "8" Then
                                                                                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                                                    DataGridView1.Rows(e.RowIndex).ErrorText = "NCM Inválido. Deve ter '8' digitos"
                                                                                    e.Cancel = True
                                                                                    GoTo L0
                                                                                End If
                                                                            End If

                                                                            ' Produtos receives the three connection strings and
                                                                            ' performs the NCM lookup.
                                                                            Produtos = New TORROREXFuncoes.Produtos(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB, ConnectionStringSPED)

                                                                            If e.FormattedValue.ToString.Trim.Length <> 0 Then
                                                                                ' The code is split into its first four and its last
                                                                                ' four characters. For example, "84713012" is passed
                                                                                ' as "8471" and "3012".
                                                                                If Not Produtos.ValidaNCM(Mid(e.FormattedValue.ToString.Trim, 1, 4), Mid(e.FormattedValue.ToString.Trim, 5, 4), "") Then
                                                                                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                                                                                    DataGridView1.Rows(e.RowIndex).ErrorText = "NCM Inválido."
                                                                                    e.Cancel = True
                                                                                    GoTo L0
                                                                                End If
                                                                            End If

                                                                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                                                                        End If
                                                                    Else
                                                                        If NomeColuna = "C170_COD_CTA" Then
                                                                            ' The account code is looked up in the chart of
                                                                            ' accounts through the main connection string. Only
                                                                            ' a match stores the trimmed code and flags the row.
                                                                            If Not Funcoes.ValidaContaContabil(e.FormattedValue.ToString.Trim, Diversos.ConnectionStringDB) Then
                                                                                DataGridView1.Rows(e.RowIndex).ErrorText = "Conta Contabil Inexistente no Plano de Contas"
                                                                                e.Cancel = True
                                                                            Else
                                                                                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                                                                                DataGridView1.Rows(e.RowIndex).Cells("EditadoDadosCadastroFederais").Value = "S"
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
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' If given, the referential code must look like 99999999.999. It is checked in order:
            ' a dot in position 9, then a total length of 12, then all digits. So "1234567" fails
            ' on the dot message before its length is checked.
            If NomeColuna = "CodigoReferencialImposto" Then
                If e.FormattedValue.ToString.Trim.Length <> 0 Then
                    If Mid(e.FormattedValue.ToString.Trim, 9, 1) <> "." Then
                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                        DataGridView1.Rows(e.RowIndex).ErrorText = "CÓDIGO REFERENCIAL IMPOSTO Inválido. Formato deve ser 99999999.999"
                        e.Cancel = True
                        GoTo L0
                    End If
                    If e.FormattedValue.ToString.Trim.Length <> "12" Then
                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                        DataGridView1.Rows(e.RowIndex).ErrorText = "CÓDIGO REFERENCIAL IMPOSTO Inválido. Deve ser '12'"
                        e.Cancel = True
                        GoTo L0
                    End If
                    If e.FormattedValue.ToString.Trim.Length = "12" Then
                        CodigoReferencial = e.FormattedValue.ToString.Trim
                        ' The eight characters before the dot and the three after it must all
                        ' be digits. Example: "12345678.123" passes.
                        If Not System.Text.RegularExpressions.Regex.IsMatch(CodigoReferencial.Trim, "^[0-9]{8}\.[0-9]{3}$") Then
                            DataGridView1.Rows(e.RowIndex).ErrorText = "Conteúdo do CÓDIGO REFERENCIAL IMPOSTO Inválido"
                            e.Cancel = True
                            GoTo L0
                        End If
                    End If
                End If
                ' An accepted code is stored trimmed, and its first 8 characters are copied into
                ' NCM. For example, "12345678.123" sets NCM to "12345678". An empty code also
                ' clears NCM.
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                DataGridView1.Rows(e.RowIndex).Cells("NCM").Value = Mid(e.FormattedValue.ToString.Trim, 1, 8)
            Else
                ' These columns are stored as trimmed typed text. For the ones whose names contain
                ' VL_ICMS, this replaces the two-decimal text written by the numeric block.
                If NomeColuna.IndexOf("VL_FCP_UF_DEST") >= 0 Or NomeColuna.IndexOf("VL_ICMS_UF_DEST") >= 0 Or NomeColuna.IndexOf("VL_ICMS_UF_REM") >= 0 Then
                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                Else
                    ' The retained FCP columns, whose names contain spaces and accents, are
                    ' normalized to two decimals like the other amounts.
                    If NomeColuna.IndexOf("BC do FCP Retido") >= 0 Or NomeColuna.IndexOf("Alíquota do FCP Retido") >= 0 Or NomeColuna.IndexOf("Valor do FCP Retido") >= 0 Then
                        DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(If(e.FormattedValue.ToString.Contains(","), e.FormattedValue.ToString.Replace(".", ""), e.FormattedValue.ToString).Replace(",", ".")), "#0.00")
                    Else
                        ' The ICMSST test must come before the RF_TomarCreditoICMS test, because
                        ' "RF_TomarCreditoICMS" is a substring of "RF_TomarCreditoICMSST" and
                        ' would catch it. Each credit flag accepts one character or nothing.
                        If NomeColuna.IndexOf("RF_TomarCreditoICMSST") >= 0 Then
                            If e.FormattedValue.ToString.Trim.Length > 1 Then
                                DataGridView1.Rows(e.RowIndex).ErrorText = "Conteúdo Inválido"
                                e.Cancel = True
                            Else
                                DataGridView1.Rows(e.RowIndex).Cells("RF_TomarCreditoICMSST").Value = e.FormattedValue.ToString.Trim
                            End If
                        Else
                            ' An accepted ICMS or IPI credit flag also marks the row with
                            ' OKNaoConverteDePara = "S". The ICMSST flag does not.
                            If NomeColuna.IndexOf("RF_TomarCreditoICMS") >= 0 Then
                                If e.FormattedValue.ToString.Trim.Length > 1 Then
                                    DataGridView1.Rows(e.RowIndex).ErrorText = "Conteúdo Inválido"
                                    e.Cancel = True
                                Else
                                    DataGridView1.Rows(e.RowIndex).Cells("RF_TomarCreditoICMS").Value = e.FormattedValue.ToString.Trim
                                    DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                                End If
                            Else
                                If NomeColuna.IndexOf("RF_TomarCreditoIPI") >= 0 Then
                                    If e.FormattedValue.ToString.Trim.Length > 1 Then
                                        DataGridView1.Rows(e.RowIndex).ErrorText = "Conteúdo Inválido"
                                        e.Cancel = True
                                    Else
                                        DataGridView1.Rows(e.RowIndex).Cells("RF_TomarCreditoIPI").Value = e.FormattedValue.ToString.Trim
                                        DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                                    End If
                                Else
                                    If NomeColuna = "C170_ValorII" Then
                                        ' The import-tax value can be edited only when the row's
                                        ' C170_CFOP starts with "3". Otherwise the edit is
                                        ' refused.
                                        If Mid(DataGridView1.Rows(e.RowIndex).Cells("C170_CFOP").Value, 1, 1) <> "3" Then
                                            DataGridView1.Rows(e.RowIndex).ErrorText = "Campo Não Editável Para Essa CFOP"
                                            e.Cancel = True
                                        Else
                                            DataGridView1.Rows(e.RowIndex).Cells("C170_ValorII").Value = e.FormattedValue.ToString.Trim
                                        End If
                                    Else
                                        ' FCP rate and value are kept with four decimals and mark
                                        ' the row with OKNaoConverteDePara = "S".
                                        If NomeColuna = "Alíquota do FCP" Or NomeColuna = "Valor do FCP" Then
                                            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(If(e.FormattedValue.ToString.Contains(","), e.FormattedValue.ToString.Replace(".", ""), e.FormattedValue.ToString).Replace(",", ".")), "#0.0000")
                                            DataGridView1.Rows(e.RowIndex).Cells("OKNaoConverteDePara").Value = "S"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

' Every rejection jumps here. Branches that finish normally also fall through to this point.
L0:

        ' Each branch that sets ErrorText also sets e.Cancel. So a non-empty error means a refused
        ' edit whose message has not yet been shown.
        If DataGridView1.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel Then
                MsgBox(DataGridView1.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                ' The message is cleared once shown, so the row does not keep the error icon after
                ' the user corrects the value.
                DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            ' With no error, RefreshEdit reloads the editor from the cell's Value. The user then
            ' sees the normalized text, such as a formatted number or a restored value. This is
            ' skipped when CaixaEntrada equals the fixed value in the test.
            If CaixaEntrada <> "12345678000195" Then
                DataGridView1.RefreshEdit()
            End If
        End If
    End Sub
End Class
