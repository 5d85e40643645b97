' Drives the R-2070 form's screen behaviour: it switches which panels and tab pages show from the
' payment class and the beneficiary inscription type, restricts and formats the monetary text
' boxes, loads saved records into a grid and fills beneficiary data from a lookup. The grid is
' filled by the principal functions helper for the year and month of dtpGeracao and is then styled
' by FormataGrid. A double-click stores the row's ID in CarregaID before CarregaRegistro runs.
' Excel export calls the refresh handler afterwards, so the grid is reloaded and restyled. Most
' handlers catch exceptions and show the message in a box.
Partial Public Class R2070
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Panels are swapped by both visibility and position: the active one moves to x = -3 and the
    ''' inactive ones to x = 391, all at y = 83.
    ''' </summary>
    Private Sub txtcodPgto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcodPgto.TextChanged

        If CodPagtoClass <> "Remessa Exterior" Then
            pnlinfoResidExt.Visible = False
            ' Both optional tabs are taken out first so that the branches below add back only the
            ' one they need.
            TabControl1.TabPages.Remove(tbpinfoRRA)
            TabControl1.TabPages.Remove(tbpinfoProcJud)
            ' Index 1 shows the PF panel, and the RRA tab is added only when the payment code text
            ' is exactly "1889".
            If cmbtpInscBenef.SelectedIndex = 1 Then
                If txtcodPgto.Text = "1889" Then
                    TabControl1.TabPages.Add(tbpinfoRRA)
                Else
                    TabControl1.TabPages.Remove(tbpinfoRRA)
                End If
                TabControl1.TabPages.Remove(tbpinfoProcJud)
                pnlPJ.Visible = False
                pnlPF.Visible = True
                pnlpgtoResidExt.Visible = False
                pnlpgtoResidExt.Location = New Point(391, 83)
                pnlPJ.Location = New Point(391, 83)
                pnlPF.Location = New Point(-3, 83)
            ElseIf cmbtpInscBenef.SelectedIndex = 0 Then
                TabControl1.TabPages.Remove(tbpinfoRRA)
                TabControl1.TabPages.Add(tbpinfoProcJud)
                pnlPJ.Visible = True
                pnlPF.Visible = False
                pnlpgtoResidExt.Visible = False
                pnlpgtoResidExt.Location = New Point(391, 83)
                pnlPJ.Location = New Point(-3, 83)
                pnlPF.Location = New Point(391, 83)
            End If
        Else
            ' For "Remessa Exterior" both tabs stay removed whatever the inscription type, and
            ' only the exterior payment panels are shown.
            pnlinfoResidExt.Visible = True
            TabControl1.TabPages.Remove(tbpinfoRRA)
            TabControl1.TabPages.Remove(tbpinfoProcJud)
            pnlPJ.Visible = False
            pnlPF.Visible = False
            pnlpgtoResidExt.Visible = True
            pnlpgtoResidExt.Location = New Point(-3, 83)
            pnlPJ.Location = New Point(391, 83)
            pnlPF.Location = New Point(391, 83)
        End If
    End Sub

    Private Sub txtvlrRendTributavelPJ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtvlrIRFPF.KeyPress, txtvlrRendTributavelPF.KeyPress, txtvlrDeducaoPF.KeyPress, txtvlrIsentoPF.KeyPress, txtvlrRendTributavelCompPF.KeyPress, txtvlrCompAnoCalendPF.KeyPress, txtvlrCompAnoAntPF.KeyPress, txtvlrDespAdvogadosCJ.KeyPress, txtvlrDespCustasCJ.KeyPress, txtvlrAdvogadoCJ.KeyPress, txtvlrDepJudicialJudDJ.KeyPress, txtvlrAdvogadoJudDJ.KeyPress, txtvlrDespAdvogadosJudDJ.KeyPress, txtvlrDespCustasJudDJ.KeyPress, txtvlrRetPJ.KeyPress, txtvlrRendTributavelPJ.KeyPress, txtvlrAdvogadoPJ.KeyPress, txtvlrDespAdvogadosPJ.KeyPress, txtvlrDespCustasPJ.KeyPress, txtvlrPgtoExt.KeyPress, txtvlrRetExt.KeyPress

        ' Digits, control keys such as Backspace, and both '.' and ',' pass, so either decimal
        ' separator can be typed. Any other key is swallowed by setting Handled.
        If Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." OrElse e.KeyChar = ",") Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtvlrRendTributavelPJ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtvlrIRFPF.LostFocus, txtvlrRendTributavelPF.LostFocus, txtvlrDeducaoPF.LostFocus, txtvlrIsentoPF.LostFocus, txtvlrRendTributavelCompPF.LostFocus, txtvlrCompAnoCalendPF.LostFocus, txtvlrCompAnoAntPF.LostFocus, txtvlrDespAdvogadosCJ.LostFocus, txtvlrDespCustasCJ.LostFocus, txtvlrAdvogadoCJ.LostFocus, txtvlrDepJudicialJudDJ.LostFocus, txtvlrAdvogadoJudDJ.LostFocus, txtvlrDespAdvogadosJudDJ.LostFocus, txtvlrDespCustasJudDJ.LostFocus, txtvlrRetPJ.LostFocus, txtvlrRendTributavelPJ.LostFocus, txtvlrAdvogadoPJ.LostFocus, txtvlrDespAdvogadosPJ.LostFocus, txtvlrDespCustasPJ.LostFocus, txtvlrPgtoExt.LostFocus, txtvlrRetExt.LostFocus
        Try
            Dim vtxt = CType(sender, TextBox)
            ' The text is parsed by Funcoes.MyVal and rewritten in "n2" format, with two decimals
            ' and culture group separators. For example, if MyVal yields 1234.5, an en-US culture
            ' shows 1,234.50.
            vtxt.Text = Format(Funcoes.MyVal(vtxt.Text), "n2")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            Dim f = New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, _
                                                    ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

            ' The month is passed without padding, so March becomes "3". The last argument is an
            ' empty string.
            f.PreencheGridRegistrosGravados("R-2070", DataGridView1, _
                                                dtpGeracao.Value.Year.ToString, dtpGeracao.Value.Month.ToString, "")
            ' FormataGrid runs after each fill because it addresses the "NumDocNFS" column by
            ' name. If the bound data lacks that column it throws, and the catch shows the
            ' message.
            Me.FormataGrid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FormataGrid()

        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        ' The last column fills the remaining width, and every other column sizes to its displayed
        ' cells.
        For i As Integer = 0 To DataGridView1.Columns.Count - 1
            If i = DataGridView1.Columns.Count - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next i

        DataGridView1.Columns("NumDocNFS").HeaderText = "Número de Documento Ref."

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim estilo As New DataGridViewCellStyle
        estilo.BackColor = _
            Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), _
                           CType(CType(248, Byte), Integer))
        DataGridView1.AlternatingRowsDefaultCellStyle = estilo
        DataGridView1.MultiSelect = True
        ' The grid is read-only with full-row selection, so a record is opened through the
        ' double-click handler rather than edited in place.
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            ' The ID comes from CurrentRow rather than e.RowIndex, and it is trimmed and stored in
            ' CarregaID before CarregaRegistro is called. A null cell value raises an exception
            ' that the catch reports.
            CarregaID = DataGridView1.CurrentRow.Cells("ID").Value.ToString.Trim

            Me.CarregaRegistro()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtnrInscBenef_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnrInscBenef.LostFocus
        Try
            ' A new R2070Funcoes receives the connection strings and inbox before the lookup. This
            ' local Funcoes hides any outer Funcoes inside this handler.
            Dim Funcoes = New TORROREXFuncoes.R2070Funcoes()
            Funcoes.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            Funcoes.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            Funcoes.CaixaEntrada = Me.CaixaEntrada

            Funcoes.nrInscBenef = txtnrInscBenef.Text.Trim

            ' After the lookup by trimmed inscription number, the name and address values
            ' overwrite whatever was typed in those boxes.
            Funcoes.BuscaDadosParticipante()
            txtnmRazaoBenef.Text = Funcoes.nmRazaoBenef
            txtcodPostal.Text = Funcoes.codPostal
            txtdscLograd.Text = Funcoes.dscLograd
            txtnrLograd.Text = Funcoes.nrLograd
            txtcomplem.Text = Funcoes.complem
            txtbairro.Text = Funcoes.bairro
            txtcidade.Text = Funcoes.cidade

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnExportarExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportarExcel.Click
        Try
            Dim Funcoes = New TORROREXFuncoes.R2070Funcoes()
            Funcoes.CaixaEntrada = Me.CaixaEntrada
            Funcoes.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            Funcoes.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER

            ' The export is given both the main grid and dtgRelatorios, plus the selected year and
            ' month as unpadded strings.
            Funcoes.ExportaExcel(DataGridView1, dtgRelatorios, dtpGeracao.Value.Year.ToString, dtpGeracao.Value.Month.ToString)
            ' Reuses the refresh handler to reload and restyle the grid. Errors raised there are
            ' caught and shown inside that handler.
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
