' Handlers for a form that loads Excel sheets into import grids, browses and deletes rows of
' EFDMatrizProtocolosProdutosUF, and filters rows of EFDMatrizProtocolosUF. Selection drives a
' chain of grids. Entering a row in dtgProtocolosUF fills DataGridView8 with the products for that
' pair, and entering a row in DataGridView8 fills DataGridView9 with the full detail of that
' product. The browsing queries share the form's cmd and SQL members, so each handler clears cmd's
' parameters before adding its own and again after filling. Button enabling and the Acao and
' IncUpd flags track which mode the form is in.
Imports System.Data.OleDb
Imports System.Math
Imports TORROREXFuncoes
Imports System.Transactions


Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires MatrizImportarSefaz. Acao is set to "I" before the file dialog opens, so it stays
    ''' "I" even when the user cancels the dialog or declines the prompt.
    ''' </summary>
    Private Sub btnUploadExcelUF_Click(sender As Object, e As System.EventArgs) Handles btnUploadExcelUF.Click
        If Not MatrizImportarSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
        End If

        Acao = "I"

        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        DataGridView3.Columns.Clear()
        Dim diretorio As String = ""
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            diretorio = openFileDialog.FileName

            ' The prompt states the sheet the query expects: only the sheet named Plan1 is read,
            ' because the SELECT below targets [Plan1$].
            Dim Mensagem As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            Mensagem &= vbNewLine & "Origem: " & diretorio
            Mensagem &= vbNewLine & "Dados na Aba: [Plan1$]"
            Mensagem &= vbNewLine & "Excel Versão: 2007"
            Mensagem &= vbNewLine & vbNewLine & "Continua?"

            If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            ' DataSource is released before Rows.Clear, because a bound grid does not allow its
            ' rows to be cleared directly.
            Me.DataGridView3.DataSource = Nothing
            Me.DataGridView3.Rows.Clear()
            Me.DataGridView3.Columns.Clear()

            Dim Provider As String
            Provider = Funcoes.RetornaProviderExcel(diretorio)

            ' The adapter opens its own connection from the provider string that
            ' Funcoes.RetornaProviderExcel returns for this path. It reads every column of Plan1
            ' into TBProduto.
            Dim ADProduto As New System.Data.OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", Provider)
            Dim TBProduto As New System.Data.DataTable

            Try
                Try
                    ' Any failure of the OLE DB read, not only the column limit noted below, sends
                    ' the same file through the OpenXml reader into the same table.
                    ADProduto.Fill(TBProduto)
                Catch ex As Exception
                    'MAIOR QUE 255 COLUNAS
                    Try
                        Dim ExportarExcel As New ExportarExcelUsingOpenXml
                        ExportarExcel.ImportExcel(TBProduto, diretorio, Nothing, Nothing)
                    Catch exc As Exception
                        ' Re-wrapping keeps only the message text. The outer handler then reports
                        ' the OpenXml failure under "Erro Na Leitura do XLS", and the OLE DB error
                        ' is not shown.
                        Throw New Exception(exc.Message)
                    End Try
                End Try
                ' The grid ends up bound to the table's DefaultView. FormataDataGridViewUF runs
                ' only when one of the two reads succeeded.
                Me.DataGridView3.DataSource = TBProduto
                DataGridView3.DataSource = TBProduto.DefaultView
                FormataDataGridViewUF(DataGridView3)
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Follows the UF import step for step, but targets DataGridView4 and formats it with
    ''' FormataDataGridViewRef.
    ''' </summary>
    Private Sub btnUploadExcelRef_Click(sender As Object, e As EventArgs) Handles btnUploadExcelRef.Click
        If Not MatrizImportarSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
        End If

        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        DataGridView4.Columns.Clear()
        Dim diretorio As String = ""
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            diretorio = openFileDialog.FileName

            Dim Mensagem As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            Mensagem &= vbNewLine & "Origem: " & diretorio
            Mensagem &= vbNewLine & "Dados na Aba: [Plan1$]"
            Mensagem &= vbNewLine & "Excel Versão: 2007"
            Mensagem &= vbNewLine & vbNewLine & "Continua?"

            If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            Me.DataGridView4.DataSource = Nothing
            Me.DataGridView4.Rows.Clear()
            Me.DataGridView4.Columns.Clear()

            Dim Provider As String
            Provider = Funcoes.RetornaProviderExcel(diretorio)

            Dim ADProduto As New System.Data.OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", Provider)
            Dim TBProduto As New System.Data.DataTable

            Try
                Try
                    ADProduto.Fill(TBProduto)
                Catch ex As Exception
                    'MAIOR QUE 255 COLUNAS
                    Try
                        Dim ExportarExcel As New ExportarExcelUsingOpenXml
                        ExportarExcel.ImportExcel(TBProduto, diretorio, Nothing, Nothing)
                    Catch exc As Exception
                        Throw New Exception(exc.Message)
                    End Try
                End Try
                Me.DataGridView4.DataSource = TBProduto
                DataGridView4.DataSource = TBProduto.DefaultView
                FormataDataGridViewRef(DataGridView4)

                ' Unlike the UF import, Acao becomes "I" only after the sheet has loaded and been
                ' formatted. A cancel, a declined prompt or a read error leaves Acao unchanged.
                Acao = "I"
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try

        End If
    End Sub


    ''' <summary>
    ''' The export and upload buttons of the association tab only bring TabImpExp forward. They read
    ''' and write no data themselves.
    ''' </summary>
    Private Sub btnExportExcelAss_Click(sender As Object, e As EventArgs) Handles btnExportExcelAss.Click
        TabControl1.SelectTab("TabImpExp")
    End Sub

    Private Sub btnUploadExcelAss_Click(sender As Object, e As EventArgs) Handles btnUploadExcelAss.Click
        TabControl1.SelectTab("TabImpExp")
    End Sub

    ''' <summary>
    ''' Only a selection of more than one row is rejected, so with zero or one row selected,
    ''' DataGridView9 is unlocked for editing. IncUpd "A" marks edit mode, and Save stays enabled
    ''' until a row change or a delete resets the buttons.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click

        If DataGridView8.SelectedRows.Count > 1 Then
            MsgBox("Favor selecionar apenas uma linha para edição.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        DataGridView9.AllowUserToResizeColumns = False
        DataGridView9.AllowUserToAddRows = False
        DataGridView9.AllowUserToResizeRows = True
        DataGridView9.RowHeadersVisible = True
        DataGridView9.ReadOnly = False

        btnRefreshAss.Enabled = True
        btnEditar.Enabled = False
        btnSalvarAss.Enabled = True
        btnExcluirAss.Enabled = True
        btnExportExcelAss.Enabled = True
        btnUploadExcelAss.Enabled = True

        IncUpd = "A"

    End Sub

    ''' <summary>
    ''' Checks run in order: an empty grid first, then permission, then confirmation. Every selected
    ''' row of DataGridView8 is then deleted through a connection built from ConnectionStringDB2.
    ''' </summary>
    Private Sub btnExcluirAss_Click(sender As Object, e As EventArgs) Handles btnExcluirAss.Click
        If Me.DataGridView8.RowCount = 0 Then MsgBox("Não Há Dados para Excluir", 48) : Exit Sub

        If Not MatrizManutencaoSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
        End If

        If MsgBox("Deseja Excluir Linhas Selecionadas ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then Exit Sub

        ' cn and cmd are locals, independent of the form-level cmd that the RowEnter handlers
        ' share.
        Dim cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim SQL As String = ""

        cn.ConnectionString = ConnectionStringDB2

        cmd.Connection = cn

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()


            ' Each pass reuses one command, rebuilding the same text and clearing its parameters
            ' so exactly eight values are bound per row. Each DELETE runs alone, with no
            ' transaction in this method. For example, if three rows are selected and the second
            ' fails, the first is gone, the error is shown and the buttons are left as they were.
            For linha As Integer = 0 To Me.DataGridView8.SelectedRows.Count - 1

                SQL = "DELETE EFDMatrizProtocolosProdutosUF "
                SQL += " WHERE Protocolo = ?"
                SQL += " AND UFOrigem = ?"
                SQL += " AND UFDestino = ?"
                SQL += " AND Produto = ?"
                SQL += " AND TipoAcordo = ?"
                SQL += " AND VigenciaInicio = ?"
                SQL += " AND VigenciaInicioUF = ?"
                SQL += " AND VigenciaInicioProduto = ?"

                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                ' The protocol comes from txtProtocolosAss, not from the row, so the selected rows
                ' must belong to the protocol shown there. The other seven keys come from the row,
                ' in the order of the "?" marks.
                cmd.Parameters.AddWithValue("?", Me.txtProtocolosAss.Text.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView8.SelectedRows(linha).Cells("UFOrigem").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView8.SelectedRows(linha).Cells("UFDestino").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView8.SelectedRows(linha).Cells("Produto").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("?", Me.DataGridView8.SelectedRows(linha).Cells("TipoAcordo").Value.ToString.Trim)
                ' Date keys pass the raw cell values rather than trimmed strings, so AddWithValue
                ' infers the parameter type from each cell's value type.
                cmd.Parameters.AddWithValue("?", Me.DataGridView8.SelectedRows(linha).Cells("VigenciaInicio").Value)
                cmd.Parameters.AddWithValue("?", Me.DataGridView8.SelectedRows(linha).Cells("VigenciaInicioUF").Value)
                cmd.Parameters.AddWithValue("?", Me.DataGridView8.SelectedRows(linha).Cells("VigenciaInicioProduto").Value)
                cmd.ExecuteNonQuery()

            Next

        Catch ex As OleDbException

            ' Exit Sub inside a Catch still runs the Finally block, so the connection closes. The
            ' success message and the button reset are skipped.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO") : Exit Sub

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO") : Exit Sub

        Finally

            If cn.State = ConnectionState.Open Then cn.Close()

        End Try

        ' The grid is not reloaded here, so deleted rows stay visible until the user refreshes it.
        MsgBox("Processamento Efetuado Com Sucesso! Faça Refresh da GRID", MsgBoxStyle.Information, "MENSAGEM")

        btnRefreshAss.Enabled = True
        btnEditar.Enabled = True
        btnSalvarAss.Enabled = False
        btnExcluirAss.Enabled = True
        btnExportExcelAss.Enabled = True
        btnUploadExcelAss.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads into DataGridView9 the rows matching the keys of the entered DataGridView8 row. The
    ''' negative-index check ignores header events.
    ''' </summary>
    Private Sub DataGridView8_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView8.RowEnter
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If DataGridView8.Rows.Count = 0 Then Exit Sub

        DataGridView9.Columns.Clear()
        SQL = " SELECT "
        SQL += " Protocolo,"
        SQL += " VigenciaInicio,"
        SQL += " UFOrigem,"
        SQL += " UFDestino,"
        SQL += " VigenciaInicioUF,"
        SQL += " Produto,"
        SQL += " VigenciaInicioProduto,"
        SQL += " SaidaCST0InterEst,"
        SQL += " SaidaCST0InterEst_cBenef,"
        SQL += " IVAOpeIntInterEsp,"
        SQL += " IVAReduzidoOpeIntInterEst,"
        SQL += " IVAAjustadoInterEst,"
        SQL += " IVAReduzidoAjustadoInterEst,"
        SQL += " IVAAjustadoImpInterEst,"
        SQL += " IVAReduzidoImpInterEst,"
        SQL += " IVAAjustado7InterEst,"
        SQL += " IVAReduzidoAjustado7InterEst,"
        SQL += " SaidaCST2InterEst,"
        SQL += " SaidaCST2InterEst_cBenef,"
        SQL += " IVAOpeIntAtcInterEst,"
        SQL += " IVAReduzidoAtcInterEst,"
        SQL += " IVAAjustadoAtcInterEst,"
        SQL += " IVAReduzidoAjustadoAtcInterEst,"
        SQL += " IVAAjustadoImpAtcInterEst,"
        SQL += " IVAReduzidoImpAtcInterEst,"
        SQL += " IVAAjustadoAtc7InterEst,"
        SQL += " IVAReduzidoAjustadoAtc7InterEst,"
        SQL += " SaidaCSTInterEst,"
        SQL += " SaidaCSTInterEst_cBenef,"
        SQL += " IVAOpeIntVarInterEst,"
        SQL += " IVAReduzidoVarInterEst,"
        SQL += " IVAAjustadoVarInterEst,"
        SQL += " IVAReduzidoAjustadoVarInterEst,"
        SQL += " IVAAjustadoImpVarInterEst,"
        SQL += " IVAReduzidoImpVarInterEst,"
        SQL += " IVAAjustadoVar7InterEst,"
        SQL += " IVAReduzidoAjustadoVar7InterEst,"
        SQL += " TipoAcordo"
        SQL += " FROM EFDMatrizProtocolosProdutosUF with (nolock)"

        ' Dates are written into the SQL text as literals by Funcoes.SQLDate, while text keys are
        ' bound as parameters. The five "?" marks are, in order, Protocolo, Produto, UFOrigem,
        ' UFDestino and TipoAcordo, and the AddWithValue calls below must keep that order.
        SQL &= " WHERE Protocolo like ?"
        ' VigenciaInicio comes from txtVigenciaInicioAss, not from the row. The other two dates
        ' come from the entered row's cells.
        SQL &= " AND VigenciaInicio =" & Funcoes.SQLDate(Me.txtVigenciaInicioAss.Text, "S", "DATE")
        SQL += " AND Produto = ?"
        SQL &= " AND VigenciaInicioProduto =" & Funcoes.SQLDate(DataGridView8.Rows(e.RowIndex).Cells("VigenciaInicioProduto").Value, "S", "DATE")
        SQL += " AND UFOrigem = ?"
        SQL += " AND UFDestino = ?"
        SQL &= " AND VigenciaInicioUF =" & Funcoes.SQLDate(DataGridView8.Rows(e.RowIndex).Cells("VigenciaInicioUF").Value, "S", "DATE")
        SQL += " AND TipoAcordo = ?"


        Dim ds As New System.Data.DataSet
        Dim da As New System.Data.OleDb.OleDbDataAdapter

        ' cmd is the shared form-level command and gets no connection here, so it must already
        ' carry one when a row is entered.
        cmd.CommandText = SQL
        cmd.Parameters.Clear()
        ' The protocol is a prefix match. For example, txtProtocoloExp "ABC" becomes "ABC%", which
        ' matches both "ABC" and "ABC-1", so one entered row can return rows of several protocols.
        cmd.Parameters.AddWithValue("?", Me.txtProtocoloExp.Text & "%")
        cmd.Parameters.AddWithValue("?", DataGridView8.Rows(e.RowIndex).Cells("Produto").Value.ToString.Trim)
        cmd.Parameters.AddWithValue("?", DataGridView8.Rows(e.RowIndex).Cells("UFOrigem").Value.ToString)
        cmd.Parameters.AddWithValue("?", DataGridView8.Rows(e.RowIndex).Cells("UFDestino").Value.ToString)
        cmd.Parameters.AddWithValue("?", DataGridView8.Rows(e.RowIndex).Cells("TipoAcordo").Value.ToString.Trim)
        da.SelectCommand = cmd

        ' The Try has no Catch. Parameters are cleared even if Fill fails, and the error then
        ' propagates out of the handler.
        ds.Tables.Clear()
        Try
            da.Fill(ds)
        Finally
            cmd.Parameters.Clear()
        End Try

        Dim dv As DataView
        ' "Table" is the name the adapter gives the first result table when no name is supplied.
        dv = New DataView(ds.Tables("Table"))

        Me.DataGridView9.DataSource = dv
        Me.DataGridView9.AllowUserToResizeColumns = True

        FormataDataGridViewAss(DataGridView9)
        ' All three check boxes are re-checked before AtivarColunasGrid runs. That call therefore
        ' sees them all checked on every row entry, whatever the user had unchecked before.
        chkIndustrial.Checked = True
        chkAtacado.Checked = True
        chkVarejo.Checked = True
        AtivarColunasGrid(DataGridView9)

        ' Save stays disabled until btnEditar is pressed.
        btnRefreshAss.Enabled = True
        btnEditar.Enabled = True
        btnSalvarAss.Enabled = False
        btnExcluirAss.Enabled = True
        btnExportExcelAss.Enabled = True
        btnUploadExcelAss.Enabled = True

    End Sub

    ''' <summary>
    ''' Lists the products of the entered pair in DataGridView8. It also clears DataGridView9, so
    ''' the detail grid never keeps a product from a previously entered pair.
    ''' </summary>
    Private Sub dtgProtocolosUF_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dtgProtocolosUF.RowEnter
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If dtgProtocolosUF.Rows.Count = 0 Then Exit Sub

        DataGridView9.Columns.Clear()
        DataGridView8.Columns.Clear()
        SQL = " SELECT Protocolo,"
        SQL += " VigenciaInicio,"
        SQL += " UFOrigem,"
        SQL += " UFDestino,"
        SQL += " VigenciaInicioUF,"
        SQL += " Produto,"
        SQL += " VigenciaInicioProduto,"
        SQL += " TipoAcordo"

        SQL += " FROM EFDMatrizProtocolosProdutosUF WITH (NOLOCK)"
        SQL &= " WHERE Protocolo = ?"
        ' Dates here are formatted for SMALLDATETIME, whereas DataGridView8_RowEnter formats them
        ' for DATE. The four "?" marks are Protocolo, UFOrigem, UFDestino and TipoAcordo, in that
        ' order.
        SQL &= " AND VigenciaInicio = " & Funcoes.SQLDate(dtgProtocolosUF.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
        SQL &= " AND UFOrigem = ?"
        SQL &= " AND UFDestino = ?"
        SQL &= " AND VigenciaInicioUF = " & Funcoes.SQLDate(dtgProtocolosUF.Rows(e.RowIndex).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
        SQL &= " AND TipoAcordo = ?"
        SQL &= " ORDER BY Protocolo,VigenciaInicio"

        Dim ds As New System.Data.DataSet
        Dim da As New System.Data.OleDb.OleDbDataAdapter

        cmd.CommandText = SQL
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", dtgProtocolosUF.Rows(e.RowIndex).Cells("Protocolo").Value.ToString)
        cmd.Parameters.AddWithValue("?", dtgProtocolosUF.Rows(e.RowIndex).Cells("UFOrigem").Value.ToString)
        cmd.Parameters.AddWithValue("?", dtgProtocolosUF.Rows(e.RowIndex).Cells("UFDestino").Value.ToString)
        cmd.Parameters.AddWithValue("?", dtgProtocolosUF.Rows(e.RowIndex).Cells("TipoAcordo").Value.ToString)
        da.SelectCommand = cmd

        ds.Tables.Clear()
        Try
            da.Fill(ds)
        Finally
            cmd.Parameters.Clear()
        End Try

        Dim dv As DataView
        dv = New DataView(ds.Tables("Table"))

        Me.DataGridView8.DataSource = dv
        Me.lblStatusDataGridView1.Text = "Qtde Registros : " & Me.DataGridView8.Rows.Count

        ' These columns are hidden, not removed. The WHERE clause makes their values equal on
        ' every row, yet DataGridView8_RowEnter and btnExcluirAss_Click still read UFOrigem,
        ' UFDestino and VigenciaInicioUF from these cells.
        Me.DataGridView8.Columns("Protocolo").Visible = False
        Me.DataGridView8.Columns("UFOrigem").Visible = False
        Me.DataGridView8.Columns("UFDestino").Visible = False
        Me.DataGridView8.Columns("VigenciaInicioUF").Visible = False

        FormataDataGridViewAss(DataGridView8)
    End Sub

    ''' <summary>
    ''' Filters the UF rows of the protocol current in dtgProtocolos and shows them in
    ''' DataGridView3. The results replace whatever the grid held, including rows loaded from a
    ''' spreadsheet. DataGridView3 must already have rows.
    ''' </summary>
    Private Sub btnFiltroUf_Click(sender As Object, e As EventArgs) Handles btnFiltroUf.Click

        If Me.DataGridView3.RowCount = 0 Then
            MsgBox("Favor Selecionar uma UF.", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
        End If

        If Me.txtPesquisaUf.Text = "" Then
            MsgBox("Favor Digitar uma UF.", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
        End If

        ' Length is checked on the untrimmed text, so spaces count: "SP " fails, while " S" passes
        ' and is then compared exactly as typed.
        If Me.txtPesquisaUf.Text.Length <> 2 Then
            MsgBox("Favor Digitar uma UF Válida.", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
        End If

        If dtgProtocolos.CurrentRow Is Nothing Then
            MsgBox("Favor Selecionar um Protocolo.", MsgBoxStyle.Information, "MENSAGEM") : Exit Sub
        End If


        Me.DataGridView3.Columns.Clear()
        Me.DataGridView3.DataSource = Nothing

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


        ' The protocol is matched exactly. Origin and destination filters below use a contains
        ' match on the trimmed combo text.
        SQL &= " WHERE Protocolo = ?"
        ' VigenciaInicio is written in as a literal. Protocolo and TipoAcordo are the first two
        ' parameters.
        SQL &= " AND VigenciaInicio =" & Funcoes.SQLDate(dtgProtocolos.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "DATE")
        SQL &= " AND TipoAcordo = ?"

        ' The optional conditions add their "?" marks in the same order as the conditional
        ' AddWithValue calls below, so marks and values stay equal in number. For example, with
        ' origin "SP", an empty destination and search "RJ", the values are the protocol, the
        ' type, "%SP%", "RJ" and "RJ".
        If Me.cmbUFOrigemUF.Text.Length > 0 Then
            SQL &= " AND UFOrigem LIKE ?"
        End If

        If cmbUFDestinoUF.Text.Length > 0 Then
            SQL &= " AND  UFDestino like ?"
        End If

        ' The state typed in the search box is either end of the pair.
        SQL &= " AND (UFOrigem = ? OR UFDestino = ?)"

        SQL &= " Order by Protocolo,VigenciaInicio,UFOrigem"

        cmd.CommandText = SQL

        Dim ds As New System.Data.DataSet
        Dim da As New System.Data.OleDb.OleDbDataAdapter


        cmd.CommandText = SQL
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", dtgProtocolos.CurrentRow.Cells("Protocolo").Value.ToString)
        cmd.Parameters.AddWithValue("?", dtgProtocolos.CurrentRow.Cells("TipoAcordo").Value.ToString)
        ' The test is on untrimmed text, so a combo holding only spaces adds "%%", which matches
        ' every non-null value and so does not narrow the results.
        If Me.cmbUFOrigemUF.Text.Length > 0 Then
            cmd.Parameters.AddWithValue("?", "%" & cmbUFOrigemUF.Text.Trim & "%")
        End If
        If cmbUFDestinoUF.Text.Length > 0 Then
            cmd.Parameters.AddWithValue("?", "%" & cmbUFDestinoUF.Text.Trim & "%")
        End If
        cmd.Parameters.AddWithValue("?", Me.txtPesquisaUf.Text)
        cmd.Parameters.AddWithValue("?", Me.txtPesquisaUf.Text)
        da.SelectCommand = cmd

        ds.Tables.Clear()
        Try
            da.Fill(ds)
        Finally
            cmd.Parameters.Clear()
        End Try

        Dim dv As DataView
        dv = New DataView(ds.Tables("Table"))

        ' Results are formatted with FormataDataGridViewAss, not with the FormataDataGridViewUF
        ' used after a spreadsheet import.
        DataGridView3.DataSource = dv
        FormataDataGridViewAss(DataGridView3)

    End Sub


End Class
