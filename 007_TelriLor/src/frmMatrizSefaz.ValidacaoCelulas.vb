' Validates and normalizes each cell the user edits in DataGridView1, which holds tax-matrix rows
' for the UF chosen in cmbUF. It also marks edited rows for saving and clears the grid when the UF
' or date filter changes. CellValidating runs first: it either cancels the edit with a message or
' writes a cleaned value, and for some output columns it copies that value into a paired column of
' the same row. Each of those writes raises CellValueChanged, which flags the row for saving while
' IgnoraValueChange is 1. Changing the UF clears the grid and reloads ArrAliquotaICMS.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports TORROREX_Pos
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' The header row (RowIndex -1) is skipped. Rows are flagged only while IgnoraValueChange
        ' equals 1, so other code can fill the grid without flagging rows, by setting any other
        ' value.
        If e.RowIndex >= 0 And IgnoraValueChange = 1 Then
            ' The row is marked to be saved (S) and its production flag is reset to N. This also
            ' happens for the paired cells that CellValidating writes, so a single edit flags its
            ' row once for each cell it changes.
            DataGridView1.Rows(e.RowIndex).Cells("FlagSalvar").Value = "S"
            DataGridView1.Rows(e.RowIndex).Cells("FlagProducao").Value = "N"
        End If
    End Sub
    Private Sub DataGridView1_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            ' Handling this event stops the grid from showing its own error dialog for a value it
            ' cannot convert. Cancel asks the grid to cancel the failed operation.
            e.Cancel = True
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Clears any row error text once editing of a cell ends, so an error icon does not stay on
        ' the row.
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' Only cells that were really edited are checked. Moving through a cell without typing
        ' skips every check and every normalization below.
        If Not DataGridView1.IsCurrentCellInEditMode Then Exit Sub

        ' The trimmed column name chooses the branch. A column not named in any branch falls
        ' through to the plain trim at the end.
        Dim Coluna As String = DataGridView1.Columns(e.ColumnIndex).Name.Trim
        If Coluna = "Produto" Then
            If Not e.FormattedValue.ToString.Trim.Length = 0 Then
                Dim MatrizProdutos As New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
                ' An empty product is accepted without a lookup. A non-empty code must be found by
                ' SelectReferencial; otherwise the edit is cancelled and focus stays in the cell.
                If Not MatrizProdutos.SelectReferencial(e.FormattedValue.ToString.Trim, "", "", "", Nothing, "") Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Produto Referencial Não Existe no Cadastro"
                    e.Cancel = True
                Else
                    DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
                End If
            End If
        ElseIf Coluna = "VigenciaInicio" Then
            If Not IsDate(e.FormattedValue.ToString.Trim) Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Data Vigencia Inicio Inválida"
                e.Cancel = True
            Else
                ' The database duplicate check runs only when the typed date differs from the
                ' cell's current text, so re-entering the same date passes.
                If Not e.FormattedValue.ToString.Trim = DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString.Trim Then
                    Dim MatrizProdutos As New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
                    ' SelectSefaz is given the row's product, the selected UF and the new date. A
                    ' result of True means a row with that start date already exists, so the edit
                    ' is rejected.
                    If MatrizProdutos.SelectSefaz(DataGridView1.Rows(e.RowIndex).Cells("Produto").Value.ToString.Trim, cmbUF.Text.Trim, e.FormattedValue.ToString.Trim) Then
                        DataGridView1.Rows(e.RowIndex).ErrorText = "Vigencia Inicial Ja Existe para o Referencial no Banco de Dados."
                        e.Cancel = True
                        ' Jumps past the formatting below, so the cell keeps its old value.
                        GoTo VerificaErro
                    End If
                End If
                ' The accepted date is stored as dd/MM/yyyy text, however it was typed.
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDate(e.FormattedValue.ToString.Trim), "dd/MM/yyyy")
                ' The key column copies the new start date only while that column is editable or
                ' still empty. A row with a read-only key that is already filled keeps its stored
                ' key, even when the visible start date changes.
                If Not DataGridView1.Columns("VigenciaInicioPK").ReadOnly Or DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicioPK").Value.ToString.Trim.Length = 0 Then
                    DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicioPK").Value = Format(CDate(e.FormattedValue.ToString.Trim), "dd/MM/yyyy")
                End If

            End If

        ElseIf Coluna = "VigenciaFinal" Then
            ' The end date gets only a format check. Nothing compares it with the start date.
            If Not IsDate(e.FormattedValue.ToString.Trim) Then
                DataGridView1.Rows(e.RowIndex).ErrorText = "Data Vigencia Final Inválida"
                e.Cancel = True
            Else
                ' Stored as dd/MM/yyyy text, like the start date.
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDate(e.FormattedValue.ToString.Trim), "dd/MM/yyyy")
            End If
        ElseIf Coluna = "CSTInd" Or Coluna = "CSTVar" Or Coluna = "CSTAtc" Or Coluna = "SaidaCST" Or Coluna = "SaidaCSTECF" Or Coluna = "SaidaCST0" Or Coluna = "SaidaCSTInterEst" Or Coluna = "SaidaCST2" Or Coluna = "CSTBenefEspSaida0" Or Coluna = "CSTBenefEspSaida2" Then
            ' An empty CST is allowed and stored empty. A non-empty CST must pass
            ' ValidaSituacaoTributaria for ICMS.
            If Not e.FormattedValue.ToString.Trim.Length = 0 Then
                If Not Funcoes.ValidaSituacaoTributaria("ICMS", e.FormattedValue.ToString.Trim) Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "CST Informado Invalido."
                    e.Cancel = True
                    GoTo VerificaErro
                End If
            End If
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
            ' Some output CST columns copy their value into an entry column: SaidaCST0 to CSTInd,
            ' SaidaCST to CSTVar, SaidaCST2 to CSTAtc, and the special-benefit output codes to
            ' their Ind and Atc entry columns.
            If Coluna = "SaidaCST0" Then
                DataGridView1.Rows(e.RowIndex).Cells("CSTInd").Value = e.FormattedValue.ToString.Trim
            End If
            If Coluna = "SaidaCST" Then
                DataGridView1.Rows(e.RowIndex).Cells("CSTVar").Value = e.FormattedValue.ToString.Trim
            End If
            If Coluna = "SaidaCST2" Then
                DataGridView1.Rows(e.RowIndex).Cells("CSTAtc").Value = e.FormattedValue.ToString.Trim
            End If
            If Coluna = "CSTBenefEspSaida0" Then
                DataGridView1.Rows(e.RowIndex).Cells("CSTBenefEspEntradaInd").Value = e.FormattedValue.ToString.Trim
            End If
            If Coluna = "CSTBenefEspSaida2" Then
                DataGridView1.Rows(e.RowIndex).Cells("CSTBenefEspEntradaAtc").Value = e.FormattedValue.ToString.Trim
            End If
        ElseIf Coluna = "ICMSAliqOpeInt" Or Coluna = "ICMSAliqOpeIntFCP" Or Coluna = "ICMSReducOpeInt" Or Coluna = "ICMSAliqFinalOpeInt" Or Coluna = "IVAOpeInt" Or
               Coluna = "ICMSValorPautaOpeInt" Or Coluna = "IVAAjustado" Or Coluna = "IVAAjustadoImp" Or Coluna = "ICMSAliqOpeIntVar" Or Coluna = "ICMSAliqOpeIntFCPVar" Or
               Coluna = "ICMSReducOpeIntVar" Or Coluna = "ICMSAliqFinalOpeIntVar" Or Coluna = "IVAOpeIntVar" Or Coluna = "ICMSValorPautaOpeIntVar" Or Coluna = "IVAAjustadoVar" Or
               Coluna = "IVAAjustadoImpVar" Or Coluna = "ICMSAliqOpeIntAtc" Or Coluna = "ICMSAliqOpeIntFCPAtc" Or Coluna = "ICMSReducOpeIntAtc" Or
               Coluna = "ICMSAliqFinalOpeIntAtc" Or Coluna = "AliqBenefEspEntradaInd" Or Coluna = "AliqBenefEspSaida0" Or Coluna = "AliqBenefEspSaida2" _
               Or Coluna = "IVAOpeIntAtc" Or Coluna = "ICMSValorPautaOpeIntAtc" Or Coluna = "IVAAjustadoAtc" Or Coluna = "IVAAjustadoImpAtc" Or
               Coluna = "ICMSAliqConfaz" Or Coluna = "IVAConfaz" Or Coluna = "SaidaICMSAliq" Or Coluna = "SaidaICMSAliqFCP" _
               Or Coluna = "SaidaICMSAliqReducao" Or Coluna = "SaidaICMSAliqECF" Or Coluna = "SaidaICMSAliq0" Or Coluna = "SaidaICMSAliqFCP0" Or
               Coluna = "SaidaICMSAliqReducao0" Or Coluna = "SaidaICMSAliqECF0" Or Coluna = "SaidaICMSAliq2" Or Coluna = "SaidaICMSAliqFCP2" Or
               Coluna = "SaidaICMSAliqReducao2" Or Coluna = "SaidaICMSAliqECF2" Or Coluna = "SaidaICMSAliqECFRE" Or Coluna = "ICMSReducOpeInterEst" Or
               Coluna = "IVAAjustadoConfaz" Or Coluna = "IVAAjustadoImpConfaz" Or Coluna = "SaidaICMSAliqReducaoBenefEsp0" Or
               Coluna = "ICMSReducBenefEspEntradaInd" Or Coluna = "SaidaICMSAliqReducaoBenefEsp2" Or Coluna = "ICMSReducBenefEspEntradaAtc" Or
               Coluna = "SaidaICMSAliqReducaoBenefEsp" Or Coluna = "ICMSReducBenefEspEntradaVar" Or Coluna = "AliqBenefEspEntradaVar" Or
              Coluna = "ICMSReducOpeInterAliq1" Or Coluna = "ICMSReducOpeInterReduc1" Or Coluna = "ICMSReducOpeInterAliq2" Or Coluna = "ICMSReducOpeInterReduc2" Or
              Coluna = "ICMSReducOpeInterAliq3" Or Coluna = "ICMSReducOpeInterReduc3" Or Coluna = "ICMSReducOpeInterAliq4" Or Coluna = "ICMSReducOpeInterReduc4" Or
              Coluna = "ICMSReducOpeInterAliq5" Or Coluna = "ICMSReducOpeInterReduc5" Or Coluna = "ICMSReducOpeInterAliq6" Or Coluna = "ICMSReducOpeInterReduc6" Or
              Coluna = "ICMSAliqEfetiva" Then
            ' For every percentage and value column, a non-empty entry whose MyVal is below zero
            ' is rejected. Empty entries skip this check and still reach the formatting below.
            If Not e.FormattedValue.ToString.Trim.Length = 0 Then
                If Funcoes.MyVal(e.FormattedValue.ToString.Trim) < 0 Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Valores Devem Se Igual ou maior que zero."
                    e.Cancel = True
                    GoTo VerificaErro
                End If

            End If
            ' The edited cell gets the MyVal result as text with two decimals, so 7 becomes 7.00,
            ' shown with the current culture's decimal separator. The paired cells below get the
            ' number itself, not this formatted text.
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Funcoes.MyVal(e.FormattedValue.ToString.Trim), "#0.00")
            ' The copies follow the column suffix: 0 goes to the plain OpeInt column, no suffix
            ' goes to Var, and 2 goes to Atc. Each aliquot, FCP, reduction and ECF column has its
            ' own target.
            If Coluna = "SaidaICMSAliq0" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqOpeInt").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqFCP0" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqOpeIntFCP").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqReducao0" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSReducOpeInt").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqECF0" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqFinalOpeInt").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "AliqBenefEspSaida0" Then
                DataGridView1.Rows(e.RowIndex).Cells("AliqBenefEspEntradaInd").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliq" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqOpeIntVar").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqFCP" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqOpeIntFCPVar").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqReducao" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSReducOpeIntVar").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqECF" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqFinalOpeIntVar").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliq2" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqOpeIntAtc").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqFCP2" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqOpeIntFCPAtc").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqReducao2" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSReducOpeIntAtc").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "SaidaICMSAliqECF2" Then
                DataGridView1.Rows(e.RowIndex).Cells("ICMSAliqFinalOpeIntAtc").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If
            If Coluna = "AliqBenefEspSaida2" Then
                DataGridView1.Rows(e.RowIndex).Cells("AliqBenefEspEntradaAtc").Value = Funcoes.MyVal(e.FormattedValue.ToString.Trim)
            End If

        ElseIf Coluna = "Artigo" Or Coluna = "ArtigoVar" Or Coluna = "ArtigoAtc" Then
            If Not e.FormattedValue.ToString.Trim.Length = 0 Then
                ' Negative article numbers are rejected, but an accepted value is stored as the
                ' trimmed text that was typed, not as a formatted number.
                If Funcoes.MyVal(e.FormattedValue.ToString.Trim) < 0 Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Artigo Deve Ser Igual ou maior que zero."
                    e.Cancel = True
                    GoTo VerificaErro
                End If

            End If
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim

        ElseIf Coluna = "SaidaLeiICMSFCP0" Or Coluna = "SaidaLeiICMS0" Or Coluna = "LeiBenefEspSaida0" Or Coluna = "LeiBenefEspEntradaInd" Or
              Coluna = "SaidaLeiICMSFCP" Or Coluna = "SaidaLeiICMS" Or Coluna = "SaidaLeiICMSFCP2" Or Coluna = "SaidaLeiICMS2" Or
              Coluna = "LeiBenefEspEntradaAtc" Or Coluna = "LeiBenefEspSaida2" Or Coluna = "LeiBenefEspEntradaVar" Then
            ' Legal-reference columns are not validated. Only the five output columns tested below
            ' copy into a LeiICMSOpetInt column; the rest are just trimmed.
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
            If Coluna = "SaidaLeiICMSFCP0" Then
                DataGridView1.Rows(e.RowIndex).Cells("LeiICMSOpetIntFCP").Value = e.FormattedValue.ToString.Trim
            End If
            If Coluna = "SaidaLeiICMS0" Then
                DataGridView1.Rows(e.RowIndex).Cells("LeiICMSOpetInt").Value = e.FormattedValue.ToString.Trim
            End If
            If Coluna = "SaidaLeiICMS" Then
                DataGridView1.Rows(e.RowIndex).Cells("LeiICMSOpetIntVar").Value = e.FormattedValue.ToString.Trim
            End If
            If Coluna = "SaidaLeiICMSFCP2" Then
                DataGridView1.Rows(e.RowIndex).Cells("LeiICMSOpetIntFCPAtc").Value = e.FormattedValue.ToString.Trim
            End If
            If Coluna = "SaidaLeiICMS2" Then
                DataGridView1.Rows(e.RowIndex).Cells("LeiICMSOpetIntAtc").Value = e.FormattedValue.ToString.Trim
            End If
        ElseIf Coluna = "flagFEEF" Then
            If Not e.FormattedValue.ToString.Trim.Length = 0 Then
                ' An entry is accepted only if it is S or N in either case. An empty entry is
                ' allowed and stored empty.
                If Funcoes.MyVal(e.FormattedValue.ToString.Trim) > 1 Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Preencher o campo com 'S' ou 'N'."
                    e.Cancel = True
                    GoTo VerificaErro
                ElseIf Not e.FormattedValue.ToString.Trim.ToUpper = "N" And Not e.FormattedValue.ToString.Trim.ToUpper = "S" Then
                    DataGridView1.Rows(e.RowIndex).ErrorText = "Preencher o campo com 'S' ou 'N'."
                    e.Cancel = True
                    GoTo VerificaErro
                End If
            End If
            ' Stored in upper case, so s is saved as S.
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.ToUpper.Trim

        ElseIf Coluna = "Segmento" Then
            If e.FormattedValue.ToString.Trim.Length > 0 Then
                ' Keeps only the code after the last hyphen. For example, "ABC - 07" gives "07", and
                ' "ABC - 1234" gives "1234". Text without a hyphen is kept whole.
                DataGridView1.Rows(e.RowIndex).Cells("Segmento").Value = e.FormattedValue.ToString.Trim.Substring(e.FormattedValue.ToString.Trim.LastIndexOf("-"c) + 1).Trim
            Else
                ' An empty segment stays empty, because the hyphen split above applies only to
                ' non-empty text.
                DataGridView1.Rows(e.RowIndex).Cells("Segmento").Value = e.FormattedValue.ToString.Trim
            End If
        Else
            ' Any column not named above is only trimmed.
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim
        End If

