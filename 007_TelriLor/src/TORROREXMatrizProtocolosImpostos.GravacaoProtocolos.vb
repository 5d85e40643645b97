' Event handlers for a Windows form that maintain protocol records in EFDMatrizProtocolos through
' the shared OleDb connection DB and the shared command cmd, and that list the related UF rows.
' Each database handler opens DB if it is closed, builds its statement in the shared SQL variable,
' and fills "?" placeholders with parameters that OleDb binds by position in the order they are
' added. Its Finally block clears cmd.Parameters and closes DB, so every handler leaves the
' connection closed. The module-level Acao and IncUpd flags pick what the UF grid events and the
' save button do.
Imports System.Data.OleDb
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two passes over the selected rows of DataGridView1. Nothing is deleted unless every
    ''' selected row passes the UF check. For rows that pass, it removes the protocol row and its
    ''' dependent rows in four tables, then reloads the grid.
    ''' </summary>
    Private Sub btnExcluir_Click_1(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click
        Dim Linha As Integer
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Linha Selecionada para Exclusão!", CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM DE ERRO")
            Exit Sub
        End If
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            'Testa se exisyte UF
            For Linha = 0 To DataGridView1.SelectedRows.Count - 1
                cmd.Parameters.Clear()
                SQL = "SELECT 1 FROM EFDMatrizProtocolosUF  WITH(NOLOCK)"
                SQL += " WHERE Protocolo = ?"
                ' VigenciaInicio is placed in the text through Funcoes.SQLDate and is not a
                ' parameter, so each statement binds only two values: Protocolo, then TipoAcordo.
                SQL += " AND   VigenciaInicio  =" & Funcoes.SQLDate(DataGridView1.SelectedRows.Item(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE")
                SQL += " AND   TipoAcordo = ?"
                cmd.Parameters.AddWithValue("Protocolo", DataGridView1.SelectedRows.Item(Linha).Cells("Protocolo").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("TipoAcordo", DataGridView1.SelectedRows.Item(Linha).Cells("TipoAcordo").Value.ToString.Trim)
                cmd.CommandText = sql
                RS = cmd.ExecuteReader
                If RS.Read Then
                    MsgBox("Existem UFs associadas a esse protocolo! Protocolo : " & Funcoes.aspas(DataGridView1.SelectedRows.Item(Linha).Cells("Protocolo").Value.ToString.Trim) & "e Vigencia Inicio : " & Funcoes.SQLDate(DataGridView1.SelectedRows.Item(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE"), MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If
                RS.Close()

            Next

            ' No transaction wraps these statements. If a later statement throws, for example when
            ' CDate cannot parse a cell, the Catch shows the error and rows already deleted stay
            ' deleted.
            For Linha = 0 To DataGridView1.SelectedRows.Count - 1
                cmd.Parameters.Clear()
                SQL = "DELETE FROM EFDMatrizProtocolos"
                SQL += " WHERE Protocolo = ?"
                SQL += " AND   VigenciaInicio  =" & Funcoes.SQLDate(DataGridView1.SelectedRows.Item(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE")
                SQL += " AND   TipoAcordo = ?"
                cmd.Parameters.AddWithValue("Protocolo", DataGridView1.SelectedRows.Item(Linha).Cells("Protocolo").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("TipoAcordo", DataGridView1.SelectedRows.Item(Linha).Cells("TipoAcordo").Value.ToString.Trim)
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
                'PRODUTOS
                cmd.Parameters.Clear()
                ' Products are matched on Protocolo, VigenciaInicio and TipoAcordo, so only rows
                ' of this row's TipoAcordo are removed.
                SQL = "DELETE FROM EFDMatrizProtocolosProdutos"
                SQL += " WHERE Protocolo = ?"
                SQL += " AND   VigenciaInicio  =" & Funcoes.SQLDate(DataGridView1.SelectedRows.Item(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE")
                SQL += " AND   TipoAcordo = ?"
                cmd.Parameters.AddWithValue("Protocolo", DataGridView1.SelectedRows.Item(Linha).Cells("Protocolo").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("TipoAcordo", DataGridView1.SelectedRows.Item(Linha).Cells("TipoAcordo").Value.ToString.Trim)
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
                'UFs
                cmd.Parameters.Clear()
                ' Matched with TipoAcordo too, the same way the check above looked for UF rows
                ' with this row's TipoAcordo.
                SQL = "DELETE FROM EFDMatrizProtocolosUF"
                SQL += " WHERE Protocolo = ?"
                SQL += " AND   VigenciaInicio  =" & Funcoes.SQLDate(DataGridView1.SelectedRows.Item(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE")
                SQL += " AND   TipoAcordo = ?"
                cmd.Parameters.AddWithValue("Protocolo", DataGridView1.SelectedRows.Item(Linha).Cells("Protocolo").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("TipoAcordo", DataGridView1.SelectedRows.Item(Linha).Cells("TipoAcordo").Value.ToString.Trim)
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
                'PRODUTOS das UFs
                cmd.Parameters.Clear()
                ' Matched on Protocolo and VigenciaInicio, so product rows of other start dates
                ' of this protocol stay.
                SQL = "DELETE FROM EFDMatrizProtocolosProdutosUF"
                SQL += " WHERE Protocolo = ?"
                SQL += " AND   VigenciaInicio  = ?"
                cmd.Parameters.AddWithValue("Protocolo", DataGridView1.SelectedRows.Item(Linha).Cells("Protocolo").Value.ToString.Trim)
                ' This is the only statement in the loop that passes VigenciaInicio as a
                ' parameter. CDate parses the cell text, and .Date drops the time part, so a cell
                ' holding a date with a time still matches on the day alone.
                cmd.Parameters.AddWithValue("VigenciaInicio", CDate(DataGridView1.SelectedRows.Item(Linha).Cells("VigenciaInicio").Value.ToString.Trim).Date)
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            Next
            cmd.Parameters.Clear()
            MsgBox("Registro(s) excluído(s) com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            ' Reloads the grids so that deleted rows disappear. This runs only on success; on an
            ' error the grids keep showing the old rows.
            Call btnRefresh_Click_1(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Dispose follows Close, so the form cannot be shown again after this button.
    ''' </summary>
    Private Sub btnSair_Click_1(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Cursor = Cursors.Default
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Runs only when Consistencias returns True. IncUpd chooses the work: "I" inserts one row from
    ''' the text boxes, "A" updates the row and carries the new VigenciaFinal into its product and
    ''' UF rows, and "R" rewrites every row of DataGridView1. Any other value runs no statement, but
    ''' the success message is still shown.
    ''' </summary>
    Private Sub btnSalvar_Click_1(sender As System.Object, e As System.EventArgs) Handles btnSalvar.Click
        Dim Linha As Integer
        If Not Consistencias() Then Exit Sub
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            If IncUpd = "I" Then
                cmd.Parameters.Clear()
                ' The two dates are spliced in as literals, so the four parameters below fill the
                ' four "?" marks in column order: Protocolo, LeiIcmsOpeInterEstProtoc, LinkWeb,
                ' TipoAcordo.
                SQL = "Insert EFDMatrizProtocolos ("
                SQL += "Protocolo,"
                SQL += "VigenciaInicio,"
                SQL += "VigenciaFinal,"
                SQL += "LeiIcmsOpeInterEstProtoc,"
                SQL += "LinkWeb,"
                SQL += "TipoAcordo"
                SQL += ") Values ("
                SQL += "?,"
                SQL += Funcoes.SQLDate(txtVigenciaInicio.Text.Trim, "S", "DATE") & ","
                SQL += Funcoes.SQLDate(txtVigenciaFinal.Text.Trim, "S", "DATE") & ","
                SQL += "?,"
                SQL += "?,"
                SQL += "?"
                SQL += ")"
                cmd.Parameters.AddWithValue("Protocolo", txtProtocolo.Text.Trim)
                cmd.Parameters.AddWithValue("LeiIcmsOpeInterEstProtoc", txtLeiICMSOpeInterEstProtoc.Text.Trim)
                cmd.Parameters.AddWithValue("LinkWeb", txtLinkWeb.Text.Trim)
                cmd.Parameters.AddWithValue("TipoAcordo", cmbTipoAcordo.Text.Trim)
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()

            ElseIf IncUpd = "A" Then 'Alteracao
                cmd.Parameters.Clear()
                ' Three UPDATE statements are sent as one batch on one command, with nine "?"
                ' marks in total. The first statement takes five values (Lei, LinkWeb, the new
                ' TipoAcordo, then Protocolo and TipoAcordo for its WHERE). The second and third
                ' take Protocolo and TipoAcordo each. The suffixes 1 to 3 only tell the parameters
                ' apart, because binding goes by position.
                SQL = " UPDATE EFDMatrizProtocolos SET "
                SQL += " LeiIcmsOpeInterEstProtoc        = ?,"
                SQL += " VigenciaFinal                   =" & Funcoes.SQLDate(txtVigenciaFinal.Text.Trim, "S", "DATE") & ","
                SQL += " LinkWeb                         = ?,"
                SQL += " TipoAcordo                      = ?"
                SQL += " WHERE  Protocolo                = ?"
                SQL += " AND    VigenciaInicio           =" & Funcoes.SQLDate(txtVigenciaInicio.Text.Trim, "S", "DATE")
                SQL += " AND TipoAcordo = ?"
                ' Matches product rows on the same Protocolo, VigenciaInicio and TipoAcordo as the
                ' main row. Those rows get the same end date, VigenciaFinalProduto.
                SQL += " UPDATE EFDMatrizProtocolosProdutos "
                SQL += " SET VigenciaFinalProduto = " & Funcoes.SQLDate(txtVigenciaFinal.Text.Trim, "S", "DATE")
                SQL += " WHERE Protocolo          = ?"
                SQL += " AND VigenciaInicio       = " & Funcoes.SQLDate(txtVigenciaInicio.Text.Trim, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo           = ?"
                ' Does the same for UF rows through VigenciaFinalUF. This value uses the untrimmed
                ' end date text, while the other statements trim it.
                SQL += " UPDATE EFDMatrizProtocolosUF "
                SQL += " SET VigenciaFinalUF = " & Funcoes.SQLDate(txtVigenciaFinal.Text, "S", "SMALLDATETIME")
                SQL += " WHERE Protocolo     = ?"
                SQL += " AND VigenciaInicio  = " & Funcoes.SQLDate(txtVigenciaInicio.Text.Trim, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo      = ?"
                cmd.Parameters.AddWithValue("LeiIcmsOpeInterEstProtoc", txtLeiICMSOpeInterEstProtoc.Text)
                cmd.Parameters.AddWithValue("LinkWeb", txtLinkWeb.Text)
                cmd.Parameters.AddWithValue("TipoAcordo", cmbTipoAcordo.Text)
                cmd.Parameters.AddWithValue("Protocolo", txtProtocolo.Text)
                cmd.Parameters.AddWithValue("TipoAcordo1", cmbTipoAcordo.Text.Trim)
                cmd.Parameters.AddWithValue("Protocolo2", txtProtocolo.Text.Trim)
                cmd.Parameters.AddWithValue("TipoAcordo2", cmbTipoAcordo.Text.Trim)
                cmd.Parameters.AddWithValue("Protocolo3", txtProtocolo.Text.Trim)
                cmd.Parameters.AddWithValue("TipoAcordo3", cmbTipoAcordo.Text.Trim)
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()

            ElseIf IncUpd = "R" Then

                'RENOVAR
                For Linha = 0 To DataGridView1.RowCount - 1
                    ' For each grid row, the matching record is deleted, then inserted again from
                    ' the grid cells. A grid of 3 rows therefore runs 3 deletes and 3 inserts.
                    ' This delete puts its values into the text through Funcoes.aspas, so it
                    ' clears cmd.Parameters and uses none.
                    SQL = " DELETE FROM EFDMatrizProtocolos"
                    SQL += " WHERE Protocolo =" & Funcoes.aspas(DataGridView1.Rows(Linha).Cells("Protocolo").Value.ToString.Trim)
                    SQL += " AND VigenciaInicio =" & Funcoes.SQLDate(DataGridView1.Rows(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "SMALLDATETIME")
                    SQL += " AND TipoAcordo =" & Funcoes.aspas(DataGridView1.Rows(Linha).Cells("TipoAcordo").Value.ToString.Trim)
                    cmd.Parameters.Clear()
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                    SQL = "Insert EFDMatrizProtocolos ("
                    SQL += "Protocolo,"
                    SQL += "VigenciaInicio,"
                    SQL += "VigenciaFinal,"
                    SQL += "LeiIcmsOpeInterEstProtoc,"
                    SQL += "LinkWeb,"
                    SQL += "TipoAcordo"
                    SQL += ") Values ("
                    SQL += "?,"
                    SQL += Funcoes.SQLDate(DataGridView1.Rows(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "SMALLDATETIME") & ","
                    SQL += Funcoes.SQLDate(DataGridView1.Rows(Linha).Cells("VigenciaFinal").Value.ToString.Trim, "S", "SMALLDATETIME") & ","
                    SQL += "?,"
                    SQL += "?,"
                    SQL += "?"
                    SQL += ")"
                    ' A cell whose Value is Nothing throws here on .ToString. The Catch then
                    ' reports the error, and the rows done before it keep their changes.
                    cmd.Parameters.AddWithValue("Protocolo", DataGridView1.Rows(Linha).Cells("Protocolo").Value.ToString.Trim)
                    cmd.Parameters.AddWithValue("LeiIcmsOpeInterEstProtoc", DataGridView1.Rows(Linha).Cells("LeiIcmsOpeInterEstProtoc").Value.ToString.Trim)
                    cmd.Parameters.AddWithValue("LinkWeb", DataGridView1.Rows(Linha).Cells("LinkWeb").Value.ToString.Trim)
                    cmd.Parameters.AddWithValue("TipoAcordo", DataGridView1.Rows(Linha).Cells("TipoAcordo").Value.ToString.Trim)
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()

                Next
            End If
            cmd.Parameters.Clear()

            MsgBox("Operação realizada com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            Call btnRefresh_Click_1(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Sub skips limpaCampos and the second refresh, but Finally still closes DB.
            ' After an error the form keeps what the user typed.
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' Reached only after success. The fields are cleared, then the grid is refreshed a second
        ' time with no sender or event args.
        limpaCampos()
        btnRefresh_Click_1(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Loads two result sets from one batched command. The matching protocols fill dtgProtocolos
    ''' and their UF rows fill DataGridView3. The search text is then copied to the other search
    ''' boxes.
    ''' </summary>
    Private Sub btnRefreshUF_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshUF.Click

        ' Clearing the columns lets DataGridView3 build them again from the new DataView.
        DataGridView3.Columns.Clear()

        Acao = "A"

        Dim DS As New DataSet
        Dim DA As New OleDbDataAdapter
        Dim DV As DataView
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "SELECT Protocolo,"
            SQL += " VigenciaInicio,"
            SQL += " VigenciaFinal,"
            SQL += " TipoAcordo"
            SQL += " FROM EFDMatrizProtocolos WITH (NOLOCK)"
            ' The test uses the untrimmed length, but the value is trimmed. A search box holding
            ' only spaces becomes "%%" and matches every protocol.
            If Me.txtPesquisarProtocoloUF.Text.Length > 0 Then
                SQL += " WHERE Protocolo LIKE ?"
                cmd.Parameters.AddWithValue("Protocolo1", "%" & Me.txtPesquisarProtocoloUF.Text.Trim & "%")
            End If
            SQL += " ORDER BY Protocolo,VigenciaInicio"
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
                ' The same filter value is added a second time because the second SELECT has its
                ' own "?" mark. Positional binding needs one parameter per mark.
                cmd.Parameters.AddWithValue("Protocolo2", "%" & Me.txtPesquisarProtocoloUF.Text.Trim & "%")
            End If
            SQL += " ORDER BY Protocolo,VigenciaInicio"
            cmd.CommandText = SQL
            DA.SelectCommand = cmd
            ' Fill names the two result sets "Table" and "Table1" in the order they are returned,
            ' which is why the lookups below use those names.
            DA.Fill(DS)
            Dim DV1 As New DataView(DS.Tables("Table"))
            dtgProtocolos.DataSource = DV1
            DV = New DataView(DS.Tables("Table1"))
            DataGridView3.DataSource = DV

            Call FormataDataGridViewUF(dtgProtocolos)
            Call FormataDataGridViewUF(DataGridView3)

            ' FormataDataGridViewUF has already turned off AllowUserToAddRows, so Rows.Count holds
            ' no blank new-row entry.
            Me.lblContUF.Text = "Qtde Registros : " & CType(DataGridView3.Rows.Count, String)

            ' Only a search text exactly 8 characters long copies the first matching protocol into
            ' the UF header fields. A shorter or longer text leaves them as they are.
            If Me.txtPesquisarProtocoloUF.Text.Length = 8 Then
                If dtgProtocolos.RowCount > 0 Then
                    Me.txtProtocoloUF.Text = dtgProtocolos.Rows(0).Cells("Protocolo").Value.ToString.Trim
                    Me.txtVigenciaInicioProtocoloUF.Text = dtgProtocolos.Rows(0).Cells("VigenciaInicio").Value.ToString.Trim
                    Me.txtVigenciaFinalProtocoloUF.Text = dtgProtocolos.Rows(0).Cells("VigenciaFinal").Value.ToString.Trim
                    Me.cmbTipoAcordoUF.Text = dtgProtocolos.Rows(0).Cells("TipoAcordo").Value.ToString.Trim
                End If
            End If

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
    ''' <summary>
    ''' Copies the entered UF row into the edit controls. While Acao is "M" or "I" it returns at
    ''' once, so moving in the grid does not overwrite an edit. Any other value, "N" included, is
    ''' reset to "A", and AjustaCamposUF disables the fields again.
    ''' </summary>
    Private Sub DataGridView3_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.RowEnter
        If e.RowIndex < 0 Then Exit Sub
        If Acao = "M" Or Acao = "I" Then Exit Sub
        Acao = "A"
        Call AjustaCamposUF()

        txtVigenciaFinalUF.Enabled = True
        Try
            ' FindString does a case-insensitive prefix match and returns -1 when nothing matches.
            ' A value missing from the combo list therefore sets SelectedIndex to -1 and leaves
            ' the combo with no selection.
            cmbUFOrigem.SelectedIndex = cmbUFOrigem.FindString(DataGridView3.Rows(e.RowIndex).Cells("UFOrigem").Value.ToString.Trim)
            cmbUFDestino.SelectedIndex = cmbUFDestino.FindString(DataGridView3.Rows(e.RowIndex).Cells("UFDestino").Value.ToString.Trim)
            txtVigenciaInicioUF.Text = DataGridView3.Rows(e.RowIndex).Cells("VigenciaInicioUF").Value.ToString.Trim
            txtVigenciaFinalUF.Text = DataGridView3.Rows(e.RowIndex).Cells("VigenciaFinalUF").Value.ToString.Trim
            ' Only the exact text "S" checks a box. An empty or null cell, or any other text,
            ' unchecks it, which overrides the checked defaults set by AjustaCamposUF.
            If DataGridView3.Rows(e.RowIndex).Cells("ind").Value.ToString.Trim = "S" Then
                chkInd.Checked = True
            Else
                chkInd.Checked = False
            End If
            If DataGridView3.Rows(e.RowIndex).Cells("Atc").Value.ToString.Trim = "S" Then
                chkAtc.Checked = True
            Else
                chkAtc.Checked = False
            End If
            If DataGridView3.Rows(e.RowIndex).Cells("Var").Value.ToString.Trim = "S" Then
                chkVar.Checked = True
            Else
                chkVar.Checked = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM DE ERRO")
            Exit Try
        End Try
    End Sub
    ''' <summary>
    ''' Applies the shared look to both UF grids: every column sizes to its shown cells except the
    ''' last, which fills the rest of the width. Both grids are read-only, select full rows and have
    ''' alternating row colors.
    ''' </summary>
    Private Sub FormataDataGridViewUF(ByRef dgv As DataGridView)
        For colIndex As Integer = 0 To dgv.ColumnCount - 1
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
        ' The grid is picked by its Name string, so renaming DataGridView3 in the designer would
        ' quietly turn off multi-row selection for it.
        If dgv.Name = "DataGridView3" Then
            dgv.MultiSelect = True
        Else
            dgv.MultiSelect = False
        End If
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    ''' <summary>
    ''' Marks a new UF entry with Acao "N" and enables the date, UF and multiple-UF controls.
    ''' cmbTipoAcordoUF stays disabled after AjustaCamposUF.
    ''' </summary>
    Private Sub btnNovoUF_Click(sender As System.Object, e As System.EventArgs) Handles btnNovoUF.Click
        Acao = "N"
        Call AjustaCamposUF()

        txtVigenciaInicioUF.Enabled = True
        txtVigenciaFinalUF.Enabled = True
        cmbUFOrigem.Enabled = True
        cmbUFDestino.Enabled = True
        btnMultiplosUF.Enabled = True

    End Sub

    ''' <summary>
    ''' Resets the UF edit area: all three checkboxes become checked and every input control is
    ''' disabled. Each caller then enables only what its mode allows.
    ''' </summary>
    Private Sub AjustaCamposUF()
        chkAtc.Checked = True
        chkVar.Checked = True
        chkInd.Checked = True
        txtVigenciaInicioUF.Enabled = False
        txtVigenciaFinalUF.Enabled = False
        cmbUFOrigem.Enabled = False
        cmbUFDestino.Enabled = False
        cmbTipoAcordoUF.Enabled = False
    End Sub

    ''' <summary>
    ''' Same closing steps as btnSair. The form is disposed right after it closes.
    ''' </summary>
    Private Sub btnSairUF_Click(sender As System.Object, e As System.EventArgs) Handles btnSairUF.Click
        Me.Cursor = Cursors.Default
        Me.Close()
        Me.Dispose()

    End Sub

End Class
