' Refreshes an inbox grid and a set of change-log grids from the database, and resets the form for
' a new entry. The refresh handler clears the screen and builds a single CaixaEntrada from two
' connection strings. It fills DataGridView1, trims it for user type "6" and styles its columns.
' It then reloads each log grid by a tab name, styling it only when data came back. The new-entry
' handler unlocks the identification box, clears the screen and returns focus to it on the first
' tab.
Imports TORROREXFuncoes

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click

        ' The screen is cleared before anything is loaded, so values from the previous record do
        ' not mix with the refreshed grids.
        LimpaTela(sender, e)

        ' This one instance, built from both configured connection strings, feeds the main grid
        ' and every log grid below.
        Dim CaixaEntrada As New CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        CaixaEntrada.PopulaGrid(DataGridView1)

        ' For user type "6", any row whose Identificacao is not listed in ListaCaixaEntrada is
        ' dropped.
        If TipoUsuario = "6" Then 'tirar aqui a lista
            ' The loop runs from the last row to the first, so RemoveAt never shifts rows that are
            ' still to be checked. With rows 0–2, removing row 2 leaves 0 and 1 in place, whereas
            ' a forward loop would skip the row after each removal.
            For i As Integer = DataGridView1.Rows.Count - 1 To 0 Step -1
                ' InStr returns 0 only when the trimmed identification is absent from the list.
                ' Because it matches substrings, "123" is also found inside "0012345" and that row
                ' is kept.
                If InStr(ListaCaixaEntrada, DataGridView1.Rows(i).Cells("Identificacao").Value.ToString.Trim) = 0 Then
                    DataGridView1.Rows.RemoveAt(i)
                End If
            Next
        End If

        ' Headers, widths and alignment are set only when PopulaGrid produced columns, since the
        ' named-column lookups need them to exist.
        If DataGridView1.Columns.Count > 0 Then
            DataGridView1.Columns("Identificacao").HeaderText = "Identificação"
            DataGridView1.Columns("Identificacao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("Identificacao").Width = 105
            DataGridView1.Columns("Identificacao").DefaultCellStyle.Format = ""
            DataGridView1.Columns("Identificacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            DataGridView1.Columns("nome").HeaderText = "Razão Social"
            DataGridView1.Columns("nome").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("nome").Width = 322
            DataGridView1.Columns("nome").DefaultCellStyle.Format = ""
            DataGridView1.Columns("nome").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' The shared formatting runs after the column-specific settings, as it does for each
            ' log grid.
            FormataGrid(DataGridView1)
        End If

        ' Every log block uses the same order: clear columns, unbind, repopulate by tab name. This
        ' keeps a table that now returns nothing from showing data left over from the previous
        ' refresh.
        dtgLogDadosCadastrais.Columns.Clear()

        dtgLogDadosCadastrais.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogDadosCadastrais, "tabDadosCadastrais") Then
            ' MontaGridLogDados and FormataGrid run only when PopulaGridLog returns True and at
            ' least one row came back. An empty log stays unstyled.
            If dtgLogDadosCadastrais.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogDadosCadastrais)
                FormataGrid(dtgLogDadosCadastrais)
            End If
        End If

        dtgLogDadosIntegracao.Columns.Clear()

        dtgLogDadosIntegracao.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogDadosIntegracao, "tabDadosIntegracao") Then
            If dtgLogDadosIntegracao.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogDadosIntegracao)
                FormataGrid(dtgLogDadosIntegracao)
            End If
        End If

        dtgLogInscSubstTributario.Columns.Clear()

        dtgLogInscSubstTributario.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogInscSubstTributario, "tabInscSubstTributario") Then
            If dtgLogInscSubstTributario.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogInscSubstTributario)
                FormataGrid(dtgLogInscSubstTributario)
            End If
        End If

        dtgLogDadosComplementares.Columns.Clear()

        dtgLogDadosComplementares.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogDadosComplementares, "tabDadosComplementares") Then
            If dtgLogDadosComplementares.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogDadosComplementares)
                FormataGrid(dtgLogDadosComplementares)
            End If
        End If

        dtgLogSPEDFederal.Columns.Clear()

        dtgLogSPEDFederal.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogSPEDFederal, "tabDadosSPEDFederal") Then
            If dtgLogSPEDFederal.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogSPEDFederal)
                FormataGrid(dtgLogSPEDFederal)
            End If
        End If

        dtgLogSPEDSefaz.Columns.Clear()

        dtgLogSPEDSefaz.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogSPEDSefaz, "tabDadosSPEDSefaz") Then
            If dtgLogSPEDSefaz.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogSPEDSefaz)
                FormataGrid(dtgLogSPEDSefaz)
            End If
        End If

        dtgLogSPEDSefaz2.Columns.Clear()

        dtgLogSPEDSefaz2.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogSPEDSefaz2, "tabDadosSPEDSefaz2") Then
            If dtgLogSPEDSefaz2.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogSPEDSefaz2)
                FormataGrid(dtgLogSPEDSefaz2)
            End If
        End If

        dtgLogCodAjuste1.Columns.Clear()

        dtgLogCodAjuste1.DataSource = Nothing
        ' The five adjustment-code grids follow the same pattern, each bound to its own name from
        ' "tabCodAjuste1" to "tabCodAjuste5".
        If CaixaEntrada.PopulaGridLog(dtgLogCodAjuste1, "tabCodAjuste1") Then
            If dtgLogCodAjuste1.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogCodAjuste1)
                FormataGrid(dtgLogCodAjuste1)
            End If
        End If

        dtgLogCodAjuste2.Columns.Clear()

        dtgLogCodAjuste2.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogCodAjuste2, "tabCodAjuste2") Then
            If dtgLogCodAjuste2.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogCodAjuste2)
                FormataGrid(dtgLogCodAjuste2)
            End If
        End If

        dtgLogCodAjuste3.Columns.Clear()

        dtgLogCodAjuste3.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogCodAjuste3, "tabCodAjuste3") Then
            If dtgLogCodAjuste3.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogCodAjuste3)
                FormataGrid(dtgLogCodAjuste3)
            End If
        End If

        dtgLogCodAjuste4.Columns.Clear()

        dtgLogCodAjuste4.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogCodAjuste4, "tabCodAjuste4") Then
            If dtgLogCodAjuste4.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogCodAjuste4)
                FormataGrid(dtgLogCodAjuste4)
            End If
        End If

        dtgLogCodAjuste5.Columns.Clear()

        dtgLogCodAjuste5.DataSource = Nothing
        If CaixaEntrada.PopulaGridLog(dtgLogCodAjuste5, "tabCodAjuste5") Then
            If dtgLogCodAjuste5.Rows.Count > 0 Then
                MontaGridLogDados(dtgLogCodAjuste5)
                FormataGrid(dtgLogCodAjuste5)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The identification box is enabled before LimpaTela runs, and LimpaTela receives this click's
    ''' sender and arguments.
    ''' </summary>
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click

        txtIdentificacao.Enabled = True

        LimpaTela(sender, e)

        ' The first tab is selected before Focus because focus can only move to a visible control.
        TabControl.SelectedTab = TabControl.TabPages(0)

        txtIdentificacao.Focus()

    End Sub

End Class