' Reached by normal fall-through or by any GoTo above. A rejected edit always leaves error text
' here.
VerificaErro:
        If DataGridView1.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            ' On a rejected edit, the message is shown and the error text is cleared. Because
            ' Cancel stays set, focus remains in the cell until a valid value is typed.
            If e.Cancel Then
                MsgBox(DataGridView1.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            ' After an accepted edit, the edit control is reloaded from the cell's new Value, so
            ' the user sees the normalized text, such as the dd/MM/yyyy date or the two-decimal
            ' number.
            DataGridView1.RefreshEdit()
        End If
        ' Runs after every checked edit, whether it was accepted or rejected.
        btnCopyPasteUF.Enabled = False
    End Sub

    ''' <summary>
    ''' One handler serves all seven checkboxes. After any box changes, the grid and every box are
    ''' passed to AtivarColunasGrid, so the column state depends on the whole set of boxes. The
    ''' argument order differs from the Handles list and has to match what AtivarColunasGrid
    ''' expects.
    ''' </summary>
    Private Sub chkIndustria_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkInter.CheckedChanged, chkIndustria.CheckedChanged, chkAtacado.CheckedChanged, chkVarejo.CheckedChanged, chkIndustriaInter.CheckedChanged, chkAtacadoInter.CheckedChanged, chkVarejoInter.CheckedChanged
        Dim MatrizProdutos As New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
        MatrizProdutos.AtivarColunasGrid(DataGridView1, chkInter, chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkVarejoInter, chkAtacadoInter)

    End Sub
    ''' <summary>
    ''' Unbinds the data and removes every column, so the grid must be rebuilt, not just rebound,
    ''' before it can show data again. It also blanks the detail labels.
    ''' </summary>
    Private Sub LimpaGrid()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        lblDescricaoCapitulo.Text = ""
        lblDescricaoItem.Text = ""
        lblOBS.Text = ""
        lblBebida.Text = ""
        lblDataHoraRevisaoIntegral.Text = ""
    End Sub
    ''' <summary>
    ''' A new UF clears the grid and reloads ArrAliquotaICMS for that UF. The variable is emptied
    ''' first, so it stays empty if the query throws.
    ''' </summary>
    Private Sub cmbUF_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbUF.SelectedIndexChanged
        LimpaGrid()
        ArrAliquotaICMS = ""
        Dim MatrizProdutos As New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
        ArrAliquotaICMS = MatrizProdutos.SelectSaidaICMSAliqValidas(cmbUF.Text)

    End Sub

    ''' <summary>
    ''' A new date also clears the grid, so the rows shown never belong to an earlier date.
    ''' </summary>
    Private Sub dtpData_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpData.ValueChanged

        LimpaGrid()

    End Sub

    ''' <summary>
    ''' This has no Handles clause, so it runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub txtNCM_TextChanged(sender As Object, e As System.EventArgs)

        LimpaGrid()
    End Sub


End Class
