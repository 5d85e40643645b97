' Handlers for the reference and UF tab of the protocol matrix form. They delete selected
' reference rows together with their UF rows, load an Excel sheet into a grid, filter
' protocol–product rows by protocol, UF pair and product codes, list UF rows for the current
' protocol, and copy header fields into the UF-tab controls. The database handlers share the
' form's DB connection. All of them except btnFiltroUfRef_Click also share the form-level SQL
' string and cmd command. Filters use OleDb positional ? placeholders, so parameter values must be
' added in the same order as their placeholders appear in the SQL text.
Imports System.Data.OleDb

Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes every selected row of dtgRefxProtocolo after asking the user to confirm, then
    ''' reloads the reference grid. DB is opened if closed and is always closed again in Finally.
    ''' </summary>
    Private Sub btnExluirPesqRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExluirPesqRef.Click

        Try
            ' This guard checks the selection, so with rows present but none selected nothing is
            ' deleted and no success message appears.
            If dtgRefxProtocolo.SelectedRows.Count = 0 Then
                ' MsgBox returns OK here, which converts to True, so the handler always exits
                ' after this message.
                If MsgBox("Nenhuma linha selecionada para Exclusão!", MsgBoxStyle.Information, "MENSAGEM") Then
                    Exit Sub

                End If
            End If

            If MsgBox("Deseja realmente Excluir os Referenciais e as UFs Relacionadas ao Mesmo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim I As Integer = 0

            For i = 0 To dtgRefxProtocolo.SelectedRows.Count - 1


                ' UF rows are deleted before their product row. Their key has no
                ' VigenciaFinalProduto, so UF rows for any product period with the same protocol,
                ' dates, product and agreement type are removed.
                SQL = " DELETE FROM EFDMatrizProtocolosProdutosUF"
                SQL += " WHERE Protocolo =" & Funcoes.aspas(dtgRefxProtocolo.SelectedRows.Item(i).Cells("Protocolo").Value.ToString.Trim)
                SQL += " AND VigenciaInicio =" & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND Produto =" & Funcoes.aspas(dtgRefxProtocolo.SelectedRows.Item(i).Cells("Produto").Value.ToString.Trim)
                SQL += " AND VigenciaInicioProduto =" & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo =" & Funcoes.aspas(dtgRefxProtocolo.SelectedRows.Item(i).Cells("TipoAcordo").Value.ToString)

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' The product row is matched on the same key plus VigenciaFinalProduto. Only the
                ' exact period shown in the grid row is removed.
                SQL = "DELETE FROM EFDMatrizProtocolosProdutos"
                SQL += " WHERE Protocolo = " & Funcoes.aspas(dtgRefxProtocolo.SelectedRows.Item(i).Cells("Protocolo").Value.ToString.Trim)
                SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND Produto = " & Funcoes.aspas(dtgRefxProtocolo.SelectedRows.Item(i).Cells("Produto").Value.ToString.Trim)
                SQL += " AND VigenciaInicioProduto = " & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND VigenciaFinalProduto = " & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaFinalProduto").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo = " & Funcoes.aspas(dtgRefxProtocolo.SelectedRows.Item(i).Cells("TipoAcordo").Value.ToString.Trim)

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            Next

            ' The refresh runs inside Try, before Finally closes DB.
            MsgBox("Registo(s) Excluidos com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            btnRefreshRef_Click(sender, e)

        Catch ex As Exception
            ' A failure stops the loop at that row. Deletes already executed for earlier rows are
            ' not undone here.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try


    End Sub
    ''' <summary>
    ''' Loads sheet Plan1 of a chosen .xls or .xlsx file into DataGridView7 for display. If any rows
    ''' are loaded, txtPesquisaNCM is marked as "&lt;multiplos&gt;".
    ''' </summary>
    Private Sub btnMultiplos_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultiplos.Click

        ' The grid and search text are reset before the dialog opens. Cancelling, or answering No,
        ' leaves both empty.
        txtPesquisaNCM.Text = ""
        Me.openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        DataGridView7.DataSource = Nothing
        DataGridView7.Rows.Clear()
        DataGridView7.Columns.Clear()

        Dim txtPath As String = ""
        If Me.openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            txtPath = Me.openFileDialog.FileName()

            Dim mensagem As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" + vbNewLine
            mensagem = mensagem & vbNewLine & "Origem: " & txtPath
            mensagem = mensagem & vbNewLine & "Dados na Aba: [Plan1$]"
            mensagem = mensagem & vbNewLine & "Excel Versão: 2007"
            mensagem = mensagem & vbNewLine & vbNewLine & "Continua?"

            If MsgBox(mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If


            'Definindo o Provider de Conexão adequado
            Dim provider As String = Funcoes.RetornaProviderExcel(txtPath)

            ' Reads every column of sheet Plan1. The connection string comes from
            ' RetornaProviderExcel and depends on the file path.
            Dim oleDbAdapter As OleDbDataAdapter = New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", provider)

            Dim dt As DataTable = New DataTable

            Try
                Try
                    ' If the OleDb read fails, the same file is read again through the OpenXml
                    ' importer into the same table.
                    oleDbAdapter.Fill(dt)
                Catch ex As Exception
                    Try
                        Dim DT3 As TORROREXFuncoes.ExportarExcelUsingOpenXml = New TORROREXFuncoes.ExportarExcelUsingOpenXml()
                        DT3.ImportExcel(dt, txtPath, Nothing, Nothing)
                    Catch ex2 As Exception
                        ' Only the importer's message is carried on. The first OleDb error is
                        ' dropped, and the outer Catch shows the message with the XLS reading
                        ' prefix.
                        Throw New Exception(ex2.Message)
                    End Try


                End Try

                DataGridView7.DataSource = dt
                ' The grid ends up bound to the table's DefaultView, replacing the direct table
                ' binding on the line before.
                DataGridView7.DataSource = dt.DefaultView
                DataGridView7.DefaultCellStyle.NullValue = ""
                ' The last column fills the remaining width. The others size to their displayed
                ' cells, e.g. with 4 columns, indexes 0–2 use DisplayedCells and index 3 uses
                ' Fill.
                For i As Integer = 0 To DataGridView7.ColumnCount - 1

                    If i = (DataGridView7.ColumnCount - 1) Then
                        DataGridView7.Columns.Item(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        DataGridView7.Columns.Item(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    End If


                Next
                DataGridView7.ScrollBars = ScrollBars.Both
                DataGridView7.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                DataGridView7.AllowUserToAddRows = False
                DataGridView7.AllowUserToDeleteRows = False
                DataGridView7.AllowUserToResizeColumns = True
                DataGridView7.AllowUserToResizeRows = False

                Dim alternar As New DataGridViewCellStyle()
                alternar.BackColor = Color.FromArgb(216, 228, 248) 'Cor alterada
                DataGridView7.AlternatingRowsDefaultCellStyle = alternar

                DataGridView7.MultiSelect = False
                DataGridView7.ReadOnly = True
                DataGridView7.SelectionMode = DataGridViewSelectionMode.CellSelect
                DataGridView7.RowHeadersVisible = False

            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try

        End If

        ' Row count is checked even when no file was chosen. An empty grid leaves the search text
        ' blank.
        If DataGridView7.Rows.Count <> 0 Then
            txtPesquisaNCM.Text = "<multiplos>"
        End If


    End Sub
    ''' <summary>
    ''' Loads protocol–product rows joined with their product OBS into DataGridView4. The optional
    ''' filters are combined with AND, and the rows are ordered by protocol and start date.
    ''' </summary>
    Private Sub btnFiltroUfRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltroUfRef.Click

        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        ' This local cmd hides the form-level one, so parameters start empty on each click.
        Dim cmd As New OleDbCommand
        cmd.Connection = DB

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = " SELECT  m.Protocolo,"
            SQL += " m.VigenciaInicio,"
            SQL += " m.Produto,"
            SQL += " p.OBS,"
            SQL += " m.VigenciaInicioProduto,"
            SQL += " m.VigenciaFinalProduto,"
            SQL += " m.TipoAcordo,"
            SQL += " m.UFOrigem,"
            SQL += " m.UFDestino"
            SQL += " FROM EFDMatrizProtocolosProdutos m (NOLOCK)"
            SQL += " INNER JOIN EFDMatrizProdutos p (NOLOCK) ON ( m.Produto = p.Produto )"
            ' 1 = 1 lets every optional filter below start with AND.
            SQL += " WHERE 1 = 1"


            ' Length is tested before trimming. A protocol box holding only spaces still adds LIKE
            ' with "%%", which matches every non-null protocol.
            If txtPesquisaProtocoloRef.Text.Length > 0 Then
                SQL += " AND m.Protocolo LIKE ?"
                cmd.Parameters.AddWithValue("@Protocolo", "%" & txtPesquisaProtocoloRef.Text.Trim & "%")
            End If

            ' UF filters are exact matches, unlike the protocol filter, which matches anywhere in
            ' the text.
            If cmbUFOrigemRef.Text.Length > 0 Then
                SQL += " AND m.UFOrigem = ?"
                cmd.Parameters.AddWithValue("@UFOrigem", cmbUFOrigemRef.Text.Trim)
            End If

            If cmbUFDestinoRef.Text.Length > 0 Then
                SQL += " AND m.UFDestino = ?"
                cmd.Parameters.AddWithValue("@UFDestino", cmbUFDestinoRef.Text.Trim)
            End If

            Dim textoNCM As String = txtFiltroNCM.Text

            If textoNCM.Trim.Length > 0 Then

                Dim n As Integer = 0
                ' txtFiltroNCM is split on "|", blank parts are skipped, and the rest are ORed
                ' inside one parenthesised group. For "8471| |8528" the SQL gets " AND ( m.Produto
                ' LIKE ? OR m.Produto LIKE ? )" with @Produto0 = "%8471%" and @Produto2 =
                ' "%8528%".
                For j As Integer = 0 To textoNCM.Split("|"c).Length - 1

                    If textoNCM.Split("|"c)(j).Trim.Length = 0 Then

                    Else
                        If n > 0 Then
                            SQL += " OR"
                        Else
                            SQL += " AND ("
                        End If
                        SQL += " m.Produto LIKE ?"
                        ' OleDb ignores the parameter names. Only their order matters, so the
                        ' index j just keeps the names distinct.
                        cmd.Parameters.AddWithValue("@Produto" & j, "%" & textoNCM.Split("|"c)(j).Trim & "%")
                        n += 1
                    End If

                Next

                ' When every part was blank, n stays 0 and no group is opened or closed.
                If n > 0 Then
                    SQL += " )"
                End If

            End If

            SQL += " ORDER BY m.Protocolo, m.VigenciaInicio"
            cmd.CommandText = SQL
            da.SelectCommand = cmd
            da.Fill(ds)

            ' Fill names its first result table "Table".
            Dim dv As DataView = New DataView(ds.Tables("Table"))
            Me.DataGridView4.DataSource = dv
            FormataDataGridView(Me.DataGridView4)

            lblContReferenciais.Text = "Qtde Registros : " & DataGridView4.Rows.Count


        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Lists UF rows of the protocol in the current row of dtgProtocolos into DataGridView3. At
    ''' least one UF box must be filled. It opens no connection itself and relies on da.Fill.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If cmbUFOrigemUF.Text.Length = 0 And cmbUFDestinoUF.Text.Length = 0 Then
            MsgBox("Favor Selecionar uma UF.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        Else
            DataGridView3.Columns.Clear()
            DataGridView3.DataSource = Nothing
            ' The shared cmd is cleared first so parameters left by other handlers do not shift
            ' the ? positions. It is cleared again after Fill.
            cmd.Parameters.Clear()
            SQL = " Select Protocolo,"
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
            SQL += " WHERE Protocolo = ?"
            ' The protocol is matched exactly. Its date and type are not
            ' parameters, so only the UF values below add more ? placeholders, in order.
            cmd.Parameters.AddWithValue("@Protocolo", dtgProtocolos.CurrentRow.Cells("Protocolo").Value.ToString)
            ' Start date and agreement type come from the current row of dtgProtocolos, so that
            ' row must exist. The date is formatted as DATE here rather than SMALLDATETIME.
            SQL += " AND VigenciaInicio =" & Funcoes.SQLDate(dtgProtocolos.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "DATE")
            SQL += " AND TipoAcordo =" & Funcoes.aspas(dtgProtocolos.CurrentRow.Cells("TipoAcordo").Value.ToString)

            ' Here the UF filters match anywhere in the value, e.g. "S" also matches "SP" and
            ' "SC".
            If cmbUFOrigemUF.Text.Length > 0 Then
                SQL += " AND UFOrigem LIKE ?"
                cmd.Parameters.AddWithValue("@UFOrigem", "%" & cmbUFOrigemUF.Text.Trim & "%")
            End If

            If cmbUFDestinoUF.Text.Length > 0 Then
                SQL += " AND  UFDestino like ?"
                cmd.Parameters.AddWithValue("@UFDestino", "%" & cmbUFDestinoUF.Text.Trim & "%")
            End If

            SQL += " Order by Protocolo,VigenciaInicio,UFOrigem"

            cmd.CommandText = SQL
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter
            cmd.CommandText = SQL
            da.SelectCommand = cmd
            ds.Tables.Clear()
            da.Fill(ds)
            cmd.Parameters.Clear()
            Dim dv As DataView = New DataView(ds.Tables("Table"))
            Me.DataGridView3.DataSource = dv
            Call FormataDataGridViewAss(Me.DataGridView3)

        End If


    End Sub
    Private Sub txtProtocolo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProtocolo.TextChanged

        ' Keeps the UF tab's protocol box in step with the header protocol on every keystroke.
        txtProtocoloUF.Text = Me.txtProtocolo.Text

    End Sub
    Private Sub cmbTipoAcordo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoAcordo.SelectedIndexChanged

        ' Copies the selected agreement type into the UF tab's combo.
        cmbTipoAcordoUF.Text = Me.cmbTipoAcordo.Text

    End Sub
    Private Sub txtVigenciaFinal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVigenciaFinal.ValueChanged

        ' Copies the header end date, as displayed text, into the UF tab.
        txtVigenciaFinalProtocoloUF.Text = Me.txtVigenciaFinal.Text

    End Sub
    Private Sub chkIndustrial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInter.CheckedChanged, chkVarejo.CheckedChanged, chkAtacado.CheckedChanged, chkIndustrial.CheckedChanged

        ' Any of the four checkboxes re-runs AtivarColunasGrid on DataGridView5.
        AtivarColunasGrid(DataGridView5)

    End Sub
    Private Sub chkIndustrial2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInter2.CheckedChanged, chkVarejo2.CheckedChanged, chkAtacado2.CheckedChanged, chkIndustrial2.CheckedChanged

        ' The second set of checkboxes drives dtgRefxProtocolo in the same way.
        AtivarColunasGrid_RefxProtocolo(dtgRefxProtocolo)

    End Sub

End Class
