' Handles the G130 tab of the CIAP management form: saving, deleting and listing G130 document
' rows, and loading a selected row back into the edit fields. It also holds a shared routine that
' sets the captions, column sizing and selection behaviour of the G125, G126, G130 and G140 grids.
' Each handler builds a new CIAP object from the form's connection strings and CaixaEntrada. It
' then copies the competence month and year from dtpCompetencia and the key fields from the
' screen, and calls one CIAP method. Save and delete both end by calling the refresh handler,
' which reloads G130 and then G140. The shared Acao field ties the handlers together: picking a
' grid row sets it to "A", so the next save alters the record instead of inserting one.
Imports System.Drawing
Imports System.Windows.Forms
Imports TORROREXFuncoes
Imports ValdaNo.UtilsValdaNo
Imports ValdaNo.FuncoesValdaNo
Imports System.Data.SqlClient

Partial Public Class frmTORROREXGestaoCIAP
    Inherits System.Windows.Forms.Form

#Region "ABA: G130"

    ''' <summary>
    ''' Runs four checks in order before touching the database: historical connection, closed
    ''' competence, field validation through Consistencias, then user confirmation. Any failed check
    ''' leaves without saving. Acao then decides whether the record is inserted ("I") or altered
    ''' ("A").
    ''' </summary>
    Private Sub btnG130Salvar_Click(sender As System.Object, e As System.EventArgs) Handles btnG130Salvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("G130", "S") Then
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        ' A new CIAP instance is built on every click, so no state carries over from an earlier
        ' save, delete or refresh.
        Dim objG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        objG110.REG = "G130"
        ' Format pads the month to two digits, so March is stored as "03", not "3".
        objG110.MES = Format(dtpCompetencia.Value.Month, "00")
        objG110.ANO = dtpCompetencia.Value.Year
        objG110.CaixaEntrada = CaixaEntrada
        objG110.COD_IND_BEM = txtG125COD_IND_BEM.Text
        ' Only the first two characters of the selected combo text are kept as the code, so each
        ' combo entry must begin with its code. For example, an item "01 - text" gives "01".
        objG110.TIPO_MOV = Mid(cmbG125TIPO_MOV.Text, 1, 2)
        objG110.IND_EMIT = Mid(cmbG130IND_EMIT.Text, 1, 1)
        objG110.COD_PART = txtG130COD_PART.Text.Trim
        objG110.COD_MOD = Mid(cmbG130COD_MOD.Text, 1, 2)
        objG110.SERIE = txtG130SERIE.Text.Trim
        objG110.NUM_DOC = txtG130NUM_DOC.Text.Trim
        objG110.CHV_NFE_CTE = txtG130CHV_NFE_CTE.Text.Trim
        objG110.DT_DOC = dtpG130DT_DOC.Text
        objG110.NUM_ITEM = txtG130NUM_ITEM.Text.Trim
        objG110.COD_ITEM = txtG130COD_ITEM.Text.Trim
        objG110.NroLRE = txtNroLRE.Text.Trim
        ' Val reads only the leading numeric part and returns 0 for an empty box, so "" gives 0
        ' and "12a" gives 12.
        objG110.FolhaLRE = Val(txtFolhaLRE.Text.Trim)
        objG110.NUM_DA = txtNUM_DA.Text.Trim
        ' An empty quantity box is stored as 0. Otherwise any decimal comma is turned into a
        ' point, so "1,5" is sent as "1.5".
        If txtQTDE.Text.ToString.Length = 0 Then
            objG110.QTDE = 0
        Else
            objG110.QTDE = Replace(txtQTDE.Text, ",", ".")
        End If
        objG110.UNID = txtUNID.Text

        ' Before an insert, VerificaExistenciaNF must confirm the note exists; if it does not, the
        ' handler leaves before the grids are refreshed.
        If Acao = "I" Then
            If Not objG110.VerificaExistenciaNF Then
                MsgBox("Nota não existente!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            ' A failed insert or alteration only shows a message; the code still goes on to
            ' refresh the grids and lock the group.
            If Not objG110.IncluirRegistroG130 Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

            End If
        ElseIf Acao = "A" Then
            If Not objG110.AlterarRegistroG130 Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")

            End If
        End If

        ' The grids are reloaded after every save attempt. The edit group is then disabled, and
        ' the key fields are reset through TrataCamposChave, so another row must be chosen before
        ' editing again.
        btnG130Refresh_Click(sender, e)
        Me.gpG130.Enabled = False
        TrataCamposChave("G130", False)
    End Sub

    ''' <summary>
    ''' Uses the same four guards as save, with "E" passed to Consistencias. The key fields from the
    ''' screen identify the row to delete, and the grids are reloaded whether or not the delete
    ''' succeeded.
    ''' </summary>
    Private Sub btnG130Excluir_Click(sender As System.Object, e As System.EventArgs) Handles btnG130Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("G130", "E") Then
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim objG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        objG110.MES = Format(dtpCompetencia.Value.Month, "00")
        objG110.ANO = dtpCompetencia.Value.Year
        objG110.CaixaEntrada = CaixaEntrada
        objG110.COD_IND_BEM = txtG125COD_IND_BEM.Text.Trim
        objG110.TIPO_MOV = Mid(cmbG125TIPO_MOV.Text, 1, 2)
        objG110.IND_EMIT = Mid(cmbG130IND_EMIT.Text, 1, 1)
        objG110.COD_PART = txtG130COD_PART.Text.Trim
        objG110.COD_MOD = Mid(cmbG130COD_MOD.Text, 1, 2)
        objG110.SERIE = txtG130SERIE.Text.Trim
        objG110.NUM_DOC = txtG130NUM_DOC.Text.Trim
        objG110.CHV_NFE_CTE = txtG130CHV_NFE_CTE.Text.Trim
        objG110.NUM_ITEM = txtG130NUM_ITEM.Text.Trim
        objG110.COD_ITEM = txtG130COD_ITEM.Text.Trim

        ' A False return only shows a message; nothing is rolled back on the form side.
        If Not objG110.ExcluirRegistroG130(False) Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        btnG130Refresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Clears the G130 fields and reloads dtgG130 for the selected competence. It then clears the
    ''' G140 fields and grid columns.
    ''' </summary>
    Private Sub btnG130Refresh_Click(sender As System.Object, e As System.EventArgs) Handles btnG130Refresh.Click
        LimpaTela("G130")
        Dim objG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        objG110.MES = Format(dtpCompetencia.Value.Month, "00")
        objG110.ANO = dtpCompetencia.Value.Year
        objG110.CaixaEntrada = CaixaEntrada
        objG110.COD_IND_BEM = txtG125COD_IND_BEM.Text
        objG110.TIPO_MOV = Mid(cmbG125TIPO_MOV.Text, 1, 2)
        objG110.PopulaGridG130(dtgG130, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year)
        FormataDataGridView(dtgG130)

        LimpaTela("G140")
        dtgG140.Columns.Clear()
        ' G140 is loaded only when G130 returned rows; otherwise dtgG140 stays empty with no
        ' columns. G140 is filtered by the asset code in the text box, not by a grid row.
        If dtgG130.RowCount > 0 Then
            objG110.PopulaGridG140(dtgG140, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year, objG110.COD_IND_BEM)
            FormataDataGridView(dtgG140)
        End If
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row, so header clicks are ignored.
    ''' </summary>
    Private Sub dtgG130_CellEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgG130.CellEnter
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Me.gpG130.Enabled = True
        ' Setting Acao to "A" here makes the next save call AlterarRegistroG130 for the row just
        ' loaded.
        Acao = "A"
        LimpaTela("G130")
        Dim objG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        objG110.MES = Format(dtpCompetencia.Value.Month, "00")
        objG110.ANO = dtpCompetencia.Value.Year
        objG110.CaixaEntrada = CaixaEntrada
        objG110.COD_IND_BEM = dtgG130.Rows(e.RowIndex).Cells("COD_IND_BEM").Value.ToString()
        ' The movement type comes from the combo on the form; every other key value is read from
        ' the cells of the entered row.
        objG110.TIPO_MOV = Mid(cmbG125TIPO_MOV.Text, 1, 2)
        objG110.IND_EMIT = dtgG130.Rows(e.RowIndex).Cells("IND_EMIT").Value.ToString()
        objG110.COD_PART = dtgG130.Rows(e.RowIndex).Cells("COD_PART").Value.ToString()
        objG110.COD_MOD = dtgG130.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString()
        objG110.SERIE = dtgG130.Rows(e.RowIndex).Cells("SERIE").Value.ToString()
        objG110.NUM_DOC = dtgG130.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString()
        objG110.CHV_NFE_CTE = dtgG130.Rows(e.RowIndex).Cells("CHV_NFE_CTE").Value.ToString()
        objG110.NUM_ITEM = dtgG130.Rows(e.RowIndex).Cells("NUM_ITEM").Value.ToString()
        objG110.COD_ITEM = dtgG130.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString()

        ' If SelectRegistroG130 returns False, the handler leaves with the fields already cleared.
        ' The group stays enabled, and Acao remains "A".
        If Not objG110.SelectRegistroG130 Then
            Exit Sub
        End If

        ' Each combo is matched by the prefix of its items, using the same prefix length as on
        ' save. If no item matches, the current selection is left unchanged.
        For i As Integer = 0 To cmbG130IND_EMIT.Items.Count - 1
            If Mid(cmbG130IND_EMIT.Items(i).ToString(), 1, 1) = objG110.IND_EMIT Then
                cmbG130IND_EMIT.SelectedIndex = i
                Exit For
            End If
        Next
        txtG130COD_PART.Text = objG110.COD_PART
        For i As Integer = 0 To cmbG130COD_MOD.Items.Count - 1
            If Mid(cmbG130COD_MOD.Items(i).ToString(), 1, 2) = objG110.COD_MOD Then
                cmbG130COD_MOD.SelectedIndex = i
                Exit For
            End If
        Next
        txtG130SERIE.Text = objG110.SERIE
        txtG130NUM_DOC.Text = objG110.NUM_DOC
        txtG130CHV_NFE_CTE.Text = objG110.CHV_NFE_CTE
        txtG130NUM_ITEM.Text = objG110.NUM_ITEM
        txtG130COD_ITEM.Text = objG110.COD_ITEM
        dtpG130DT_DOC.Text = objG110.DT_DOC
        txtNroLRE.Text = objG110.NroLRE
        txtFolhaLRE.Text = objG110.FolhaLRE
        ' Calling the LostFocus handlers with Nothing runs the same code as when the user leaves
        ' those two boxes, using the values just loaded.
        txtG130COD_ITEM_LostFocus(Nothing, Nothing)
        txtG130COD_PART_LostFocus(Nothing, Nothing)
        Me.btnG130Excluir.Enabled = True

        TrataCamposChave("G130", False)
    End Sub

#End Region

    ''' <summary>
    ''' Picks the captions by grid name. Every column named for a grid must exist in its data, or
    ''' the lookup returns Nothing and setting a property fails. Grids whose names are not listed
    ''' keep their column headers but still get the sizing and style settings below.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            Select Case dgv.Name
                Case "dtgG125"
                    .Columns("COD_IND_BEM").HeaderText = "Código do Bem"
                    .Columns("DESCRICAO").HeaderText = "Descrição"
                    .Columns("TIPO_MOV").HeaderText = "Tipo do Movimento"
                    .Columns("DT_MOV").HeaderText = "Data do Movimento"
                    .Columns("VL_IMOB_ICMS_OP").HeaderText = "Oper. Própria"
                    .Columns("VL_IMOB_ICMS_ST").HeaderText = "Oper. ST"
                    .Columns("VL_IMOB_ICMS_FRT").HeaderText = "Frete CT"
                    .Columns("VL_IMOB_ICMS_DIF").HeaderText = "Difer. Alíquota"
                    .Columns("NUM_PARC").HeaderText = "Nº Parcela"
                    .Columns("VL_PARC_PASS").HeaderText = "Vl. Parcela"
                    .Columns("COD_IND_BEM").Visible = True
                    .Columns("TIPO_MOV").Visible = True
                    .Columns("COD_IND_BEM_ORD").Visible = False
                Case "dtgG126"
                    .Columns("COD_IND_BEM").HeaderText = "Código do Bem"
                    .Columns("TIPO_MOV").HeaderText = "Tipo do Movimento"
                    .Columns("NUM_PARC").HeaderText = "Nº Parcela"
                    .Columns("DT_INI").HeaderText = "Data Inicial"
                    .Columns("DT_FIM").HeaderText = "Data Final"
                    .Columns("VL_PARC_PASS").HeaderText = "Valor da parcela"
                    .Columns("VL_TRIB_OC").HeaderText = "Saídas tributadas e exportação"
                    .Columns("VL_TOTAL").HeaderText = "Valor total das saídas"
                    .Columns("IND_PER_SAI").HeaderText = "Índice de participação"
                    .Columns("VL_PARC_APROP").HeaderText = "Valor outros créditos"
                    .Columns("COD_IND_BEM").Visible = True
                    .Columns("TIPO_MOV").Visible = True
                Case "dtgG130"
                    .Columns("COD_IND_BEM").HeaderText = "Código do Bem"
                    .Columns("TIPO_MOV").HeaderText = "Tipo do Movimento"
                    .Columns("IND_EMIT").HeaderText = "Emitente"
                    .Columns("COD_PART").HeaderText = "Participante"
                    .Columns("COD_MOD").HeaderText = "Modelo"
                    .Columns("SERIE").HeaderText = "Série"
                    .Columns("NUM_DOC").HeaderText = "Documento"
                    .Columns("CHV_NFE_CTE").HeaderText = "Chave NFe"
                    .Columns("DT_DOC").HeaderText = "Data do documento"
                    .Columns("NUM_ITEM").HeaderText = "Item"
                    .Columns("COD_ITEM").HeaderText = "Código do Item"
                    .Columns("COD_IND_BEM").Visible = True
                    .Columns("TIPO_MOV").Visible = False
                    .Columns("IND_EMIT").Visible = False
                    .Columns("COD_MOD").Visible = False
                    .Columns("NUM_DA").Visible = False
                    .Columns("QTDE").Visible = False
                    .Columns("UNID").Visible = False
                Case "dtgG140"
                    .Columns("COD_IND_BEM").HeaderText = "Código do Bem"
                    .Columns("QTDE").HeaderText = "Quantidade"
                    .Columns("UNID").HeaderText = "Unidade"
                    .Columns("TIPO_MOV").HeaderText = "Tipo do Movimento"
                    .Columns("VL_IMOB_ICMS_OP").HeaderText = "Valor do ICMS da Operação Própria"
                    .Columns("VL_IMOB_ICMS_ST").HeaderText = "Valor do ICMS ST"
                    .Columns("VL_IMOB_ICMS_FRT").HeaderText = "Valor do ICMS sobre Frete"
                    .Columns("VL_IMOB_ICMS_DIF").HeaderText = "Valor do ICMS Diferencial de Alíquota"
                    .Columns("NUM_ITEM").HeaderText = "Item"
                    .Columns("COD_ITEM").HeaderText = "Código do Item"
            End Select
        End With

        ' G125, G126 and G130 stretch their columns to fill the grid width. Any other grid,
        ' dtgG140 included, sizes each column to fit its displayed cells.
        If dgv.Name = "dtgG126" Or dgv.Name = "dtgG125" Or dgv.Name = "dtgG130" Then
            For j As Integer = 0 To dgv.ColumnCount - 1
                dgv.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Next
        Else
            For j As Integer = 0 To dgv.ColumnCount - 1
                dgv.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Next
        End If

        ' Null cells are shown as blank text instead of the default null display.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        'format the backcolor of the grids
        Dim colorFormat As New DataGridViewCellStyle
        ' Alternate rows get a light blue background so adjacent rows are easier to tell apart.
        colorFormat.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = colorFormat

        'configure selection properties for all grids
        dgv.MultiSelect = False
        ' The grids are for display only, one full row at a time. Edits go through the text boxes
        ' and buttons, and entering a row in dtgG130 is what loads it for editing.
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub

End Class
