' Builds an export of tax rules for every scenario listed in dtgCenario, then provides a helper
' that locks the scenario-editing buttons. The click handler empties the
' EFDMatrizCenariosMaisImpostos table. It then asks a Produtos object for the tax rows of each
' scenario row and inserts one table row per result. Finally it reads the whole table back into
' DataGridView4 and sends that grid to the Excel export. All database work runs on the shared DB
' connection, which the Finally block closes on every exit path.
Imports System.Data.OleDb

Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form

    Private Sub btnCenariosMaisImpostos_Click(sender As Object, e As EventArgs) Handles btnCenariosMaisImpostos.Click

        Try

            If txtPesquisaCenario.Text.Trim <> "" Then

            End If

            ' With an empty referential box nothing runs and no message is shown.
            If txtReferencial.Text <> "" Then

                DataGridView2.Columns.Clear()
                DataGridView3.Columns.Clear()
                DataGridView4.Columns.Clear()

                Dim DataSet As New DataSet
                Dim SQL As String = ""
                Dim DBCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
                Dim DBAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter

                ' DB is a shared connection, so it is opened only when closed and reused as it is
                ' otherwise.
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                DBCommand.Connection = DB

                ' The table is emptied first, so the export shows only rows produced by this run.
                SQL = "DELETE EFDMatrizCenariosMaisImpostos"
                DBCommand.CommandText = SQL
                DBCommand.ExecuteNonQuery()

                ' One Produtos instance is created outside the loop and reused for every scenario
                ' row.
                Dim Produtos As New TORROREXFuncoes.Produtos(Diversos.ConnectionStringDB2, "", "")

                For i As Integer = 0 To dtgCenario.RowCount - 1

                    ' A new DataSet per scenario row keeps the IMPOSTOS rows from the previous row
                    ' from carrying over.
                    Dim DataSet2 As New DataSet
                    ProgressBar2.Maximum = dtgCenario.RowCount
                    Application.DoEvents()

                    ' The loop below reads DataSet2's IMPOSTOS table, so this call must leave that
                    ' table there; if it is missing, the exception goes to the Catch block.
                    Produtos.RetornaImpostosPorCenariosICMS("", "", dtgCenario.Rows(i).Cells("DestUF").Value, dtgCenario.Rows(i).Cells("EmitUF").Value, txtReferencial.Text, dtgCenario.Rows(i).Cells("Operacao").Value, dtgCenario.Rows(i).Cells("EmitRegEsp").Value, dtgCenario.Rows(i).Cells("EmitAtiv").Value, dtgCenario.Rows(i).Cells("EmitSNAC").Value, dtgCenario.Rows(i).Cells("Destinacao").Value, dtgCenario.Rows(i).Cells("DestAtiv").Value, dtgCenario.Rows(i).Cells("DestSNAC").Value, dtgCenario.Rows(i).Cells("DestRegEsp").Value, dtgCenario.Rows(i).Cells("ProdutoImp").Value, dtgCenario.Rows(i).Cells("Trib4Perc").Value, DataSet2)
                    ProgressBar2.Value = i
                    Application.DoEvents()

                    ProgressBar3.Maximum = 0
                    Application.DoEvents()

                    ' Each returned tax row becomes one insert: the 12 scenario columns of the
                    ' grid row followed by the 17 tax columns of that result row, 29 columns in
                    ' all.
                    For ii = 0 To DataSet2.Tables("IMPOSTOS").Rows.Count - 1
                        ProgressBar3.Maximum = DataSet2.Tables("IMPOSTOS").Rows.Count
                        Application.DoEvents()

                        ' OleDb binds ? placeholders by position, not by name, so the column list,
                        ' the placeholders and the AddWithValue calls must stay in the same order.
                        SQL = vbLf + "INSERT EFDMatrizCenariosMaisImpostos ( "
                        SQL += vbLf + "Operacao, "
                        SQL += vbLf + "EmitUF, "
                        SQL += vbLf + "EmitRegEsp, "
                        SQL += vbLf + "EmitAtiv, "
                        SQL += vbLf + "EmitSNAC, "
                        SQL += vbLf + "Destinacao, "
                        SQL += vbLf + "DestUF, "
                        SQL += vbLf + "DestAtiv, "
                        SQL += vbLf + "DestSNAC, "
                        SQL += vbLf + "DestRegEsp, "
                        SQL += vbLf + "ProdutoImp, "
                        SQL += vbLf + "Trib4Perc, "
                        SQL += vbLf + "Produto, "
                        SQL += vbLf + "pICMS, "
                        SQL += vbLf + "pRedBC, "
                        SQL += vbLf + "pFCP, "
                        SQL += vbLf + "pMVAST, "
                        SQL += vbLf + "pICMSST, "
                        SQL += vbLf + "pRedBCST, "
                        SQL += vbLf + "pFCPST, "
                        SQL += vbLf + "pICMSUFDest, "
                        SQL += vbLf + "CST, "
                        SQL += vbLf + "cBenef, "
                        SQL += vbLf + "AliqInter, "
                        SQL += vbLf + "pRedBCEfetiva, "
                        SQL += vbLf + "pAliqICMSEfetiva,"
                        SQL += vbLf + "CFOP,"
                        SQL += vbLf + "CEST,"
                        SQL += vbLf + "Lei"
                        SQL += vbLf + ") VALUES ("

                        SQL += vbLf + "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
                        SQL += vbLf + ")"
                        DBCommand.CommandText = SQL
                        ' The same command object is reused for every insert, so the previous
                        ' row's parameters are removed before the new ones are added.
                        DBCommand.Parameters.Clear()
                        ' Convert.ToString turns an empty (Nothing or DBNull) grid cell into an
                        ' empty string rather than throwing.
                        DBCommand.Parameters.AddWithValue("@Operacao", Convert.ToString(dtgCenario.Rows(i).Cells("Operacao").Value))
                        DBCommand.Parameters.AddWithValue("@EmitUF", Convert.ToString(dtgCenario.Rows(i).Cells("EmitUF").Value))
                        DBCommand.Parameters.AddWithValue("@EmitRegEsp", Convert.ToString(dtgCenario.Rows(i).Cells("EmitRegEsp").Value))
                        DBCommand.Parameters.AddWithValue("@EmitAtiv", Convert.ToString(dtgCenario.Rows(i).Cells("EmitAtiv").Value))
                        DBCommand.Parameters.AddWithValue("@EmitSNAC", Convert.ToString(dtgCenario.Rows(i).Cells("EmitSNAC").Value))
                        DBCommand.Parameters.AddWithValue("@Destinacao", Convert.ToString(dtgCenario.Rows(i).Cells("Destinacao").Value))
                        DBCommand.Parameters.AddWithValue("@DestUF", Convert.ToString(dtgCenario.Rows(i).Cells("DestUF").Value))
                        DBCommand.Parameters.AddWithValue("@DestAtiv", Convert.ToString(dtgCenario.Rows(i).Cells("DestAtiv").Value))
                        DBCommand.Parameters.AddWithValue("@DestSNAC", Convert.ToString(dtgCenario.Rows(i).Cells("DestSNAC").Value))
                        DBCommand.Parameters.AddWithValue("@DestRegEsp", Convert.ToString(dtgCenario.Rows(i).Cells("DestRegEsp").Value))
                        DBCommand.Parameters.AddWithValue("@ProdutoImp", Convert.ToString(dtgCenario.Rows(i).Cells("ProdutoImp").Value))
                        DBCommand.Parameters.AddWithValue("@Trib4Perc", Convert.ToString(dtgCenario.Rows(i).Cells("Trib4Perc").Value))
                        DBCommand.Parameters.AddWithValue("@Produto", DataSet2.Tables("IMPOSTOS").Rows(ii)("Produto").ToString)
                        ' Decimal commas are turned into dots, for example "12,5" becomes "12.5",
                        ' and the value is passed as text. Values without commas, such as CST or
                        ' CFOP codes, pass through unchanged. Produto and Lei are not altered, so
                        ' any commas in them are kept.
                        DBCommand.Parameters.AddWithValue("@pICMS", DataSet2.Tables("IMPOSTOS").Rows(ii)("pICMS").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pRedBC", DataSet2.Tables("IMPOSTOS").Rows(ii)("pRedBC").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pFCP", DataSet2.Tables("IMPOSTOS").Rows(ii)("pFCP").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pMVAST", DataSet2.Tables("IMPOSTOS").Rows(ii)("pMVAST").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pICMSST", DataSet2.Tables("IMPOSTOS").Rows(ii)("pICMSST").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pRedBCST", DataSet2.Tables("IMPOSTOS").Rows(ii)("pRedBCST").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pFCPST", DataSet2.Tables("IMPOSTOS").Rows(ii)("pFCPST").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pICMSUFDest", DataSet2.Tables("IMPOSTOS").Rows(ii)("pICMSUFDest").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@CST", DataSet2.Tables("IMPOSTOS").Rows(ii)("CST").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@cBenef", DataSet2.Tables("IMPOSTOS").Rows(ii)("cBenef").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@AliqInter", DataSet2.Tables("IMPOSTOS").Rows(ii)("AliqInter").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pRedBCEfetiva", DataSet2.Tables("IMPOSTOS").Rows(ii)("pRedBCEfetiva").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@pAliqICMSEfetiva", DataSet2.Tables("IMPOSTOS").Rows(ii)("pAliqICMSEfetiva").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@CFOP", DataSet2.Tables("IMPOSTOS").Rows(ii)("CFOP").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@CEST", DataSet2.Tables("IMPOSTOS").Rows(ii)("CEST").ToString.Replace(",", "."))
                        DBCommand.Parameters.AddWithValue("@Lei", DataSet2.Tables("IMPOSTOS").Rows(ii)("Lei").ToString)
                        ' Each insert commits on its own. If a later row fails, the rows inserted
                        ' before it stay in the table.
                        DBCommand.ExecuteNonQuery()

                        ProgressBar3.Value = ii
                        Application.DoEvents()

                    Next

                Next

                ' Reads back everything inserted in this run, which is the whole table because of
                ' the earlier DELETE. The NOLOCK hint reads without taking shared locks.
                SQL = "SELECT * FROM EFDMatrizCenariosMaisImpostos with (NOLOCK)"
                DBCommand.CommandText = SQL
                ' Clears the parameters left from the last insert, because this SELECT has no
                ' placeholders.
                DBCommand.Parameters.Clear()
                DBAdapter.SelectCommand = DBCommand
                DBAdapter.Fill(DataSet, "TabelaFinal")

                DataGridView4.DataSource = DataSet
                DataGridView4.DataMember = "TabelaFinal"

                ' The permission check comes after the grid is filled, so a user without the
                ' permission still sees the results but cannot export them. The Finally block
                ' still closes the connection.
                If Diversos.MatrizExportarSefaz = False Then
                    MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If

                ' Header text is set to the raw column names, so the grid passed to the export
                ' carries the database column names as headers.
                For i = 0 To DataGridView4.Columns.Count - 1
                    DataGridView4.Columns(i).HeaderText = DataGridView4.Columns(i).Name
                Next

                Funcoes.ExportToExcel(DataGridView4, "", False, False)

                If DB.State = ConnectionState.Open Then
                    DB.Close()
                End If

            End If

            ' Exit Sub still runs the Finally block, so the connection is closed on this path too.
            Exit Sub

        Catch ex As Exception

            ' Any failure, including a missing IMPOSTOS table or a failed insert, ends the run
            ' with only the exception message shown.
            MsgBox(ex.Message)

        Finally

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Only disables the new, edit, delete and Excel-upload buttons and never re-enables them.
    ''' Login values that match neither check leave all four disabled.
    ''' </summary>
    Public Sub BloqueiaEdicaoCenarios()
        ' ToUpper makes the comparison case-insensitive. Editing stays enabled only when the login
        ' equals one of the two fixed values.
        If My.Settings.UsuarioLogin.ToUpper <> "11122233344" And My.Settings.UsuarioLogin.ToUpper <> "USRADM" Then
            btnNovo.Enabled = False
            btnEditar.Enabled = False
            btnExcluir.Enabled = False
            btnUploadExcel.Enabled = False
        End If

    End Sub


End Class
