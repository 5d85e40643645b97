''' <summary>
''' Shows a read-only grid of detail rows loaded through CalculoSimplesNacional.CarregaDet for the
''' CaixaEntrada, Mes and Ano fields, which are read again on every reload. Showing the form,
''' changing the type, toggling the returns checkbox or clearing the filter all reload the grid
''' unfiltered. btnRefresh_Click instead builds a DataView row filter from the filter controls and
''' reloads with it. Each reload totals VL_ITEM over the visible rows and refills the value combos
''' from those rows, so the combos only offer values left after the current filter.
''' </summary>
Public Class TORROREXDetalhamento
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Public fields that this form never assigns; they are passed unchanged to CarregaDet on each
    ''' reload.
    ''' </summary>
    Public CaixaEntrada, Ano, Mes As String
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub PopulaGrid(filtro As String)
        Try
            ' DataSource is cleared first because Rows.Clear throws on a data-bound DataGridView.
            dataGridDet.DataSource = Nothing
            dataGridDet.Rows.Clear()
            dataGridDet.Columns.Clear()
            Dim Escrita As String = ""
            Dim Devolucao As Boolean = False
            Dim ds As New DataSet

            ' With no type selected the grid stays empty and the labels keep their old values.
            If cmbTipo.SelectedIndex = -1 Then Exit Sub

            ' Index 0 maps to ECF, 1 to SAT, and any index 2 or above to NF. Only NF honours the
            ' returns checkbox, matching the visibility rule in cmbTipo_SelectedIndexChanged.
            If cmbTipo.SelectedIndex = 0 Then
                Escrita = "ECF"
            ElseIf cmbTipo.SelectedIndex = 1 Then
                Escrita = "SAT"
            Else
                Escrita = "NF"
                If ckbDevolucoes.Checked = True Then Devolucao = True
            End If

            Dim objClasseECF As New CalculoSimplesNacional
            ' The code below expects ds to hold a table named Receita with the columns renamed
            ' further down.
            objClasseECF.CarregaDet(CaixaEntrada, Mes, Ano, ds, Escrita, Devolucao, cmbTipo.Text)
            dataGridDet.AutoGenerateColumns = True
            dataGridDet.AllowUserToAddRows = False
            dataGridDet.AllowUserToDeleteRows = False
            dataGridDet.AllowUserToResizeRows = False
            dataGridDet.RowHeadersVisible = False
            dataGridDet.ReadOnly = True
            Dim contador As Integer

            Dim vw As New DataView(ds.Tables("Receita"))
            ' An empty filter shows every row; a non-empty one uses DataView expression syntax as
            ' built in btnRefresh_Click.
            If filtro.Length <> 0 Then
                vw.RowFilter = filtro
            End If
            dataGridDet.DataSource = vw

            Dim Total As Double = 0

            ' The total sums grid rows, not table rows, so it covers only filtered rows; for
            ' example 10.00, 5.50 and 4.50 give "R$ 20.00", with separators from the current
            ' culture.
            For contador = 0 To dataGridDet.Rows.Count - 1
                Total = Total + dataGridDet.Rows(contador).Cells("VL_ITEM").Value
            Next
            lblTotalLinhas.Text = dataGridDet.Rows.Count
            lblTotal.Text = "R$ " & FormatNumber(Total, 2, TriState.True, TriState.False, TriState.True)

            ' The combos are rebuilt from the visible rows, so after filtering they shrink to the
            ' values in the result.
            ConteudoColunas("DT_DOC", cmbDatas)
            ConteudoColunas("CFOP", cmbCFOP)
            ConteudoColunas("CST_ICMS_DOC", cmbICMS)
            ConteudoColunas("CST_PISCOFINS_DOC", cmbPISCOFINS)

            ' A missing column makes Columns.Item throw, which lands in the Catch below.
            dataGridDet.Columns.Item("DT_DOC").HeaderText = "Data de Emissão"
            dataGridDet.Columns.Item("NUM_DOC").HeaderText = "Número"
            dataGridDet.Columns.Item("CFOP").HeaderText = "CFOP"
            dataGridDet.Columns.Item("COD_ITEM").HeaderText = "Item"
            dataGridDet.Columns.Item("PRODUTO").HeaderText = "Produto"
            dataGridDet.Columns.Item("VL_ITEM").HeaderText = "Valor do Item"
            dataGridDet.Columns.Item("CST_ICMS_DOC").HeaderText = "CST ICMS"
            dataGridDet.Columns.Item("CST_PISCOFINS_DOC").HeaderText = "CST PIS/COFINS"

        Catch ex As Exception
            ' A failure shows only the message, and the grid keeps whatever state it had reached.
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        End Try
    End Sub

    Private Sub cmbTipo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTipo.SelectedIndexChanged
        If cmbTipo.SelectedIndex >= 2 Then
            ckbDevolucoes.Visible = True
        Else
            ckbDevolucoes.Visible = False
        End If
        PopulaGrid("")
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Funcoes.ExportToExcel(dataGridDet, "", False, False)
    End Sub

    Private Sub TORROREXDetalhamento_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Setting index 0 fires SelectedIndexChanged, which reloads the grid unless the index was
        ' already 0. The explicit call below reloads it again.
        cmbTipo.SelectedIndex = 0
        PopulaGrid("")
    End Sub

    ''' <summary>
    ''' Collects distinct cell values in first-seen order by a linear search, so CFOP rows 5102,
    ''' 5102, 5405 give two items. When exactly one value exists it is selected, so the next
    ''' btnRefresh_Click filters on it.
    ''' </summary>
    Public Sub ConteudoColunas(coluna As String, ByRef Combo As ToolStripComboBox)
        Combo.Items.Clear()
        For i As Integer = 0 To dataGridDet.Rows.Count - 1
            Dim texto As String = ""
            Dim inclui As Boolean = True
            texto = CType(dataGridDet.Rows(i).Cells(coluna).Value, [String])
            For h As Integer = 0 To Combo.Items.Count - 1
                If Combo.Items.Item(h).ToString = texto Then
                    inclui = False
                    Exit For
                End If
            Next
            If inclui = True Then
                Combo.Items.Add(texto)
            End If
        Next

        If Combo.Items.Count = 1 Then
            Combo.SelectedIndex = 0
        End If
    End Sub

    Private Sub txtFiltro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Accepts only digits and control keys such as Backspace.
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ckbDevolucoes_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbDevolucoes.CheckedChanged
        PopulaGrid("")
    End Sub

    Private Sub btnLimparFiltro_Click(sender As System.Object, e As System.EventArgs) Handles btnLimparFiltro.Click
        PopulaGrid("")
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        ' Each non-empty control adds a clause, joined with "and". Single quotes are doubled so
        ' typed text stays inside the expression's string literal.
        Dim filtro As String = ""
        If tbxNumDoc.Text.Trim <> "" Then
            ' NUM_DOC is converted to text so that like matches a substring; typing 12 finds
            ' document 3120.
            filtro = "CONVERT(NUM_DOC,'System.String') like '%" & tbxNumDoc.Text.Trim.Replace("'", "''") & "%' "
        End If
        ' The check tests the untrimmed text, but the clause uses the trimmed text.
        If cmbDatas.Text <> "" Then
            If filtro.Length = 0 Then
                filtro = "DT_DOC = '" & cmbDatas.Text.Trim.Replace("'", "''") & "' "
            Else
                filtro = filtro & " and DT_DOC = '" & cmbDatas.Text.Trim.Replace("'", "''") & "' "
            End If
        End If
        If txtCodItem.Text.Trim <> "" Then
            If filtro.Length = 0 Then
                filtro = "CONVERT(COD_ITEM,'System.String') like '%" & txtCodItem.Text.Trim.Replace("'", "''") & "%' "
            Else
                filtro = filtro & " and CONVERT(COD_ITEM,'System.String') like '%" & txtCodItem.Text.Trim.Replace("'", "''") & "%' "
            End If
        End If
        If cmbCFOP.Text.Trim <> "" Then
            If filtro.Length = 0 Then
                filtro = "CFOP = '" & cmbCFOP.Text.Trim.Replace("'", "''") & "' "
            Else
                filtro = filtro & " and CFOP = '" & cmbCFOP.Text.Trim.Replace("'", "''") & "' "
            End If
        End If
        If cmbICMS.Text.Trim <> "" Then
            If filtro.Length = 0 Then
                filtro = "CST_ICMS_DOC = '" & cmbICMS.Text.Trim.Replace("'", "''") & "' "
            Else
                filtro = filtro & " and CST_ICMS_DOC = '" & cmbICMS.Text.Trim.Replace("'", "''") & "' "
            End If
        End If
        If cmbPISCOFINS.Text.Trim <> "" Then
            If filtro.Length = 0 Then
                filtro = "CST_PISCOFINS_DOC = '" & cmbPISCOFINS.Text.Trim.Replace("'", "''") & "' "
            Else
                filtro = filtro & " and CST_PISCOFINS_DOC = '" & cmbPISCOFINS.Text.Trim.Replace("'", "''") & "' "
            End If
        End If
        ' The data is fetched again from CarregaDet before the filter is applied.
        PopulaGrid(filtro)

    End Sub
End Class
