' Lists and filters tax scenarios from the EFDMatrizCenarios table in a Windows form and shows
' them in a read-only grid. Load sets the initial button and panel state, then fills the filter
' list boxes while the shared DB connection is open. btnRefresh either looks up one scenario by
' its ID and copies that row's values back into the filter lists, or builds a WHERE clause from
' the selected filters. Both paths run on the shared cmd object with positional OLE DB parameters
' and then pass the grid to FormataDataGridView. Every database step opens DB if it is closed and
' closes it again in a Finally block.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports Microsoft.Office.Interop.Excel
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form

    Private Sub EFDMatrizCenarios_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The command is bound once to the form-level connection. Every later query reuses cmd and
        ' only changes its text and parameters.
        DB.ConnectionString = Diversos.ConnectionStringDB2
        cmd.Connection = DB

        btnRefresh.Enabled = True
        btnNovo.Enabled = True
        btnEditar.Enabled = True
        btnSalvar.Enabled = False
        btnExcluir.Enabled = True
        btnExportExcel.Enabled = True
        btnUploadExcel.Enabled = True
        btnaddcombo.Enabled = False
        btnRegras.Enabled = False
        BloqueiaEdicaoCenarios()

        ' ToUpper makes the login check case-insensitive, so the test button appears only for that
        ' one account name.
        If My.Settings.UsuarioLogin.ToUpper = "DEVTESTE" Then
            btnTestes.Visible = True
        Else
            btnTestes.Visible = False
        End If

        ' FormataDataGridView hides GroupBoxFiltro, GroupBoxNovo and GroupBoxResultado when it is
        ' given dtgCenario. The visibility settings below must therefore come after this call, or
        ' the filter panel would stay hidden.
        FormataDataGridView(dtgCenario)

        GroupBoxFiltro.Visible = True
        GroupBoxNovo.Visible = False
        GroupBoxResultado.Visible = False
        GroupAddCombo.Visible = False
        GroupBoxSelecao.Visible = False

        chkRegras.Checked = True
        chkOpInternas.Checked = False
        chkOpInterEst.Checked = False

        Try
            ' The Carrega/Carregar loaders run inside this open/close pair. The Finally block
            ' closes the connection even when one of them throws.
            If DB.State = ConnectionState.Closed Then DB.Open()

            Call CarregarLabelOperacao()
            Call CarregarLabelUF()
            Call CarregaRegEsp()
            Call CarregaAtivEmit()
            Call CarregaDestinacao()
            Call CarregaAtivDest()

            ' Each yes/no list gets the same "S-SIM" and "N-NÃO" items. btnRefresh sends only the
            ' first character ("S" or "N") to the database, and it matches the row's flag against
            ' these exact strings when it fills the lists from a found row.
            LBEmitSN.Items.Add("S-SIM")
            LBEmitSN.Items.Add("N-NÃO")
            CBEmitSN.Items.Add("S-SIM")
            CBEmitSN.Items.Add("N-NÃO")
            LBDestSN.Items.Add("S-SIM")
            LBDestSN.Items.Add("N-NÃO")
            CBDestSN.Items.Add("S-SIM")
            CBDestSN.Items.Add("N-NÃO")
            LBProdImp.Items.Add("S-SIM")
            LBProdImp.Items.Add("N-NÃO")
            CBProdImp.Items.Add("S-SIM")
            CBProdImp.Items.Add("N-NÃO")
            LBTrib4.Items.Add("S-SIM")
            LBTrib4.Items.Add("N-NÃO")
            CBTrib4.Items.Add("S-SIM")
            CBTrib4.Items.Add("N-NÃO")

            ' MultiSimple toggles an item with each click. MultiExtended lets the UF lists take
            ' Shift/Ctrl ranges. Each selected item becomes one OR term in btnRefresh.
            LBOperacao.SelectionMode = SelectionMode.MultiSimple
            LBUFDest.SelectionMode = SelectionMode.MultiExtended
            LBUFEmit.SelectionMode = SelectionMode.MultiExtended
            LBRegimeEspEmit.SelectionMode = SelectionMode.MultiSimple
            LBDestinacao.SelectionMode = SelectionMode.MultiSimple
            LBAtivDest.SelectionMode = SelectionMode.MultiSimple
            LBProdImp.SelectionMode = SelectionMode.MultiSimple
            LBTrib4.SelectionMode = SelectionMode.MultiSimple

        Catch ex As OleDbException
            ' 16 is the critical-icon MsgBox style. The validation messages in btnRefresh use 64,
            ' the information icon.
            MsgBox("Erro No Banco de Dados: " & ex.Message, 16 + 0, "MENSAGEM DE ERRO")
        Catch Exc As Exception
            MsgBox(Exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = System.Data.ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        Dim i As Integer

        ' The grid columns are removed before rebinding, so columns from an earlier result don't
        ' stay in the grid.
        dtgCenario.Columns.Clear()
        txtReferencial.Text = ""

        ' A typed scenario ID skips all the selection checks, because that lookup ignores the
        ' filter lists.
        If txtPesquisaCenario.Text.Trim.Length = 0 Then
            If LBAtivEmit.SelectedItem Is Nothing Then
                MsgBox("Favor Selecionar a Atividade do Emitente.", 64 + 0, "MENSAGEM")
                Exit Sub
            End If

            If LBRegimeEspEmit.SelectedItem Is Nothing Then
                MsgBox("Favor Selecionar Regime Especial do Emitente.", 64 + 0, "MENSAGEM")
                Exit Sub
            End If

            If LBOperacao.SelectedItem Is Nothing Then
                MsgBox("Favor Selecionar a Operação.", 64 + 0, "MENSAGEM")
                Exit Sub
            End If

            ' The UF lists are required only when neither the "internal" nor the "interstate" box
            ' is checked. Those boxes replace the UF filters with a comparison between the two UF
            ' columns.
            If chkOpInternas.Checked = False And chkOpInterEst.Checked = False Then
                If LBUFEmit.SelectedItem Is Nothing Then
                    MsgBox("Favor Selecionar pelo menos uma UF do Emitente.", 64 + 0, "MENSAGEM")
                    Exit Sub
                End If

                If LBUFDest.SelectedItem Is Nothing Then
                    MsgBox("Favor Selecionar pelo menos uma UF do Destinatário.", 64 + 0, "MENSAGEM")
                    Exit Sub
                End If
            End If
        End If

        ' A new DataSet is created on each refresh, so Fill doesn't append rows to an earlier
        ' result.
        Dim ds As New DataSet
        Dim Adapter As New OleDbDataAdapter

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Clearing the parameters first matters because OLE DB matches them to the "?" markers
            ' by position only. Any parameter left over would shift every value.
            cmd.Parameters.Clear()

            SQL = "Select c.IDCenario,"
            SQL += " c.Operacao,"
            SQL += " o.Descricao,"
            SQL += " c.EmitUF,"

            If txtPesquisaCenario.Text.Trim.Length > 0 Then
                SQL += " c.EmitRegEsp,"

            Else
                SQL += " c.EmitRegEsp,"
            End If

            SQL += " c.EmitAtiv,"
            SQL += " ae.Descricao,"
            SQL += " c.EmitSNAC,"
            SQL += " c.Destinacao,"
            SQL += " d.Descricao,"
            SQL += " c.DestUF,"
            SQL += " c.DestAtiv,"
            SQL += " ad.Descricao,"
            SQL += " c.DestSNAC,"
            SQL += " c.DestRegEsp,"
            SQL += " c.ProdutoImp,"
            SQL += " c.Trib4Perc,"
            SQL += " c.CFOP,"
            SQL += " c.IDFormulaICMS,"
            SQL += " c.pICMS,"
            SQL += " c.pRedBC,"
            SQL += " c.pFCP,"
            SQL += " c.pMVAST,"
            SQL += " c.pICMSST,"
            SQL += " c.pRedBCST,"
            SQL += " c.pFCPST,"
            SQL += " c.CST,"
            SQL += " c.pRedBCEfetiva,"
            SQL += " c.pAliqICMSEfetiva,"
            SQL += " c.ConsultarProtocolo,"
            SQL += " c.VigenciaAlteracao,"
            SQL += " c.pICMSUFDest"
            ' The four joins each return a column named Descricao. When the adapter fills the
            ' DataSet it renames the duplicates to Descricao (operation), Descricao1 (emitter
            ' activity), Descricao2 (destination) and Descricao3 (recipient activity), in select
            ' order. The code below reads them by those names.
            SQL += " FROM EFDMatrizCenarios c (NOLOCK)"
            SQL += " INNER JOIN EFDMatrizCenarioOperacoes o (NOLOCK) ON ( c.Operacao = o.Operacao )"
            SQL += " INNER JOIN EFDMatrizCenarioDestinacao d (NOLOCK) ON ( c.Destinacao = d.destinacao )"
            SQL += " INNER JOIN EFDMatrizCenarioNatEmissor ae (NOLOCK) ON ( c.EmitAtiv = ae.EmitAtiv )"
            SQL += " INNER JOIN EFDMatrizCenarioNatDestinatario ad (NOLOCK) ON ( c.DestAtiv = ad.DestAtiv )"

            If txtPesquisaCenario.Text.Trim.Length > 0 Then
                ' The ID path fills the grid and then ends with Exit Sub. The column hiding and
                ' freezing at the end of the Try block don't run for it, but the Finally block
                ' still closes the connection and clears the parameters.
                SQL += " WHERE c.IDCenario = ?"
                cmd.Parameters.AddWithValue("@IDCenario", txtPesquisaCenario.Text.Trim)
                cmd.CommandText = SQL
                Adapter.SelectCommand = cmd
                Adapter.Fill(ds, "Tabela")
                dtgCenario.DataSource = ds
                dtgCenario.DataMember = "Tabela"
                FormataDataGridView(dtgCenario)
                ' AllowUserToAddRows is switched off in FormataDataGridView, so Rows.Count is the
                ' number of rows returned.
                lblqtderegistros.Text = "Qtde Registros : " & CType(dtgCenario.Rows.Count, String)

                btnRefresh.Enabled = True
                btnNovo.Enabled = True
                btnEditar.Enabled = True
                btnSalvar.Enabled = False
                btnExcluir.Enabled = True
                btnExportExcel.Enabled = True
                btnUploadExcel.Enabled = True
                btnaddcombo.Enabled = False
                btnRegras.Enabled = False
                BloqueiaEdicaoCenarios()

                'Exibir filtros conforme cenarios

                LBOperacao.ClearSelected()
                LBUFEmit.ClearSelected()
                LBAtivEmit.ClearSelected()
                LBEmitSN.ClearSelected()
                LBUFDest.ClearSelected()
                LBAtivDest.ClearSelected()
                LBDestSN.ClearSelected()
                LBDestinacao.ClearSelected()
                LBProdImp.ClearSelected()
                LBTrib4.ClearSelected()

                ' The list items use "code-description" text, so the selection is rebuilt from the
                ' code column and its renamed description column. If no row matched, Rows.Item(0)
                ' throws and the general handler shows the message.
                LBOperacao.SelectedItem = ds.Tables("Tabela").Rows.Item(0).Item("Operacao").ToString & "-" & ds.Tables("Tabela").Rows.Item(0).Item("Descricao").ToString
                LBUFEmit.SelectedItem = ds.Tables("Tabela").Rows.Item(0).Item("EmitUF").ToString

                LBAtivEmit.SelectedItem = ds.Tables("Tabela").Rows.Item(0).Item("EmitAtiv").ToString & "-" & ds.Tables("Tabela").Rows.Item(0).Item("Descricao1").ToString

                ' Any flag other than "S", including an empty value or null, selects "N-NÃO".
                If ds.Tables("Tabela").Rows.item(0).Item("EmitSNAC").ToString = "S" Then
                    LBEmitSN.SelectedItem = "S-SIM"
                Else
                    LBEmitSN.SelectedItem = "N-NÃO"
                End If

                ' The UF lists hold plain state codes, so the value is assigned without a
                ' description.
                LBUFDest.SelectedItem = ds.Tables("Tabela").Rows.Item(0).Item("DestUF").ToString
                LBAtivDest.SelectedItem = ds.Tables("Tabela").Rows.Item(0).Item("DestAtiv").ToString & "-" & ds.Tables("Tabela").Rows.Item(0).Item("Descricao3").ToString

                If ds.Tables("Tabela").Rows.Item(0).Item("DestSNAC").ToString = "S" Then
                    LBDestSN.SelectedItem = "S-SIM"
                Else
                    LBDestSN.SelectedItem = "N-NÃO"
                End If

                LBDestinacao.SelectedItem = ds.Tables("Tabela").Rows.Item(0).Item("Destinacao").ToString & "-" & ds.Tables("Tabela").Rows.Item(0).Item("Descricao2").ToString

                If ds.Tables("Tabela").Rows.Item(0).Item("ProdutoImp").ToString = "S" Then
                    LBProdImp.SelectedItem = "S-SIM"
                Else
                    LBProdImp.SelectedItem = "N-NÃO"
                End If

                If ds.Tables("Tabela").Rows.Item(0).Item("Trib4Perc").ToString = "S" Then
                    LBTrib4.SelectedItem = "S-SIM"
                Else
                    LBTrib4.SelectedItem = "N-NÃO"
                End If

                Exit Sub
            Else
                ' The WHERE clause is made of groups that open with "(" and close with ") AND (",
                ' and the ORDER BY line closes the last one. For example, operations A and B plus
                ' emitter UF SP give "WHERE ( c.Operacao = ? OR c.Operacao = ? ) AND ( c.EmitUF =
                ' ? ) Order by ...". The check at the top makes sure at least one operation is
                ' selected, so the first group is never empty.
                SQL += " WHERE ("

                For i = 0 To LBOperacao.SelectedItems.Count - 1
                    If i >= 1 Then
                        SQL += " OR"
                    End If
                    SQL = SQL & " c.Operacao = ?"
                    ' Mid(...,1,1) takes only the first character of the item text, such as "A"
                    ' from "A-description". This assumes each operation code is one character
                    ' long.
                    cmd.Parameters.AddWithValue("@Operacao", Mid(LBOperacao.SelectedItems(i), 1, 1))
                Next


                ' chkOpInternas wins if both boxes are checked. Either box drops every UF
                ' parameter, because the comparison uses only columns.
                If chkOpInternas.Checked = True Then
                    SQL += " ) AND ( c.EmitUF = c.DestUF "
                Else

                    If chkOpInterEst.Checked = True Then
                        SQL += " ) AND ( c.EmitUF <> c.DestUF "
                    Else
                        If LBUFEmit.SelectedItems.Count > 0 Then
                            SQL += " ) AND ("
                            For i = 0 To LBUFEmit.SelectedItems.Count - 1
                                If i >= 1 Then
                                    SQL += " OR"
                                End If
                                SQL += " c.EmitUF = ?"
                                cmd.Parameters.AddWithValue("@EmitUF", LBUFEmit.SelectedItems(i))
                            Next
                        End If

                        If LBUFDest.SelectedItems.Count > 0 Then
                            SQL += " ) AND ("
                            For i = 0 To LBUFDest.SelectedItems.Count - 1
                                If i >= 1 Then
                                    SQL += " OR"
                                End If
                                SQL += " c.DestUF = ?"
                                cmd.Parameters.AddWithValue("@DestUF", LBUFDest.SelectedItems(i))
                            Next
                        End If
                    End If
                End If

                ' Each optional list adds its group only when something is selected. An empty list
                ' does not filter that column.
                If LBRegimeEspEmit.SelectedItems.Count > 0 Then
                    SQL += " ) AND ("
                    For i = 0 To LBRegimeEspEmit.SelectedItems.Count - 1
                        If i >= 1 Then
                            SQL += " OR"
                        End If
                        SQL = SQL & " c.EmitRegEsp = ?"
                        cmd.Parameters.AddWithValue("@EmitRegEsp", Mid(LBRegimeEspEmit.SelectedItems(i), 1, 1))
                    Next
                End If

                If LBAtivEmit.SelectedItems.Count > 0 Then
                    SQL += " ) AND ("
                    For i = 0 To LBAtivEmit.SelectedItems.Count - 1
                        If i >= 1 Then
                            SQL += " OR"
                        End If
                        SQL = SQL & " c.EmitAtiv = ?"
                        cmd.Parameters.AddWithValue("@EmitAtiv", Mid(LBAtivEmit.SelectedItems(i), 1, 1))
                    Next
                End If

                If LBEmitSN.SelectedItems.Count > 0 Then
                    SQL += " ) AND ("
                    For i = 0 To LBEmitSN.SelectedItems.Count - 1
                        If i >= 1 Then
                            SQL += " OR"
                        End If
                        SQL = SQL & " c.EmitSNAC = ?"
                        cmd.Parameters.AddWithValue("@EmitSNAC", Mid(LBEmitSN.SelectedItems(i), 1, 1))
                    Next
                End If

                If LBDestinacao.SelectedItems.Count > 0 Then
                    SQL += " ) AND ("
                    For i = 0 To LBDestinacao.SelectedItems.Count - 1
                        If i >= 1 Then
                            SQL += " OR"
                        End If
                        SQL = SQL & " c.Destinacao = ?"
                        cmd.Parameters.AddWithValue("@Destinacao", Mid(LBDestinacao.SelectedItems(i), 1, 1))
                    Next
                End If

                If LBAtivDest.SelectedItems.Count > 0 Then
                    SQL += " ) AND ("
                    For i = 0 To LBAtivDest.SelectedItems.Count - 1
                        If i >= 1 Then
                            SQL += " OR"
                        End If
                        SQL = SQL & " c.DestAtiv = ?"
                        cmd.Parameters.AddWithValue("@DestAtiv", Mid(LBAtivDest.SelectedItems(i), 1, 1))
                    Next
                End If

                If LBDestSN.SelectedItems.Count > 0 Then
                    SQL += " ) AND ("
                    For i = 0 To LBDestSN.SelectedItems.Count - 1
                        If i >= 1 Then
                            SQL += " OR"
                        End If
                        SQL = SQL & " c.DestSNAC = ?"
                        cmd.Parameters.AddWithValue("@DestSNAC", Mid(LBDestSN.SelectedItems(i), 1, 1))
                    Next
                End If


                If LBProdImp.SelectedItems.Count > 0 Then
                    SQL += " ) AND ("
                    For i = 0 To LBProdImp.SelectedItems.Count - 1
                        If i >= 1 Then
                            SQL += " OR"
                        End If
                        SQL = SQL & " c.ProdutoImp = ?"
                        cmd.Parameters.AddWithValue("@ProdutoImp", Mid(LBProdImp.SelectedItems(i), 1, 1))
                    Next
                End If


                If LBTrib4.SelectedItems.Count > 0 Then
                    SQL += " ) AND ("
                    For i = 0 To LBTrib4.SelectedItems.Count - 1
                        If i >= 1 Then
                            SQL += " OR"
                        End If
                        SQL = SQL & " c.Trib4Perc = ?"
                        cmd.Parameters.AddWithValue("@Trib4Perc", Mid(LBTrib4.SelectedItems(i), 1, 1))
                    Next
                End If

                ' These groups are joined with AND, so a row is returned only when all nine rate
                ' and CST fields are empty or null.
                If chkBrancos.Checked = True Then
                    SQL += " ) AND ( c.pICMS = '' OR c.pICMS IS NULL"
                    SQL += " ) AND ( c.pRedBC = '' OR c.pRedBC IS NULL"
                    SQL += " ) AND ( c.pFCP = '' OR c.pFCP IS NULL"
                    SQL += " ) AND ( c.pMVAST = '' OR c.pMVAST IS NULL"
                    SQL += " ) AND ( c.pICMSST = '' OR c.pICMSST IS NULL"
                    SQL += " ) AND ( c.pRedBCST = '' OR c.pRedBCST IS NULL"
                    SQL += " ) AND ( c.pFCPST = '' OR c.pFCPST IS NULL"
                    SQL += " ) AND ( c.CST = '' OR c.CST IS NULL "
                    SQL += " ) AND ( c.pICMSUFDest = '' OR c.pICMSUFDest IS NULL "
                End If
            End If

            '***ORDER BY******

            SQL += " ) Order by c.IDCenario, c.Operacao"

            cmd.CommandText = SQL
            Adapter.SelectCommand = cmd
            ' The parameters were added in the same order as the "?" markers were written, which
            ' is the order OLE DB binds them in. The names passed to AddWithValue are ignored.
            Adapter.Fill(ds, "Tabela")
            dtgCenario.DataSource = ds
            dtgCenario.DataMember = "Tabela"

            FormataDataGridView(dtgCenario)

            lblqtderegistros.Text = "Qtde Registros : " & CType(dtgCenario.Rows.Count, String)

            btnRefresh.Enabled = True
            btnNovo.Enabled = True
            btnEditar.Enabled = True
            btnSalvar.Enabled = False
            btnExcluir.Enabled = True
            btnExportExcel.Enabled = True
            btnUploadExcel.Enabled = True
            btnaddcombo.Enabled = False
            btnRegras.Enabled = False
            BloqueiaEdicaoCenarios()

            ' The code columns are hidden because the joined description columns show the same
            ' values as readable text.
            dtgCenario.Columns("Operacao").Visible = False
            dtgCenario.Columns("EmitAtiv").Visible = False
            dtgCenario.Columns("Destinacao").Visible = False
            dtgCenario.Columns("DestAtiv").Visible = False

            ' Freezing "Descricao" also freezes every column to its left, so the ID, UF and
            ' operation description stay in view during horizontal scrolling.
            dtgCenario.Columns("Descricao").Frozen = True

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, 16 + 0, "MENSAGEM DE ERRO")
        Catch Exc As Exception
            MsgBox(Exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = System.Data.ConnectionState.Open Then DB.Close()
            ' The shared command is left without parameters, so the next query starts from an
            ' empty list even if this one failed partway.
            cmd.Parameters.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Formats any grid in the form the same way: columns sized to their content, no row headers,
    ''' alternating row colour, read-only full-row multi-select. Headers are renamed through
    ''' DicionarioColunasGridCenario by column name.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        'Autoresize column
        For i As Integer = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
        Next
        'Estilo padrão
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        'Converter nome das colunas
        For i As Integer = 0 To dgv.Columns.Count - 1
            ' The grid's column names stay unchanged, so code that looks up columns by name, such
            ' as Columns("Descricao"), keeps working after the header text changes.
            dgv.Columns(i).HeaderText = DicionarioColunasGridCenario(dgv.Columns(i).Name, "")
        Next
        ' Formatting dtgCenario also hides the three group boxes, so a caller that needs one of
        ' them visible must show it after this call.
        If dgv.Name = "dtgCenario" Then
            GroupBoxFiltro.Visible = False
            GroupBoxNovo.Visible = False
            GroupBoxResultado.Visible = False
        End If
        ' Grids with these names must have an AliqInter column, because Columns("AliqInter")
        ' returns Nothing otherwise and setting Visible then throws.
        If dgv.Name = "DataGridView2" Or dgv.Name = "DataGridView3" Or dgv.Name = "DataGridView4" Then
            dgv.Columns("AliqInter").Visible = False
        End If

        dgv.MultiSelect = True
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub

    Private Sub BtnSair_Click(sender As System.Object, e As System.EventArgs) Handles BtnSair.Click
        'Sair do programa com atalho
        Close()
        ' Dispose runs after Close has raised the form's closing events.
        Dispose()
    End Sub
End Class
