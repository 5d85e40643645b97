' Handles two buttons on a partial form: one searches protocol and product tax rows, the other
' loads a list of protocol patterns from a spreadsheet. The import handler fills DataGridView16
' from sheet Plan1. When rows arrive, it sets the protocol search box to the marker "<multiplos>".
' The search handler checks for that marker: if present, it copies the first column of
' DataGridView16 into temp table #p and filters by it; otherwise it splits the box text on "|".
' Both handlers share the form's DB connection, cmd and SQL, and #p must be created, queried and
' dropped on the same open connection.
Imports System.Data.OleDb
Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one SQL batch that selects matching rows into #t, rewrites the CST and IVA columns
    ''' there, then returns #t sorted, and binds that result to dtgRefxProtocolo.
    ''' </summary>
    Private Sub btnPesquisa_RefxProduto_Click(sender As System.Object, e As System.EventArgs) Handles btnPesquisa_RefxProduto.Click
        ' Columns are cleared before the empty check, so an empty search box blanks the grid
        ' without touching the database.
        dtgRefxProtocolo.Columns.Clear()
        If txtPesquisaProtocoloRef_Protocolo.Text = "" Then Exit Sub
        If (DB.State = ConnectionState.Closed) Then DB.Open()
        ' #p is a session temp table, so the later batch can see it only because both commands run
        ' on this same open connection.
        If txtPesquisaProtocoloRef_Protocolo.Text = "<multiplos>" Then

            SQL = "create table #p (Produto varchar(25) ) "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            For i = 0 To DataGridView16.Rows.Count - 1
                ' Blank cells are skipped so no empty pattern reaches #p; only the first column of
                ' the sheet is used.
                If DataGridView16.Rows(i).Cells(0).Value.ToString.Trim.Length <> 0 Then
                    SQL = "insert #p (Produto) values (" & Funcoes.aspas(DataGridView16.Rows(i).Cells(0).Value.ToString.Trim) & ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If
            Next

        End If

        If txtPesquisaProtocoloRef_Protocolo.Text <> "" Then
            SQL = " SELECT"
            SQL += " pp.Protocolo,"
            SQL += " pp.VigenciaInicio,"
            SQL += " pu.UFOrigem,"
            SQL += " pu.UFDestino,"
            SQL += " pp.Produto,"
            SQL += " pp.VigenciaInicioProduto,"
            SQL += " pp.VigenciaFinalProduto,"
            SQL += " pp.TipoAcordo,"

            '*Saida
            SQL += " ppu.SaidaCST0InterEst,"
            SQL += " ppu.SaidaCST2InterEst,"
            SQL += " ppu.SaidaCSTInterEst,"
            SQL += " ppu.IVAOpeIntInterEsp,"
            SQL += " ppu.IVAOpeIntAtcInterEst,"
            SQL += " ppu.IVAOpeIntVarInterEst,"

            ' Each _Original column takes the EFDMatrizProdutosSefaz value with the latest
            ' VigenciaInicio for the same product and destination UF, or NULL when no such row
            ' exists.
            SQL += " SaidaCST0InterEst_Original = (SELECT top 1 SaidaCST0InterEst  FROM EFDMatrizProdutosSefaz s WHERE s.Produto = ppu.Produto AND s.UF = ppu.UFDestino Order by VigenciaInicio desc),"
            SQL += " SaidaCST2InterEst_Original = (SELECT top 1 SaidaCST2InterEst  FROM EFDMatrizProdutosSefaz s WHERE s.Produto = ppu.Produto AND s.UF = ppu.UFDestino Order by VigenciaInicio desc),"
            SQL += " SaidaCSTInterEst_Original = (SELECT top 1 SaidaCSTInterEst  FROM EFDMatrizProdutosSefaz s WHERE s.Produto = ppu.Produto AND s.UF = ppu.UFDestino Order by VigenciaInicio desc),"
            SQL += " SaidaCST0_Original = (SELECT top 1 SaidaCST0 FROM EFDMatrizProdutosSefaz s WHERE s.Produto = ppu.Produto AND s.UF = ppu.UFDestino Order by VigenciaInicio desc)"

            ' SELECT INTO creates #t inside this batch, so the updates and the final select below
            ' must stay in the same command text.
            SQL += " into #t"

            SQL += " FROM EFDMatrizProtocolosProdutos pp (NOLOCK)"
            SQL += " INNER JOIN EFDMatrizProtocolosUF pu (NOLOCK) ON (pp.Protocolo = pu.Protocolo)"
            ' The LEFT JOIN keeps protocol/UF pairs that have no product-UF row; their ppu columns
            ' come back NULL.
            SQL += " LEFT JOIN EFDMatrizProtocolosProdutosUF ppu with (nolock) ON"
            SQL += " (  ppu.Protocolo = pp.Protocolo"
            SQL += " and ppu.VigenciaInicio = pp.VigenciaInicio"
            SQL += " and ppu.Produto = pp.Produto"
            SQL += " and ppu.VigenciaInicioProduto = pp.VigenciaInicioProduto  "
            SQL += " and ppu.UFOrigem = pu.UFOrigem "
            SQL += " and ppu.UFDestino = pu.UFDestino ) "
            ' "1 = 1" lets every later filter start with "and".
            SQL += " Where 1 = 1 "

            Dim ProtocolosExcel As String = txtPesquisaProtocoloRef_Protocolo.Text

            If txtPesquisaProtocoloRef_Protocolo.Text = "<multiplos>" Then
                ' #p values are used as LIKE patterns with no added wildcards, so a value without
                ' % or _ matches only that exact protocol.
                SQL += " and EXISTS (SELECT 1 FROM #p"
                SQL += " WHERE pp.Protocolo like #p.Produto) "
            Else
                ' Split always returns at least one element, so this parenthesis is always opened
                ' and always matches the one closed below.
                If ProtocolosExcel.Split(CChar("|")).Length > 0 Then
                    SQL += " and ( 1 = 1 "
                End If

                ' Example: "ABC|DEF" gives "and ( 1 = 1 and pp.Protocolo LIKE '%ABC%' OR
                ' pp.Protocolo LIKE '%DEF%' )". AND binds tighter than OR, so any protocol
                ' containing ABC or DEF matches.
                For j = 0 To ProtocolosExcel.Split(CChar("|")).Length - 1
                    If j > 0 Then
                        SQL += " OR pp.Protocolo LIKE '%" + ProtocolosExcel.Split(CChar("|"))(j).Trim.Replace("'", "''") + "%'"
                    Else
                        SQL += " and pp.Protocolo LIKE '%" + ProtocolosExcel.Split(CChar("|"))(j).Trim.Replace("'", "''") + "%'"
                    End If
                Next

                SQL += " )"
            End If

            ' A 12-character entry is matched exactly. Any other length, including empty, becomes
            ' a contains search, and '%%' matches every non-NULL product.
            If txtPesquisaPesqRef.Text.Length = 12 Then
                SQL += (" and pp.Produto = " & Funcoes.aspas(txtPesquisaPesqRef.Text))
            Else
                SQL += " and pp.Produto LIKE '%" & txtPesquisaPesqRef.Text.Replace("'", "''") & "%'"
            End If


            ' The UF filter is applied to both the UF table and the product table.
            If cmbPesqUFOrigem.Text.Length > 0 Then
                SQL += (" AND pu.UFOrigem =" & Funcoes.aspas(cmbPesqUFOrigem.Text))
                SQL += (" AND pp.UFOrigem =" & Funcoes.aspas(cmbPesqUFOrigem.Text))
            End If

            If cmbPesqUFDestino.Text.Length > 0 Then
                SQL += (" AND pu.UFDestino =" & Funcoes.aspas(cmbPesqUFDestino.Text))
                SQL += (" AND pp.UFDestino =" & Funcoes.aspas(cmbPesqUFDestino.Text))
            End If

            ' The updates run in order, and later ones read SaidaCST0InterEst as earlier ones left
            ' it, so reordering them changes results. Example: a row with SaidaCST0_Original '10'
            ' and SaidaCST0InterEst_Original '20' gets SaidaCST0InterEst '70' here. Then, if its
            ' SaidaCST2InterEst_Original is '20', the next update sets SaidaCST2InterEst to '70'.
            SQL += " Update  #t"
            SQL += " Set SaidaCST0InterEst = '70'"
            SQL += " Where SaidaCST0_Original in ('10','70')"
            SQL += " and SaidaCST0InterEst_Original = '20'"

            SQL += " Update  #t"
            SQL += " Set SaidaCST2InterEst = '70'"
            SQL += " Where SaidaCST0InterEst in ('10','70')"
            SQL += " and SaidaCST2InterEst_Original = '20'"

            SQL += " Update  #t"
            SQL += " Set SaidaCSTInterEst = '70'"
            SQL += " Where SaidaCST0InterEst in ('10','70')"
            SQL += " and SaidaCSTInterEst_Original = '20'"

            ' This is the complement of the first update on SaidaCST0InterEst_Original. A NULL
            ' original satisfies neither = '20' nor <> '20', so such a row keeps its value.
            SQL += " Update  #t"
            SQL += " Set SaidaCST0InterEst = '10'"
            SQL += " Where SaidaCST0_Original in ('10','70')"
            SQL += " and SaidaCST0InterEst_Original <> '20'"

            SQL += " Update  #t"
            SQL += " Set SaidaCST2InterEst = '10'"
            SQL += " Where SaidaCST0InterEst in ('10','70')"
            SQL += " and SaidaCST2InterEst_Original <> '20'"

            SQL += " Update  #t"
            SQL += " Set SaidaCSTInterEst = '10'"
            SQL += " Where SaidaCST0InterEst in ('10','70')"
            SQL += " and SaidaCSTInterEst_Original <> '20'"

            ' A zero IVA falls back to IVAOpeIntInterEsp; NULLs from the left join are not equal
            ' to 0 and stay NULL.
            SQL += " Update  #t"
            SQL += " Set IVAOpeIntAtcInterEst = IVAOpeIntInterEsp"
            SQL += " Where IVAOpeIntAtcInterEst = 0"

            SQL += " Update  #t"
            SQL += " Set IVAOpeIntVarInterEst = IVAOpeIntInterEsp"
            SQL += " Where IVAOpeIntVarInterEst = 0"

            SQL += " Select * from #t "
            SQL += " ORDER BY Protocolo ,VigenciaInicio, Produto"
        End If

        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        Try
        ' Zero removes the command timeout, so a long batch waits without limit.
        cmd.CommandTimeout = 0
        cmd.CommandText = SQL
        da.SelectCommand = cmd
        ds.Tables.Clear()
        da.Fill(ds)

        ' "Table" is the name Fill gives the first result table in a DataSet.
        Dim Tabela As New DataView(ds.Tables("Table"))

        dtgRefxProtocolo.DataSource = Tabela

        FormataDataGridViewRef(dtgRefxProtocolo)

        lblContPesquisa.Text = "Qtde Registros : " & dtgRefxProtocolo.Rows.Count

        AtivarColunasGrid_RefxProtocolo(dtgRefxProtocolo)

        Finally
        ' Runs even when Fill throws, so #p is dropped and the connection closed before the
        ' exception reaches the caller.
        If txtPesquisaProtocoloRef_Protocolo.Text = "<multiplos>" Then
            SQL = "drop table #p "
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        End If

        If (DB.State = ConnectionState.Open) Then DB.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Loads protocol patterns from an Excel file into DataGridView16 for the "&lt;multiplos&gt;"
    ''' search.
    ''' </summary>
    Private Sub btnMultiplos_dtgRefxProtocolo_Click(sender As System.Object, e As System.EventArgs) Handles btnMultiplos_dtgRefxProtocolo.Click
        ' The box is cleared first, so cancelling the dialog or answering No leaves it empty, and
        ' the search handler then exits at once.
        txtPesquisaProtocoloRef_Protocolo.Text = ""

        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        DataGridView16.DataSource = Nothing
        DataGridView16.Rows.Clear()
        DataGridView16.Columns.Clear()
        Dim Arquivo As String = ""
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            Arquivo = openFileDialog.FileName
            Dim msg As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            msg += vbCrLf + "Origem: " & Arquivo
            msg += vbCrLf + "Dados na Aba: " & "[Plan1$]"
            msg += vbCrLf + "Excel Versão: " & "2007"
            msg += vbCrLf + vbCrLf + "Continua?"
            If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            Dim strConexao As String = Funcoes.RetornaProviderExcel(Arquivo)
            ' Reads every column of sheet Plan1 through the OLE DB connection string returned by
            ' Funcoes.RetornaProviderExcel.
            Dim da As New OleDbDataAdapter("SELECT plan.* FROM " + "[Plan1$]" + " as plan", strConexao)

            Dim dt As New DataTable
            Try
                Try
                    da.Fill(dt)
                Catch ex As Exception
                    Try
                        Dim ImportarExcel As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        ImportarExcel.ImportExcel(dt, Arquivo, Nothing, Nothing)
                    Catch exx As Exception
                        Throw New Exception(exx.Message)
                    End Try
                End Try

                DataGridView16.DataSource = dt
                DataGridView16.DataSource = dt.DefaultView
                DataGridView16.DefaultCellStyle.NullValue = ""

                ' The last column fills the leftover width; the other columns size to their
                ' displayed cells.
                For i = 0 To DataGridView16.ColumnCount - 1
                    If i = DataGridView16.ColumnCount - 1 Then
                        DataGridView16.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        DataGridView16.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    End If
                Next

                DataGridView16.ScrollBars = ScrollBars.Both

                DataGridView16.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                DataGridView16.AllowUserToAddRows = False
                DataGridView16.AllowUserToDeleteRows = False
                DataGridView16.AllowUserToResizeColumns = True
                DataGridView16.AllowUserToResizeRows = False
                Dim ColorDataGridView As New DataGridViewCellStyle
                ColorDataGridView.BackColor = Color.FromArgb(216, 228, 248)
                DataGridView16.AlternatingRowsDefaultCellStyle = ColorDataGridView
                DataGridView16.MultiSelect = False
                DataGridView16.ReadOnly = True
                DataGridView16.SelectionMode = DataGridViewSelectionMode.CellSelect
                DataGridView16.RowHeadersVisible = False

            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If

        ' Only a non-empty grid switches the search box to the marker that makes the search read
        ' DataGridView16.
        If DataGridView16.Rows.Count <> 0 Then
            txtPesquisaProtocoloRef_Protocolo.Text = "<multiplos>"
        End If

    End Sub
End Class
