' Validates and maintains two parts of a protocol matrix form: validity periods per
' origin/destination UF, and product (referential) rows linked to protocols. ConsistenciasUF and
' ConsistenciasRef check the entered dates against the selected protocol's period. ConsistenciasUF
' also queries EFDMatrizProtocolosUF for an overlapping period. btnRefreshRef_Click loads
' protocols into dtgProtocolosRef and protocol-product rows into DataGridView4. Entering a
' protocol row then filters DataGridView4 through its bound DataView. The methods share the
' form-level connection DB, command cmd, reader RS, the SQL string and the mode flag Acao. That
' flag gates the row-enter handlers and the overlap check.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports TORROREXFuncoes
Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs its checks in a fixed order and stops at the first failure, showing one message, so the
    ''' user only sees the earliest problem.
    ''' </summary>
    Private Function ConsistenciasUF() As Boolean

        ' Starts as False so that every Exit Function below returns False; only reaching the end
        ' returns True.
        ConsistenciasUF = False

        ' Needs at least one of the three activity boxes checked; any single checked box is
        ' enough.
        If chkInd.Checked = False And chkAtc.Checked = False And chkVar.Checked = False Then
            MsgBox("Selecione ao menos umas das Atividades! (Industria/Atacado/Varejo)", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If txtProtocoloUF.Text.Trim.Length = 0 Then
            MsgBox("Informe o Código do Protocolo!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' The UF period must sit inside the protocol period. For example, protocol 01/01 to 31/12
        ' with a UF start of 15/01 passes here, while a UF start of 31/12 of the year before
        ' fails.
        If CDate(txtVigenciaInicioUF.Text) < CDate(txtVigenciaInicioProtocoloUF.Text) Then
            MsgBox("Vigência Inicio Informada inferior a Vigência Inicial do Protocolo Selecionado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaFinalUF.Text) > CDate(txtVigenciaFinalProtocoloUF.Text) Then
            MsgBox("Vigência Final Informada Maior a Vigência Final do Protocolo Selecionado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' Equal start and end dates pass, giving a one-day period; only an end strictly before the
        ' start is rejected.
        If CDate(txtVigenciaFinalUF.Text) < CDate(txtVigenciaInicioUF.Text) Then
            MsgBox("Vigência Final inferior a Vigência Inicial !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If cmbUFOrigem.Text.Length = 0 Then
            MsgBox("Informe a UF Origem!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If cmbUFDestino.Text.Length = 0 Then
            MsgBox("Informe a UF Destino!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If cmbTipoAcordo.Text.Length = 0 Then
            MsgBox("Informe o Tipo do Acordo!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' After the empty check above, only the exact texts "P" or "C" are accepted as agreement
        ' type.
        If cmbTipoAcordo.Text <> "P" And cmbTipoAcordo.Text <> "C" Then
            MsgBox("Tipo do Acordo Inválido!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        'Verifica Vigência Existente

        If Acao <> "A" Then

            ' The overlap lookup runs only when Acao is not "A". The refresh and row-enter
            ' handlers in this file set Acao to "A", so after them this lookup is skipped.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Finds an existing row with the same protocol and UF pair whose period contains the
            ' entered start date. SQL BETWEEN is inclusive, so a start equal to an existing final
            ' date also counts as a conflict.
            SQL = " SELECT 1 "
            SQL = SQL & " FROM EFDMatrizProtocolosUF"
            SQL = SQL & " WHERE Protocolo = " & Funcoes.aspas(txtProtocoloUF.Text)
            SQL = SQL & " AND UFOrigem = " & Funcoes.aspas(cmbUFOrigem.Text)
            SQL = SQL & " AND UFDestino = " & Funcoes.aspas(cmbUFDestino.Text)
            SQL = SQL & " AND " & Funcoes.SQLDate(txtVigenciaInicioUF.Text, "S", "SMALLDATETIME") & " between VigenciaIniciouf and VigenciaFinalUF"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' One row is enough to refuse. The reader and connection are closed here because Exit
            ' Function skips the closing code below.
            If RS.Read Then
                MsgBox("Vigência informada entra em conflito com Vigência ja cadastrada!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                RS.Close()
                DB.Close()
                Exit Function
            End If
            RS.Close()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End If

        ConsistenciasUF = True

    End Function
    ''' <summary>
    ''' Deletes every row selected in DataGridView3 from EFDMatrizProtocolosUF, then reloads that
    ''' grid through btnRefreshUF_Click.
    ''' </summary>
    Private Sub btnExcluirUF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirUF.Click

        Dim A As Integer

        Try

            If DataGridView3.SelectedRows.Count = 0 Then
                ' MsgBox with OkOnly returns Ok, which is nonzero and so counts as True, so this
                ' always exits when no row is selected.
                If MsgBox("Nenhuma linha selecionada para Exclusão!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM") Then Exit Sub
            End If

            ' A No answer leaves before any database work; the Finally block still runs but finds
            ' DB closed unless it was already open.
            If MsgBox("Deseja Realmente Excluir os itens Selecionado(s)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Each selected row becomes its own DELETE that matches on all seven key columns, so
            ' only rows equal in every one of them are removed.
            For A = 0 To DataGridView3.SelectedRows.Count - 1

                SQL = "DELETE FROM EFDMatrizProtocolosUF"
                SQL = SQL & " WHERE Protocolo = " & Funcoes.aspas(DataGridView3.SelectedRows(A).Cells("Protocolo").Value.ToString)
                ' Dates from the grid cells go through Funcoes.SQLDate with the same arguments
                ' used by the overlap check, so they compare against the same column types.
                SQL = SQL & " AND VigenciaInicio = " & Funcoes.SQLDate(DataGridView3.SelectedRows(A).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                SQL = SQL & " AND UFOrigem = " & Funcoes.aspas(DataGridView3.SelectedRows(A).Cells("UFOrigem").Value.ToString)
                SQL = SQL & " AND UFDestino = " & Funcoes.aspas(DataGridView3.SelectedRows(A).Cells("UFDestino").Value.ToString)
                SQL = SQL & " AND VigenciaInicioUF = " & Funcoes.SQLDate(DataGridView3.SelectedRows(A).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
                SQL = SQL & " AND VigenciaFinalUF = " & Funcoes.SQLDate(DataGridView3.SelectedRows(A).Cells("VigenciaFinalUF").Value.ToString, "S", "SMALLDATETIME")
                SQL = SQL & " AND TipoAcordo = " & Funcoes.aspas(DataGridView3.SelectedRows(A).Cells("TipoAcordo").Value.ToString)
                cmd.CommandText = SQL
                ' Statements run one by one without a transaction. If one throws, the earlier
                ' deletes stay done and control jumps to the Catch.
                cmd.ExecuteNonQuery()

            Next

            MsgBox("Registros Excluidos com Sucesso!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            ' The refresh reuses this handler's sender and e, and runs while DB may still be open;
            ' the Finally here closes it afterwards if needed.
            btnRefreshUF_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            ' Also runs after the early Exit Sub calls inside the Try, so the connection is closed
            ' on every path out of the handler.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub
    Private Sub btnSairRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSairRef.Click
        ' Restores the normal cursor before the form is closed and disposed.
        Cursor = Cursors.Default
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Fills both referential grids from two queries on the same connection. The protocol list uses
    ''' the shared cmd; the protocol-product list uses a separate local command DBRef.
    ''' </summary>
    Private Sub btnRefreshRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshRef.Click

        AjustaCamposRef()

        Dim DBRef As OleDb.OleDbCommand
        Dim DSProtocolosRef As New DataSet
        Dim DSRefxProtocoloRef As DataSet
        Dim daDadosRef As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim daDadosxProtocoloRef As OleDb.OleDbDataAdapter
        Dim dv1 As DataView
        Dim dv2 As DataView

        ' Sets the browse mode first. The row-enter handlers skip their work in "M" mode, and
        ' ConsistenciasUF skips its overlap lookup in "A" mode.
        Acao = "A"

        DSRefxProtocoloRef = New DataSet
        daDadosxProtocoloRef = New OleDb.OleDbDataAdapter
        DBRef = New OleDb.OleDbCommand
        DBRef.Connection = DB

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = " SELECT Protocolo,"
            SQL = SQL & " VigenciaInicio,"
            SQL = SQL & " VigenciaFinal,"
            SQL = SQL & " TipoAcordo"
            SQL = SQL & " FROM EFDMatrizProtocolos WITH (NOLOCK)"

            If txtPesquisaProtocoloRef.Text.Length > 0 Then
                ' Doubling single quotes keeps the search text inside the literal. The surrounding
                ' % make it a substring match, so "12" matches any protocol containing 12.
                SQL = SQL & " WHERE Protocolo LIKE '%" & txtPesquisaProtocoloRef.Text.Trim.Replace("'", "''") & "%'"
            End If

            SQL = SQL & " ORDER BY Protocolo, VigenciaInicio"
            cmd.CommandText = SQL
            daDadosRef.SelectCommand = cmd
            daDadosRef.Fill(DSProtocolosRef)

            ' Groups one row per protocol, start, product, product start and type. MAX picks a
            ' single OBS, final product date and UF pair per group. The INNER JOIN drops products
            ' missing from EFDMatrizProdutos.
            SQL = " SELECT  m.Protocolo,"
            SQL = SQL & " m.VigenciaInicio,"
            SQL = SQL & " m.Produto,"
            SQL = SQL & " OBS = MAX(p.OBS),"
            SQL = SQL & " m.VigenciaInicioProduto,"
            SQL = SQL & " VigenciaFinalProduto = MAX(m.VigenciaFinalProduto),"
            SQL = SQL & " UFOrigem = MAX(m.UFOrigem),"
            SQL = SQL & " UFDestino = MAX(m.UFDestino),"
            SQL = SQL & " m.TipoAcordo"
            SQL = SQL & " FROM EFDMatrizProtocolosProdutos m (NOLOCK)"
            SQL = SQL & " INNER JOIN EFDMatrizProdutos p (NOLOCK) ON ( m.Produto = p.Produto )"

            If txtPesquisaProtocoloRef.Text.Length > 0 Then
                SQL = SQL & " WHERE m.Protocolo LIKE '%" & txtPesquisaProtocoloRef.Text.Trim.Replace("'", "''") & "%'"
                ' The "not yet associated" filter is applied only when search text is present. It
                ' removes products already linked to the same protocol in
                ' EFDMatrizProtocolosProdutosUF.
                If chkRefAssociados.Checked Then
                    SQL = SQL & " AND NOT EXISTS (SELECT * FROM EFDMatrizProtocolosProdutosUF r WHERE m.Produto = r.Produto AND m.Protocolo = r.Protocolo)"
                End If
            End If

            SQL = SQL & " GROUP BY m.Protocolo, m.VigenciaInicio, m.Produto, m.VigenciaInicioProduto, m.TipoAcordo"
            SQL = SQL & " ORDER BY m.Protocolo, m.VigenciaInicio"
            DBRef.CommandText = SQL
            daDadosxProtocoloRef.SelectCommand = DBRef
            daDadosxProtocoloRef.Fill(DSRefxProtocoloRef)

            ' Copies the search text into the search boxes of the other tabs so they work on the
            ' same protocol filter.
            txtPesquisarProtocolo.Text = txtPesquisaProtocoloRef.Text
            txtPesquisaProtocoloAss.Text = txtPesquisaProtocoloRef.Text
            txtPesquisarProtocoloUF.Text = txtPesquisaProtocoloRef.Text
            txtProtocoloExp.Text = txtPesquisaProtocoloRef.Text

            ' DataSet.Fill names its first table "Table", which is why both views look it up by
            ' that name.
            dv1 = New DataView(DSProtocolosRef.Tables("Table"))
            dtgProtocolosRef.DataSource = dv1
            FormataDataGridViewRef(dtgProtocolosRef)

            dv2 = New DataView(DSRefxProtocoloRef.Tables("Table"))
            DataGridView4.DataSource = dv2
            FormataDataGridView(DataGridView4)

            ' The count is taken from DataGridView4 after binding, so it reflects the rows the
            ' grid shows.
            lblContReferenciais.Text = "Qtde Registros : " & DataGridView4.Rows.Count

            ' An 8-character search fills the edit fields from the first protocol row returned.
            ' Ordering by Protocolo and VigenciaInicio makes that the earliest period.
            If txtPesquisaProtocoloRef.Text.Length = 8 Then
                If dtgProtocolosRef.RowCount > 0 Then
                    txtProtocoloRef.Text = dtgProtocolosRef.Rows(0).Cells("Protocolo").Value.ToString.Trim
                    txtVigenciaInicioProtocoloRef.Text = dtgProtocolosRef.Rows(0).Cells("VigenciaInicio").Value.ToString.Trim
                    txtVigenciaFinalProtocoloRef.Text = dtgProtocolosRef.Rows(0).Cells("VigenciaFinal").Value.ToString.Trim
                    cmbTipoAcordoRef.Text = dtgProtocolosRef.Rows(0).Cells("TipoAcordo").Value.ToString.Trim
                End If
            End If

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Applies a common read-only, full-row-select layout. Every column gets DisplayedCells sizing
    ''' in both branches. Multi-selection is enabled only for grids named DataGridView4 or
    ''' dtgRefxProtocolo.
    ''' </summary>
    Private Sub FormataDataGridViewRef(ByRef dgv As DataGridView)

        Dim I As Integer

        If dgv.Name = "dtgRefxProtocolo" Then
            dgv.Columns("Produto").Visible = False
        End If

        For I = 0 To dgv.ColumnCount - 1
            If I = dgv.ColumnCount - 1 Then
                dgv.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dgv.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        If dgv.Name = "DataGridView4" Or dgv.Name = "dtgRefxProtocolo" Then
            dgv.MultiSelect = True
        Else
            dgv.MultiSelect = False
        End If

        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
        dgv.ScrollBars = ScrollBars.Both

    End Sub
    ''' <summary>
    ''' Returns the referential edit fields to browse state: dates and NCM locked, multiple-entry
    ''' button enabled. Callers then unlock only the fields their mode needs.
    ''' </summary>
    Private Sub AjustaCamposRef()

        txtVigenciaInicioRef.Enabled = False
        txtVigenciaFinalRef.Enabled = False
        txtNCM.Enabled = False
        btnMultiplosRef.Enabled = True

    End Sub
    Private Sub dtgProtocolosRef_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgProtocolosRef.RowEnter

        Dim DV As DataView
        Dim F As String

        ' RowIndex below zero means no data row, so nothing is filtered or copied.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If Acao = "M" Then
            Exit Sub
        End If

        ' With no columns, DataGridView4 has not been bound yet by the refresh, so there is no
        ' view to filter.
        If DataGridView4.Columns.Count = 0 Then
            Exit Sub
        End If

        DV = New DataView
        ' DV becomes the view DataGridView4 is bound to, so setting RowFilter re-filters that grid
        ' in place; the New DataView above is discarded.
        DV = DataGridView4.DataSource
        ' Builds a filter of the form Protocolo = quoted protocol AND VigenciaInicio = quoted
        ' start, so only products of the entered protocol period remain visible.
        F = Funcoes.aspas(dtgProtocolosRef.Rows(e.RowIndex).Cells("Protocolo").Value.ToString)
        F = F & " AND VigenciaInicio = " & Funcoes.aspas(dtgProtocolosRef.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString)
        DV.RowFilter = "Protocolo = " & F

        Acao = "A"
        txtNCM.Text = ""

        Try
            txtProtocoloRef.Text = dtgProtocolosRef.Rows(e.RowIndex).Cells("Protocolo").Value.ToString.Trim
            txtVigenciaInicioProtocoloRef.Text = dtgProtocolosRef.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString.Trim
            txtVigenciaFinalProtocoloRef.Text = dtgProtocolosRef.Rows(e.RowIndex).Cells("VigenciaFinal").Value.ToString.Trim
            ' Both product dates are reset to the current date and time, converted to text, as
            ' defaults for a new entry.
            txtVigenciaInicioRef.Text = Now
            txtVigenciaFinalRef.Text = Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        End Try

    End Sub
    Private Sub DataGridView4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Click
        ' Clicking the product grid unlocks only the final date; the start date stays as loaded.
        txtVigenciaFinalRef.Enabled = True
    End Sub
    Private Sub DataGridView4_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.RowEnter

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' In edit or insert mode the current inputs are kept instead of being overwritten by the
        ' selected row.
        If Acao = "M" Or Acao = "I" Then
            Exit Sub
        End If

        Acao = "A"
        AjustaCamposRef()
        txtVigenciaFinalRef.Enabled = True

        Try
            txtVigenciaInicioRef.Text = DataGridView4.Rows(e.RowIndex).Cells("VigenciaInicioProduto").Value.ToString.Trim
            txtVigenciaFinalRef.Text = DataGridView4.Rows(e.RowIndex).Cells("VigenciaFinalProduto").Value.ToString.Trim
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        End Try

    End Sub
    ''' <summary>
    ''' Checks the product period against the protocol period in the same order as ConsistenciasUF,
    ''' then requires at least one NCM source.
    ''' </summary>
    Private Function ConsistenciasRef() As Boolean

        ConsistenciasRef = False

        If txtProtocoloRef.Text.Trim.Length = 0 Then
            MsgBox("Informe o Código do Protocolo!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaInicioRef.Text) < CDate(txtVigenciaInicioProtocoloRef.Text) Then
            MsgBox("Vigência Informada inferior a Vigência Inicial do Protocolo Selecionado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaFinalRef.Text) > CDate(txtVigenciaFinalProtocoloRef.Text) Then
            MsgBox("Vigência Final Informada Maior a Vigência Final do Protocolo Selecionado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        If CDate(txtVigenciaFinalRef.Text) < CDate(txtVigenciaInicioRef.Text) Then
            MsgBox("Vigência Final inferior a Vigência Inicial !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' Passes when either source has data. For example, an empty NCM box with three rows in
        ' DataGridView2 still passes.
        If (txtNCM.Text.Length > 0 Or DataGridView2.Rows.Count > 0) = False Then
            MsgBox("Nenhum NCM Informado!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        ' Closes DB if a caller left it open; this function itself runs no query.
        If DB.State = ConnectionState.Open Then
            DB.Close()
        End If

        ConsistenciasRef = True

    End Function
    ''' <summary>
    ''' Switches to new-entry mode. After AjustaCamposRef locks the fields, it unlocks both dates
    ''' and the NCM box and clears any previous NCM.
    ''' </summary>
    Private Sub btnNovoRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoRef.Click

        Acao = "N"
        AjustaCamposRef()

        txtVigenciaInicioRef.Enabled = True
        txtVigenciaFinalRef.Enabled = True
        txtNCM.Enabled = True
        txtNCM.Text = ""

    End Sub

End Class
