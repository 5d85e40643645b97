' Windows Forms screen that lists a month's invoices in a grid and edits their fields through a
' set of code-description combo boxes. On load it sets the period to the first day of the current
' month, fills the combo lists, and then resets the editing fields through btnNovo_Click. The
' refresh button builds an A100 for the selected year and month and fills DataGridView1 with its
' invoices. FormataDataGrid then renames and styles the grid's columns by name, so it has to run
' after the grid has been filled.
Partial Public Class frmA100

    Inherits System.Windows.Forms.Form

    Private Sub frmNFE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Builds a "01/MM/yyyy" string from the current month and parses it with CDate under the
        ' current culture, so the picker always starts on day one; in month 7 the string begins
        ' "01/07/".
        txtCompetencia.Value = CDate("01" & "/" & Format(Now, "MM/yyyy"))
        Funcoes.CriaComboUF(cmbUF, False)
        ' Each item has the form "code-description", and code elsewhere reads the code from the
        ' leading characters of the selected text.
        cmbIND_PGTO.Items.Clear()
        cmbIND_PGTO.Items.Add("0-À vista")
        cmbIND_PGTO.Items.Add("1-A prazo")
        cmbIND_PGTO.Items.Add("9-Sem pagamento")
        cmbIND_OPER.Items.Clear()
        cmbIND_OPER.Items.Add("0-Serviço Contratado pelo Estabelecimento")
        cmbIND_OPER.Items.Add("1-Serviço Prestado pelo Estabelecimento")
        cmbIND_EMIT.Items.Clear()
        cmbIND_EMIT.Items.Add("0-Emissão Própria")
        cmbIND_EMIT.Items.Add("1-Emissão de Terceiros")
        cmbCOD_SIT.Items.Clear()
        cmbCOD_SIT.Items.Add("00-Documento regular")
        cmbCOD_SIT.Items.Add("02-Documento Cancelado")
        ' The blank first entry allows no credit code to be chosen; the two credit codes are added
        ' only when RegimeTributario is "R", so any other regime offers only the blank.
        cmbCodCred.Items.Add("")
        If RegimeTributario = "R" Then
            cmbCodCred.Items.Add("101-Crédito vinculado à receita tributada no mercado interno - Alíquota Básica")
            cmbCodCred.Items.Add("199-Crédito vinculado à receita tributada no mercado interno - Outros")
        End If
        cmbCodContribuicao.Items.Add("")
        ' Regime "R" offers code 01 and any other regime offers code 51, so the list always has
        ' the blank plus exactly one contribution code.
        If RegimeTributario = "R" Then
            cmbCodContribuicao.Items.Add("01-Contribuição não-cumulativa apurada a alíquota básica")
        Else
            cmbCodContribuicao.Items.Add("51-Contribuição cumulativa apurada a alíquota básica")
        End If
        cmbTipoOperacao.Items.Clear()
        cmbTipoOperacao.Items.Add("0-Serviço Contratado")
        cmbTipoOperacao.Items.Add("1-Serviço Prestado")
        ' Starting at index 0 means a refresh without any user change filters on operation type
        ' "0".
        cmbTipoOperacao.SelectedIndex = 0
        ' The rate at the end of each entry is only part of the display text; nothing here parses
        ' it.
        cmbCOD_ATIV_ECON.Items.Clear()
        cmbCOD_ATIV_ECON.Items.Add("00000010-Exclusivamente de serviços de Tecnologia da Informação (TI) - 2,5%")
        cmbCOD_ATIV_ECON.Items.Add("00000011-Que se dedicam a serviços de Tecnologia da Informação (TI) e a outras - 2,5%")
        cmbCOD_ATIV_ECON.Items.Add("00000020-Exclusivamente de serviços de Tecnologia da Informação e Comunicação (TIC) - 2,5%")
        cmbCOD_ATIV_ECON.Items.Add("00000021-Que se dedicam a serviços de Tecnologia da Informação e Comunicação (TIC) e a outras - 2,5%")
        cmbCOD_ATIV_ECON.Items.Add("00000025-De TI e TIC referentes a: I, II, IIIIV, V, VI, VII, VIII - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000030-Serviços de call center - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000040-Do setor hoteleiro enquadradas na subclasse 5510-8/01 (Hotéis e Pousadas) - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000050-Exerçam atividades de concepção, desenv. ou projeto de circuitos integrados - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000060-Serviços de transporte rodoviário coletivo de passageiros - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000070-manutenção e reparação de aeronaves, motores, componentes e equipamentos correlato - 1,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000080-Empresas de manutenção e reparação de embarcações - 1,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000091-Empresas do setor de construção civil, enquadradas no grupo 412 da CNAE 2.0 - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000092-Empresas do setor de construção civil, enquadradas no grupo 432 da CNAE - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000093-Empresas do setor de construção civil, enquadradas no grupo 433 da CNAE - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00000094-Empresas do setor de construção civil, enquadradas no grupo 439 da CNAE - 2,0%")
        cmbCOD_ATIV_ECON.Items.Add("00009999-Código Genérico - Serviços - 0,0%")
        ' Runs only after every list has been filled, so the reset starts from complete combo
        ' boxes.
        Call btnNovo_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim eFatura As A100
        ' The screen is cleared before the Try, so a failed load still leaves the screen empty
        ' rather than showing stale data.
        Call LimpaTela()
        Try
            ' The Finally block restores the default cursor even when loading throws.
            Cursor = Cursors.WaitCursor

            ' Year and month go in as unpadded strings, so July becomes "7", not "07".
            eFatura = New A100(CStr(txtCompetencia.Value.Year), CStr(txtCompetencia.Value.Month), CaixaEntrada, False)
            ' Mid takes only the first character of the selected type, "0" or "1", as the
            ' operation filter.
            eFatura.PopulaGridNotas(DataGridView1, Mid(cmbTipoOperacao.Text, 1, 1), chkFiltrarParticipantesErrados.Checked)
            ' Formatting is skipped whenever population throws, and the exception text is then
            ' shown in a message box.
            Call FormataDataGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Expects the grid to already contain columns with these exact names; for a missing name
    ''' Columns returns Nothing and the With block throws, which btnRefresh catches and reports.
    ''' </summary>
    Private Sub FormataDataGrid()
        With DataGridView1.Columns("IND_OPER")
            .HeaderText = "Tipo Operação"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' An empty format shows these values exactly as supplied by the data source.
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With DataGridView1.Columns("IND_EMIT")
            .HeaderText = "Indicador Emitente"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With DataGridView1.Columns("COD_PART")
            .HeaderText = "CPF/CNPJ"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With DataGridView1.Columns("COD_SIT")
            .HeaderText = "Situação"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With DataGridView1.Columns("SER")
            .HeaderText = "Série"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With DataGridView1.Columns("SUB")
            .HeaderText = "Sub-Série"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With DataGridView1.Columns("NUM_DOC")
            .HeaderText = "Documento Fiscal"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With DataGridView1.Columns("DT_DOC")
            .HeaderText = "Data de Emissão"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        With DataGridView1.Columns("VL_DOC")
            .HeaderText = "Valor Total NF"
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The "c" format shows the total in the current culture's currency format.
            .DefaultCellStyle.Format = "c"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' Null cells show as empty text instead of a placeholder.
        DataGridView1.DefaultCellStyle.NullValue = ""
        ' Both branches set Fill, so every column shares the grid width in proportion to its fill
        ' weight, the last column included.
        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
        Next
        ' Wrapping lets long descriptions grow row height instead of being cut off.
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim style As DataGridViewCellStyle = New DataGridViewCellStyle
        ' The light blue background on alternating rows helps the eye follow a row across the
        ' wide, filled columns.
        style.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        DataGridView1.MultiSelect = True
        ' The grid is display-only: whole rows are selected, several at once, and cells cannot be
        ' edited.
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

End Class
