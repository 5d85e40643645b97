' Added to bring the form into the build: these methods, which the other pieces of this class call,
' stand only in the earlier version of the screen (TORROREXMatrizProtocolosImpostos); copied from it.
Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the protocol list and its UF entries, both filtered by the UF search text.
    ''' </summary>
    Private Sub btnRefreshUF_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshUF.Click

        DataGridView3.Columns.Clear()

        ' RowEnter skips only when Acao is "M" or "I"; setting "A" lets entering a row of the
        ' refreshed grid load it into the UF fields.
        Acao = "A"

        Dim DS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter
        Dim DV As DataView
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "SELECT Protocolo,"
            SQL += " VigenciaInicio,"
            SQL += " VigenciaFinal,"
            SQL += " TipoAcordo"
            SQL += " FROM EFDMatrizProtocolos WITH (NOLOCK)"
            ' The test uses the untrimmed length while the value is trimmed, so text of only
            ' spaces becomes "%%" and matches every non-null Protocolo; "12" becomes "%12%".
            If Me.txtPesquisarProtocoloUF.Text.Length > 0 Then
                SQL += " WHERE Protocolo LIKE ?"
                cmd.Parameters.AddWithValue("Protocolo1", "%" & Me.txtPesquisarProtocoloUF.Text.Trim & "%")
            End If
            SQL += " ORDER BY Protocolo,VigenciaInicio"
            ' Second SELECT in the same batch, with its own LIKE parameter holding the same value;
            ' DA.Fill names the results "Table" and "Table1" in this order, which the DataViews
            ' below rely on.
            SQL += " SELECT  Protocolo,"
            SQL += " VigenciaInicio,"
            SQL += " UFOrigem,"
            SQL += " UFDestino,"
            SQL += " VigenciaInicioUF,"
            SQL += " VigenciaFinalUF,"
            SQL += " Ind,"
            SQL += " Atc,"
            SQL += " Var,"
            SQL += " TipoAcordo"
            SQL += " FROM EFDMatrizProtocolosUF WITH (NOLOCK)"
            If Me.txtPesquisarProtocoloUF.Text.Length > 0 Then
                SQL += " WHERE Protocolo LIKE ?"
                cmd.Parameters.AddWithValue("Protocolo2", "%" & Me.txtPesquisarProtocoloUF.Text.Trim & "%")
            End If
            SQL += " ORDER BY Protocolo,VigenciaInicio"
            cmd.CommandText = SQL
            DA.SelectCommand = cmd
            DA.Fill(DS)
            Dim DV1 As New DataView(DS.Tables("Table"))
            dtgProtocolos.DataSource = DV1
            DV = New DataView(DS.Tables("Table1"))
            DataGridView3.DataSource = DV

            Call FormataDataGridViewUF(dtgProtocolos)
            Call FormataDataGridViewUF(DataGridView3)

            ' Counted after FormataDataGridViewUF has turned off AllowUserToAddRows, so no blank
            ' new-row line is included.
            Me.lblContUF.Text = "Qtde Registros : " & CType(DataGridView3.Rows.Count, String)

            ' Only a search text of exactly 8 characters, counted untrimmed, copies the first
            ' listed protocol (lowest Protocolo, then VigenciaInicio) into the UF header fields.
            If Me.txtPesquisarProtocoloUF.Text.Length = 8 Then
                If dtgProtocolos.RowCount > 0 Then
                    Me.txtProtocoloUF.Text = dtgProtocolos.Rows(0).Cells("Protocolo").Value.ToString.Trim
                    Me.txtVigenciaInicioProtocoloUF.Text = dtgProtocolos.Rows(0).Cells("VigenciaInicio").Value.ToString.Trim
                    Me.txtVigenciaFinalProtocoloUF.Text = dtgProtocolos.Rows(0).Cells("VigenciaFinal").Value.ToString.Trim
                    Me.cmbTipoAcordoUF.Text = dtgProtocolos.Rows(0).Cells("TipoAcordo").Value.ToString.Trim
                End If
            End If

            ' Copies the UF search text into the search boxes of the other views.
            Me.txtPesquisaProtocoloRef.Text = Me.txtPesquisarProtocoloUF.Text
            Me.txtPesquisaProtocoloAss.Text = Me.txtPesquisarProtocoloUF.Text
            Me.txtPesquisarProtocolo.Text = Me.txtPesquisarProtocoloUF.Text
            Me.txtProtocoloExp.Text = Me.txtPesquisarProtocoloUF.Text

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        Dim i As Integer

        For i = 0 To dgv.ColumnCount - 1
            If (i = dgv.ColumnCount - 1) Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next i

        ' Null cells show as blank instead of the grid's default null text.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False

        Dim stlAlternate As New DataGridViewCellStyle()
        stlAlternate.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = stlAlternate

        ' Only the grid with this exact name allows selecting several rows, so renaming that
        ' control changes its behavior.
        If dgv.Name = "DataGridView4" Then
            dgv.MultiSelect = True
        Else
            dgv.MultiSelect = False
        End If

        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    Private Sub btnRefresh_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The old columns are removed so the grid builds them again from the new result set.
        DataGridView1.Columns.Clear()

        Dim DS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' The form shares one command, so old parameters must be cleared first. OLE DB binds
            ' "?" markers by position, and the "@Protocolo" name is not used for matching. The
            ' order of the added values must follow the order of the markers.
            cmd.Parameters.Clear()
            SQL = "Select  Protocolo,"
            SQL = SQL & " VigenciaInicio,"
            SQL = SQL & " VigenciaFinal,"
            SQL = SQL & " LeiIcmsOpeInterEstProtoc,"
            SQL = SQL & " LinkWeb,"
            SQL = SQL & " TipoAcordo"
            ' The NOLOCK hint lets the read skip waiting on locks, so it may return uncommitted
            ' rows.
            SQL = SQL & " From EFDMatrizProtocolos with (nolock)"

            ' An empty search lists every agreement. The length test uses the untrimmed text, so a
            ' search of only spaces becomes "%%" and also matches everything.
            If txtPesquisarProtocolo.Text.Length > 0 Then
                SQL = SQL & " Where Protocolo like ?"
                cmd.Parameters.AddWithValue("@Protocolo", "%" & txtPesquisarProtocolo.Text.Trim & "%")
            End If

            SQL = SQL & " Order by Protocolo,VigenciaInicio,VigenciaFinal"

            cmd.CommandText = SQL

            DA.SelectCommand = cmd

            DA.Fill(DS, "Tabela")

            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"
            ' Formatting turns off the user's new-row placeholder before the count below, so the
            ' count shows only data rows.
            FormataDataGridView(DataGridView1)

            lblContProtocolos.Text = "Qtde Registros : " & DataGridView1.Rows.Count
        Catch oExc As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & oExc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' The Finally block still closes the connection. On error, clearing the fields and
            ' copying the search text to the other tabs are skipped.
            Exit Sub
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        limpaCampos()

        ' The search text is copied to the search boxes of the other tabs so they start on the
        ' same code.
        txtPesquisaProtocoloRef.Text = txtPesquisarProtocolo.Text
        txtPesquisaProtocoloAss.Text = txtPesquisarProtocolo.Text
        txtPesquisarProtocoloUF.Text = txtPesquisarProtocolo.Text
        txtProtocoloExp.Text = txtPesquisarProtocolo.Text

        ' Eight characters is the full length of a code in the checked layout, so a complete code
        ' loads the first matching row into the fields. The LIKE search can match several rows,
        ' and the first one in code and date order wins.
        If txtPesquisarProtocolo.Text.Length = 8 Then
            If DataGridView1.RowCount > 0 Then
                txtProtocolo.Text = DataGridView1.Rows(0).Cells("Protocolo").Value.ToString.Trim
                ' This is the same order as in row selection. The date comes first so the stored
                ' link loaded after it is the one that stays.
                txtVigenciaInicio.Text = DataGridView1.Rows(0).Cells("VigenciaInicio").Value.ToString.Trim
                txtVigenciaFinal.Text = DataGridView1.Rows(0).Cells("VigenciaFinal").Value.ToString.Trim
                txtLeiICMSOpeInterEstProtoc.Text = DataGridView1.Rows(0).Cells("LeiIcmsOpeInterEstProtoc").Value.ToString.Trim
                txtLinkWeb.Text = DataGridView1.Rows(0).Cells("LinkWeb").Value.ToString.Trim
                cmbTipoAcordo.Text = DataGridView1.Rows(0).Cells("TipoAcordo").Value.ToString.Trim
            End If
        End If
    End Sub

    Private Sub limpaCampos()
        txtProtocolo.Text = ""
        txtLeiICMSOpeInterEstProtoc.Text = ""
        txtLinkWeb.Text = ""
        ' Setting the start date after the link is cleared can fire the link rebuild, which leaves
        ' a link built from the empty code. Assigning Now() to Text goes through a string and is
        ' parsed back in the current culture.
        txtVigenciaInicio.Text = Now()
        ' The default final date is a day-first string, so it parses as intended only under a
        ' culture that reads day before month.
        txtVigenciaFinal.Text = "31/12/2050"

        txtProtocolo.Enabled = False
        txtVigenciaInicio.Enabled = False
    End Sub

    Private Sub btnRefreshExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshExp.Click

        DataGridView5.Columns.Clear()

        SQL = " SELECT "
        SQL &= " Protocolo,"
        SQL &= " VigenciaInicio,"
        SQL &= " UFOrigem,"
        SQL &= " UFDestino,"
        SQL &= " VigenciaInicioUF,"
        SQL &= " Produto,"
        SQL &= " TipoAcordo,"
        SQL &= " VigenciaInicioProduto,"
        SQL &= " VigenciaFinalProduto,"
        SQL &= " SaidaCST0InterEst,"
        SQL &= " SaidaCST0InterEst_cBenef,"
        SQL &= " IVAOpeIntInterEsp,"
        SQL &= " IVAReduzidoOpeIntInterEst,"
        SQL &= " IVAAjustadoInterEst,"
        SQL &= " IVAReduzidoAjustadoInterEst,"
        SQL &= " IVAAjustadoImpInterEst,"
        SQL &= " IVAReduzidoImpInterEst,"
        SQL &= " IVAAjustado7InterEst,"
        SQL &= " IVAReduzidoAjustado7InterEst,"
        SQL &= " SaidaCST2InterEst,"
        SQL &= " SaidaCST2InterEst_cBenef,"
        SQL &= " IVAOpeIntAtcInterEst,"
        SQL &= " IVAReduzidoAtcInterEst,"
        SQL &= " IVAAjustadoAtcInterEst,"
        SQL &= " IVAReduzidoAjustadoAtcInterEst,"
        SQL &= " IVAAjustadoImpAtcInterEst,"
        SQL &= " IVAReduzidoImpAtcInterEst,"
        SQL &= " IVAAjustadoAtc7InterEst,"
        SQL &= " IVAReduzidoAjustadoAtc7InterEst,"
        SQL &= " SaidaCSTInterEst,"
        SQL &= " SaidaCSTInterEst_cBenef,"
        SQL &= " IVAOpeIntVarInterEst,"
        SQL &= " IVAReduzidoVarInterEst,"
        SQL &= " IVAAjustadoVarInterEst,"
        SQL &= " IVAReduzidoAjustadoVarInterEst,"
        SQL &= " IVAAjustadoImpVarInterEst,"
        SQL &= " IVAReduzidoImpVarInterEst,"
        SQL &= " IVAAjustadoVar7InterEst,"
        SQL &= " IVAReduzidoAjustadoVar7InterEst"
        SQL &= " FROM EFDMatrizProtocolosProdutosUF with (nolock)"
        ' Doubling single quotes keeps the text inside the LIKE literal. An empty box gives '%%',
        ' which matches every row whose Protocolo is not null.
        SQL &= " WHERE Protocolo like '%" & txtProtocoloExp.Text.Replace("'", "''") & "%'"

        ' An empty combo adds no state filter, so that side is left open.
        If cmbPesqUFOrigemImp.Text.Length > 0 Then
            SQL += " AND UFOrigem =" & Funcoes.aspas(cmbPesqUFOrigemImp.Text)
        End If
        If cmbPesqUFDestinoImp.Text.Length > 0 Then
            SQL += " AND UFDestino =" & Funcoes.aspas(cmbPesqUFDestinoImp.Text)
        End If

        SQL += " ORDER BY Protocolo ,VigenciaInicio, Produto"

        Dim ds_Retorno As New DataSet
        Dim da_Retorno As New OleDb.OleDbDataAdapter

        ' A timeout of 0 makes the query wait without limit instead of failing after the default
        ' period.
        cmd.CommandTimeout = 0
        cmd.CommandText = SQL

        da_Retorno.SelectCommand = cmd

        ds_Retorno.Tables.Clear()
        ' With no table name given, Fill names the first result table "Table", which the DataView
        ' below looks up.
        da_Retorno.Fill(ds_Retorno)

        Dim dv As New DataView(ds_Retorno.Tables("Table"))

        DataGridView5.DataSource = dv
        DataGridView5.AllowUserToResizeColumns = True

        ' Header texts can only be set after binding, because the columns are generated from the
        ' DataSource.
        For i As Integer = 0 To DataGridView5.Columns.Count - 1
            DataGridView5.Columns(i).HeaderText = DicionarioColunasGridProtocolos(DataGridView5.Columns(i).Name, "")
        Next

        ' The other search boxes take the same agreement text as this query.
        txtPesquisaProtocoloRef.Text = txtProtocoloExp.Text
        txtPesquisarProtocolo.Text = txtProtocoloExp.Text
        txtPesquisarProtocoloUF.Text = txtProtocoloExp.Text
        txtPesquisaProtocoloAss.Text = txtProtocoloExp.Text

        FormataDataGridViewAss(DataGridView5)
        AtivarColunasGrid(DataGridView5)
        lblContImport.Text = "Qtde Registros : " & DataGridView5.Rows.Count
        ' Acao records which path last filled the grid: "I" after this query, "M" after a
        ' spreadsheet load.
        Acao = "I"

    End Sub

    Private Sub btnRefreshAss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAss.Click
        Dim DS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter

        dtgProtocolosAss.Columns.Clear()
        dtgProtocolosAss.DataSource = Nothing
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = " SELECT Protocolo,"
            SQL &= " VigenciaInicio,"
            SQL &= " VigenciaFinal,"
            SQL &= " TipoAcordo"
            SQL &= " FROM EFDMatrizProtocolos WITH (NOLOCK)"
            If Me.txtPesquisaProtocoloAss.Text.Length > 0 Then
                SQL &= " WHERE Protocolo LIKE ?"
                cmd.Parameters.AddWithValue("@Protocolo", "%" & Me.txtPesquisaProtocoloAss.Text.Trim & "%")
            End If
            SQL &= " ORDER BY Protocolo, VigenciaInicio"
            cmd.CommandText = SQL
            DA.SelectCommand = cmd
            DA.Fill(DS)
            dtgProtocolosAss.DataSource = New DataView(DS.Tables("Table"))
            Call FormataDataGridViewAss(dtgProtocolosAss)
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub FormataDataGridViewAss(ByRef dgv As DataGridView)
        For colIndex As Integer = 0 To dgv.ColumnCount - 1
            dgv.Columns(colIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False
        Dim dgvStyle As New DataGridViewCellStyle()
        dgvStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = dgvStyle
        ' The association is saved for every selected product with every selected UF pair.
        dgv.MultiSelect = (dgv.Name = "dtgProtocolosProdutos" Or dgv.Name = "dtgProtocolosUF")
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    Private Sub FormataDataGridViewUF(ByRef dgv As DataGridView)
        For colIndex As Integer = 0 To dgv.ColumnCount - 1
            ' The last column takes the remaining width; the others size to their visible cells.
            If colIndex = dgv.ColumnCount - 1 Then
                dgv.Columns(colIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(colIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False
        Dim dgvStyle As New DataGridViewCellStyle()
        dgvStyle.BackColor = Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        dgv.AlternatingRowsDefaultCellStyle = dgvStyle
        ' Chosen by control name, so renaming DataGridView3 would turn multi-row selection off for
        ' it.
        If dgv.Name = "DataGridView3" Then
            dgv.MultiSelect = True
        Else
            dgv.MultiSelect = False
        End If
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub
End Class
