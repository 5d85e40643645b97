' Runs the lookup searches for the protocol association screen, which drill down through three
' levels. A protocol row in dtgProtocolosAss scopes the UF-pair search into dtgProtocolosUF and
' the product search into dtgProtocolosProdutos, and the current UF row then scopes the per-UF
' product search into DataGridView8. Every search writes the form-level SQL string and the shared
' cmd command, fills a new DataSet through a new OleDbDataAdapter, binds a DataView of the result
' and hides key columns. The rest of the code maps column names to headers, shows or hides and
' colours the industrial, wholesale and retail column groups from three checkboxes, and exports
' DataGridView5 to Excel.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the per-UF product search when Enter is pressed in the product filter box, so the user
    ''' does not have to click btnPesquisarProdutoDatagridview1.
    ''' </summary>
    Private Sub txtPesquisarProdutoDatagridView8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPesquisarProdutoDatagridView8.KeyPress
        ' Character code 13 is the carriage return that the Enter key sends; all other keystrokes
        ' fall through and the handler does nothing.
        If Asc(e.KeyChar) = 13 Then
            ' The query reads every key from SelectedRows(0) of the UF grid, so at least one
            ' selected row is required. A current row alone is not enough.
            If Me.dtgProtocolosUF.SelectedRows.Count = 0 Then
                MsgBox("Favor Fazer uma Seleção no Grid UFs.", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            ' Removing the old columns and data source lets the grid regenerate its columns from
            ' the new result, so the column names used below always come from this query.
            Me.DataGridView8.Columns.Clear()
            Me.DataGridView8.DataSource = Nothing

            SQL = " SELECT Protocolo,"
            SQL &= " VigenciaInicio,"
            SQL &= " UFOrigem,"
            SQL &= " UFDestino,"
            SQL &= " VigenciaInicioUF,"
            SQL &= " Produto,"
            SQL &= " VigenciaInicioProduto"
            SQL &= " FROM EFDMatrizProtocolosProdutosUF with (nolock)"
            ' All five key values come from the selected UF row, including Protocolo and
            ' VigenciaInicio. This path adds no TipoAcordo condition and does not trim the filter
            ' text, unlike the button handler.
            SQL += " WHERE Protocolo = " & Funcoes.aspas(dtgProtocolosUF.Rows.Item(dtgProtocolosUF.SelectedRows(0).Index).Cells("Protocolo").Value.ToString)
            SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgProtocolosUF.Rows.Item(dtgProtocolosUF.SelectedRows(0).Index).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
            SQL += " AND UFOrigem = " & Funcoes.aspas(dtgProtocolosUF.Rows.Item(dtgProtocolosUF.SelectedRows(0).Index).Cells("UFOrigem").Value.ToString)
            SQL += " AND UFDestino = " & Funcoes.aspas(dtgProtocolosUF.Rows.Item(dtgProtocolosUF.SelectedRows(0).Index).Cells("UFDestino").Value.ToString)
            SQL += " AND VigenciaInicioUF = " & Funcoes.SQLDate(dtgProtocolosUF.Rows.Item(dtgProtocolosUF.SelectedRows(0).Index).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
            ' Single quotes are doubled so the text stays inside the literal, and the % wildcards
            ' make it a contains match. For example, typing D'AGUA gives Produto like '%D''AGUA%'.
            ' An empty box matches every product of the UF pair, because this path has no
            ' empty-text check.
            SQL += " AND Produto like '%" & txtPesquisarProdutoDatagridView8.Text.Replace("'", "''") & "%'"
            SQL += " Order by Protocolo,VigenciaInicio"

            ' cmd is shared by all the searches on the form. Each one overwrites CommandText
            ' before it fills, so the adapter runs only the query that was built last.
            Me.cmd.CommandText = SQL

            Dim DS As New DataSet
            Dim DT As DataView
            Dim DAapXProdutos As New OleDbDataAdapter
            DAapXProdutos.SelectCommand = cmd

            DS.Tables.Clear()
            ' When Fill is given no table name, ADO.NET names the first result table "Table",
            ' which is the name the DataView looks up.
            DAapXProdutos.Fill(DS)
            DT = New DataView(DS.Tables("Table"))
            Me.DataGridView8.DataSource = DT

            ' The count is read from the bound grid after binding, so it shows the rows of this
            ' search only.
            Me.lblStatusDataGridView1.Text = "Qtde Registros : " & Me.DataGridView8.Rows.Count
            FormataDataGridViewAss(Me.DataGridView8)
            ' These columns are only looked up by name after binding. Each name must appear in the
            ' SELECT list, otherwise the lookup returns Nothing and setting Visible throws.
            Me.DataGridView8.Columns("Protocolo").Visible = False
            Me.DataGridView8.Columns("UFOrigem").Visible = False
            Me.DataGridView8.Columns("UFDestino").Visible = False
            Me.DataGridView8.Columns("VigenciaInicioUF").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Searches the products of the protocol row that is current in dtgProtocolosAss, filtered by
    ''' the text typed in txtPesquisaProduto.
    ''' </summary>
    Private Sub btnPesquisarProduto_Click(sender As Object, e As EventArgs) Handles btnPesquisarProduto.Click

        ' The guard checks for rows rather than for a current row. The query below dereferences
        ' CurrentRow, so it relies on the grid having a current row whenever it has any rows.
        If Me.dtgProtocolosAss.Rows.Count = 0 Then
            MsgBox("Favor Selecionar um Protocolo.", MsgBoxStyle.Information, "MENSAGEM")

        Else
            If Me.txtPesquisaProduto.Text = "" Then
                MsgBox("Favor Digitar um Produto Para Pesquisa.", MsgBoxStyle.Information, "MENSAGEM")
                Me.txtPesquisaProduto.Focus()
            Else

                Me.dtgProtocolosProdutos.Columns.Clear()
                Me.dtgProtocolosProdutos.DataSource = Nothing

                SQL = " SELECT Protocolo,"
                SQL &= " VigenciaInicio,"
                SQL &= " Produto,"
                SQL &= " VigenciaInicioProduto,"
                SQL &= " VigenciaFinalProduto,"
                SQL &= " TipoAcordo"
                SQL &= " FROM EFDMatrizProtocolosProdutos e WITH (NOLOCK)"
                ' Protocolo, VigenciaInicio and TipoAcordo together identify the chosen protocol
                ' entry. All three are taken from the same current row, so the filters stay
                ' consistent with each other.
                SQL += " WHERE Protocolo = " & Funcoes.aspas(Me.dtgProtocolosAss.CurrentRow.Cells("Protocolo").Value.ToString)
                SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(Me.dtgProtocolosAss.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo = " & Funcoes.aspas(Me.dtgProtocolosAss.CurrentRow.Cells("TipoAcordo").Value.ToString)
                ' The text is trimmed and its quotes are doubled before it goes into a contains
                ' match. For example, " arroz " becomes Produto LIKE '%arroz%'.
                SQL += " AND Produto LIKE '%" & Me.txtPesquisaProduto.Text.Trim.Replace("'", "''") & "%'"
                ' The query groups by every selected column and has no aggregates, so it acts like
                ' DISTINCT. Two identical product rows come back as one.
                SQL += " GROUP BY Protocolo, VigenciaInicio, Produto, VigenciaInicioProduto,VigenciaFinalProduto, TipoAcordo"

                Dim Ds As New DataSet
                Dim DAaprodutos As New OleDbDataAdapter
                Me.cmd.CommandText = SQL
                DAaprodutos.SelectCommand = cmd
                Ds.Tables.Clear()
                DAaprodutos.Fill(Ds)
                Dim dtProdutos As New DataView(Ds.Tables("Table"))
                Me.dtgProtocolosProdutos.DataSource = dtProdutos

                Me.lblStatus_dtgProtocolosProdutos.Text = "Qtde Registros : " & Me.dtgProtocolosProdutos.Rows.Count
                Me.dtgProtocolosProdutos.Columns("Protocolo").Visible = False

                FormataDataGridViewAss(Me.dtgProtocolosProdutos)

                ' Copies the product filter into the per-UF product box, so a later Enter or
                ' button search there starts with the same text.
                Me.txtPesquisarProdutoDatagridView8.Text = Me.txtPesquisaProduto.Text

                ' With no results, the handler stops before Rows(0), which would otherwise be out
                ' of range. When there are results, the first row is selected as the starting
                ' point for the next drill-down.
                If Me.dtgProtocolosProdutos.RowCount = 0 Then Exit Sub
                Me.dtgProtocolosProdutos.Rows(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the origin and destination UF pairs of the current protocol row that contain the typed
    ''' UF text.
    ''' </summary>
    Private Sub btnPesquisarUfs_Click(sender As Object, e As EventArgs) Handles btnPesquisarUfs.Click

        ' The guard checks the row count of dtgProtocolosAss, whose current row the query below
        ' filters on.
        If Me.dtgProtocolosAss.Rows.Count = 0 Then
            MsgBox("Favor Selecionar um Protocolo.", MsgBoxStyle.Information, "MENSAGEM")
            Me.txtPesquisaProtocoloAss.Focus()

        Else
            If Me.txtPesquisarUFs.Text = "" Then
                MsgBox("Favor Digitar uma UF Para Pesquisa.", MsgBoxStyle.Information, "MENSAGEM")
                Me.txtPesquisarUFs.Focus()
            Else

                ' The grid is emptied before querying. An empty result does not block later UF
                ' searches.
                Me.dtgProtocolosUF.Columns.Clear()
                Me.dtgProtocolosUF.DataSource = Nothing

                SQL = " SELECT Protocolo,"
                SQL &= " VigenciaInicio,"
                SQL &= " UFOrigem,"
                SQL &= " UFDestino,"
                SQL &= " VigenciaInicioUF,"
                SQL &= " TipoAcordo"
                SQL &= " FROM EFDMatrizProtocolosUF WITH (NOLOCK)"
                SQL += " WHERE Protocolo = " & Funcoes.aspas(Me.dtgProtocolosAss.CurrentRow.Cells("Protocolo").Value.ToString)
                SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(Me.dtgProtocolosAss.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo = " & Funcoes.aspas(Me.dtgProtocolosAss.CurrentRow.Cells("TipoAcordo").Value.ToString)
                ' The same trimmed text is tested against both sides. For example, SP matches both
                ' SP to RJ and MG to SP, and the OR is in parentheses so that the protocol filters
                ' above still apply to both branches.
                SQL += " AND (UFOrigem like '%" & Me.txtPesquisarUFs.Text.Trim.Replace("'", "''") & "%' Or UFDestino like '%" & Me.txtPesquisarUFs.Text.Trim.Replace("'", "''") & "%')"
                SQL += " Order by Protocolo,VigenciaInicio,UFOrigem"

                Me.cmd.CommandText = SQL
                Dim Ds As New DataSet
                Dim DAapxprodutos As New OleDbDataAdapter
                Me.cmd.CommandText = SQL
                DAapxprodutos.SelectCommand = cmd
                Ds.Tables.Clear()
                DAapxprodutos.Fill(Ds)
                Dim dtProdutos As New DataView(Ds.Tables("Table"))
                Me.dtgProtocolosUF.DataSource = dtProdutos

                Me.lblStatus_dtgProtocolosUF.Text = "Qtde Registros : " & Me.dtgProtocolosUF.Rows.Count
                ' Protocolo and VigenciaInicio are hidden because every row repeats the values of
                ' the protocol row already shown in dtgProtocolosAss.
                Me.dtgProtocolosUF.Columns("Protocolo").Visible = False
                Me.dtgProtocolosUF.Columns("VigenciaInicio").Visible = False
                FormataDataGridViewAss(Me.dtgProtocolosUF)

                ' Selecting row 0 gives the per-UF product search a UF row to read from as soon as
                ' the results appear. An empty result exits first to avoid an out-of-range index.
                If Me.dtgProtocolosUF.RowCount = 0 Then Exit Sub
                Me.dtgProtocolosUF.Rows(0).Selected = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the products that are tied to one UF pair of the chosen protocol, filtered by the
    ''' product text.
    ''' </summary>
    Private Sub btnPesquisarProdutoDatagridview1_Click(sender As Object, e As EventArgs) Handles btnPesquisarProdutoDatagridview1.Click

        ' This grid is cleared before each search. The guard checks the UF grid, whose current row
        ' supplies the UF pair for the query.
        If Me.dtgProtocolosUF.CurrentRow Is Nothing Then
            MsgBox("Favor Fazer uma Seleção no Grid UFs.", MsgBoxStyle.Information, "MENSAGEM")

        Else
            If Me.txtPesquisarProdutoDatagridView8.Text = "" Then
                MsgBox("Favor Digitar um Referencial Para Pesquisa.", MsgBoxStyle.Information, "MENSAGEM")
                Me.txtPesquisarProdutoDatagridView8.Focus()
            Else

                Me.DataGridView8.Columns.Clear()
                Me.DataGridView8.DataSource = Nothing

                SQL = " SELECT Protocolo,"
                SQL &= " VigenciaInicio,"
                SQL &= " UFOrigem,"
                SQL &= " UFDestino,"
                SQL &= " VigenciaInicioUF,"
                SQL &= " Produto,"
                SQL &= " VigenciaInicioProduto,"
                SQL &= " TipoAcordo"
                SQL &= " FROM EFDMatrizProtocolosProdutosUF with (NOLOCK)"
                ' Protocol, start date and agreement type come from the form's edit fields, while
                ' the UF pair and its start date come from the UF grid's current row. Both sources
                ' feed a single WHERE clause.
                SQL += " WHERE Protocolo = " & Funcoes.aspas(Me.txtProtocolosAss.Text.ToString.Trim)
                ' The date picker's Value is converted to a string with CStr before
                ' Funcoes.SQLDate formats it as a SMALLDATETIME literal, the same way the grid
                ' cell strings are handled.
                SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(CStr(Me.txtVigenciaInicioAss.Value), "S", "SMALLDATETIME")
                SQL += " AND UFOrigem = " & Funcoes.aspas(Me.dtgProtocolosUF.CurrentRow.Cells("UFOrigem").Value.ToString)
                SQL += " AND UFDestino = " & Funcoes.aspas(Me.dtgProtocolosUF.CurrentRow.Cells("UFDestino").Value.ToString)
                SQL += " AND VigenciaInicioUF = " & Funcoes.SQLDate(Me.dtgProtocolosUF.CurrentRow.Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo = " & Funcoes.aspas(Me.cmbTipoAcordoAss.Text.Trim)
                ' Unlike the Enter-key path, the text is trimmed here, and the empty check above
                ' means a search is never run with a blank filter.
                SQL += " AND Produto like '%" & Me.txtPesquisarProdutoDatagridView8.Text.Trim.Replace("'", "''") & "%'"
                SQL += " Order by Protocolo,VigenciaInicio"

                Me.cmd.CommandText = SQL

                Dim DS As New DataSet
                Dim DT As DataView
                Dim DAapXProdutos As New OleDbDataAdapter
                DAapXProdutos.SelectCommand = cmd

                DS.Tables.Clear()
                DAapXProdutos.Fill(DS)
                DT = New DataView(DS.Tables("Table"))
                Me.DataGridView8.DataSource = DT

                Me.lblStatusDataGridView1.Text = "Qtde Registros : " & Me.DataGridView8.Rows.Count

                FormataDataGridViewAss(Me.DataGridView8)

                ' The hidden columns repeat values of the UF row that is already selected. They
                ' must exist in the SELECT list, otherwise the lookup returns Nothing and the
                ' assignment throws.
                Me.DataGridView8.Columns("Protocolo").Visible = False
                Me.DataGridView8.Columns("UFOrigem").Visible = False
                Me.DataGridView8.Columns("UFDestino").Visible = False
                Me.DataGridView8.Columns("VigenciaInicioUF").Visible = False

                ' The first product row is selected only when the search returns rows, so an empty
                ' result never indexes Rows(0).
                If Me.DataGridView8.RowCount = 0 Then Exit Sub
                Me.DataGridView8.Rows(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the display header for a column name, and returns the name unchanged when it is not
    ''' in the table.
    ''' </summary>
    Public Function DicionarioColunasGridProtocolos(NomeColuna As String, Origem As String) As String
        Dim Retorno As String = NomeColuna
        ' The dictionary is rebuilt on every call. Add throws on a repeated key, so every new
        ' entry needs a distinct column name.
        Dim DcionarioColunas As New Dictionary(Of String, String)
        DcionarioColunas.Add("Protocolo", "Protocolo")
        DcionarioColunas.Add("VigenciaInicio", "Vigência Início")
        DcionarioColunas.Add("UFOrigem", "UF Origem")
        DcionarioColunas.Add("UFDestino", "UF Destino")
        DcionarioColunas.Add("VigenciaInicioUF", "Vigência Início UF")
        DcionarioColunas.Add("Produto", "Produto")
        DcionarioColunas.Add("VigenciaInicioProduto", "Vigência Início Produto")
        DcionarioColunas.Add("flagProducao", "Flag Produção")

        ' The three column variants map to one header, so the industrial, wholesale and retail
        ' columns show the same caption and are told apart only by colour and by which ones are
        ' visible.
        DcionarioColunas.Add("SaidaCST0InterEst", "CST Saída")
        DcionarioColunas.Add("SaidaCST2InterEst", "CST Saída")
        DcionarioColunas.Add("SaidaCSTInterEst", "CST Saída")

        DcionarioColunas.Add("IVAOpeIntInterEsp", "IVA/MVA Saída")
        DcionarioColunas.Add("IVAOpeIntAtcInterEst", "IVA/MVA Saída")
        DcionarioColunas.Add("IVAOpeIntVarInterEst", "IVA/MVA Saída")

        DcionarioColunas.Add("IVAReduzidoOpeIntInterEst", "IVA/MVA Reduzido Saída")
        DcionarioColunas.Add("IVAReduzidoAtcInterEst", "IVA/MVA Reduzido Saída")
        DcionarioColunas.Add("IVAReduzidoVarInterEst", "IVA/MVA Reduzido Saída")

        DcionarioColunas.Add("IVAAjustadoInterEst", "IVA/MVA Ajustado Saída")
        DcionarioColunas.Add("IVAAjustadoAtcInterEst", "IVA/MVA Ajustado Saída")
        DcionarioColunas.Add("IVAAjustadoVarInterEst", "IVA/MVA Ajustado Saída")

        DcionarioColunas.Add("IVAReduzidoAjustadoInterEst", "IVA/MVA Ajustado Reduzido Saída")
        DcionarioColunas.Add("IVAReduzidoAjustadoAtcInterEst", "IVA/MVA Ajustado Reduzido Saída")
        DcionarioColunas.Add("IVAReduzidoAjustadoVarInterEst", "IVA/MVA Ajustado Reduzido Saída")

        DcionarioColunas.Add("IVAAjustadoImpInterEst", "IVA/MVA Importação Saída")
        DcionarioColunas.Add("IVAAjustadoImpAtcInterEst", "IVA/MVA Importação Saída")
        DcionarioColunas.Add("IVAAjustadoImpVarInterEst", "IVA/MVA Importação Saída")

        DcionarioColunas.Add("IVAReduzidoImpInterEst", "IVA/MVA Importação Reduzido Saída")
        DcionarioColunas.Add("IVAReduzidoImpAtcInterEst", "IVA/MVA Importação Reduzido Saída")
        DcionarioColunas.Add("IVAReduzidoImpVarInterEst", "IVA/MVA Importação Reduzido Saída")

        DcionarioColunas.Add("IVAAjustado7InterEst", "IVA/MVA Ajustado Saída 7")
        DcionarioColunas.Add("IVAAjustadoAtc7InterEst", "IVA/MVA Ajustado Saída 7")
        DcionarioColunas.Add("IVAAjustadoVar7InterEst", "IVA/MVA Ajustado Saída 7")

        DcionarioColunas.Add("IVAReduzidoAjustado7InterEst", "IVA/MVA Ajustado Reduzido Saída 7")
        DcionarioColunas.Add("IVAReduzidoAjustadoAtc7InterEst", "IVA/MVA Ajustado Reduzido Saída 7")
        DcionarioColunas.Add("IVAReduzidoAjustadoVar7InterEst", "IVA/MVA Ajustado Reduzido Saída 7")


        DcionarioColunas.Add("SaidaCST0InterEst_cBenef", "CST Saída Código Benefício")
        DcionarioColunas.Add("SaidaCST2InterEst_cBenef", "CST Saída Código Benefício")
        DcionarioColunas.Add("SaidaCSTInterEst_cBenef", "CST Saída Código Benefício")

        ' A name that is not listed, for example "TipoAcordo", falls through to the default and is
        ' returned unchanged.
        If DcionarioColunas.ContainsKey(NomeColuna) Then
            Retorno = DcionarioColunas.Item(NomeColuna)
        End If

        Return Retorno
    End Function

    ''' <summary>
    ''' Shows each of the three tax column groups according to its checkbox and paints each group in
    ''' that checkbox's colours.
    ''' </summary>
    Private Sub AtivarColunasGrid(ByRef dgv As DataGridView)

        ' An unbound grid has no columns, so the handler returns early. After that, all thirty
        ' named columns must exist, because a missing name makes the lookup return Nothing and the
        ' assignment throws.
        If dgv.Columns.Count = 0 Then
            Exit Sub
        End If

        ' The ten columns with no Atc or Var marker, including SaidaCST0InterEst and its _cBenef
        ' code, follow chkIndustrial.
        dgv.Columns("SaidaCST0InterEst").Visible = chkIndustrial.Checked
        dgv.Columns("IVAOpeIntInterEsp").Visible = chkIndustrial.Checked
        dgv.Columns("IVAReduzidoOpeIntInterEst").Visible = chkIndustrial.Checked
        dgv.Columns("IVAAjustadoInterEst").Visible = chkIndustrial.Checked
        dgv.Columns("IVAReduzidoAjustadoInterEst").Visible = chkIndustrial.Checked
        dgv.Columns("IVAAjustadoImpInterEst").Visible = chkIndustrial.Checked
        dgv.Columns("IVAReduzidoImpInterEst").Visible = chkIndustrial.Checked
        dgv.Columns("IVAAjustado7InterEst").Visible = chkIndustrial.Checked
        dgv.Columns("IVAReduzidoAjustado7InterEst").Visible = chkIndustrial.Checked
        dgv.Columns("SaidaCST0InterEst_cBenef").Visible = chkIndustrial.Checked


        ' The Atc columns, with SaidaCST2InterEst as their CST, follow chkAtacado.
        dgv.Columns("SaidaCST2InterEst").Visible = chkAtacado.Checked
        dgv.Columns("IVAOpeIntAtcInterEst").Visible = chkAtacado.Checked
        dgv.Columns("IVAReduzidoAtcInterEst").Visible = chkAtacado.Checked
        dgv.Columns("IVAAjustadoAtcInterEst").Visible = chkAtacado.Checked
        dgv.Columns("IVAReduzidoAjustadoAtcInterEst").Visible = chkAtacado.Checked
        dgv.Columns("IVAAjustadoImpAtcInterEst").Visible = chkAtacado.Checked
        dgv.Columns("IVAReduzidoImpAtcInterEst").Visible = chkAtacado.Checked
        dgv.Columns("IVAAjustadoAtc7InterEst").Visible = chkAtacado.Checked
        dgv.Columns("IVAReduzidoAjustadoAtc7InterEst").Visible = chkAtacado.Checked
        dgv.Columns("SaidaCST2InterEst_cBenef").Visible = chkAtacado.Checked


        ' The Var columns, with SaidaCSTInterEst as their CST, follow chkVarejo.
        dgv.Columns("SaidaCSTInterEst").Visible = chkVarejo.Checked
        dgv.Columns("IVAOpeIntVarInterEst").Visible = chkVarejo.Checked
        dgv.Columns("IVAReduzidoVarInterEst").Visible = chkVarejo.Checked
        dgv.Columns("IVAAjustadoVarInterEst").Visible = chkVarejo.Checked
        dgv.Columns("IVAReduzidoAjustadoVarInterEst").Visible = chkVarejo.Checked
        dgv.Columns("IVAAjustadoImpVarInterEst").Visible = chkVarejo.Checked
        dgv.Columns("IVAReduzidoImpVarInterEst").Visible = chkVarejo.Checked
        dgv.Columns("IVAAjustadoVar7InterEst").Visible = chkVarejo.Checked
        dgv.Columns("IVAReduzidoAjustadoVar7InterEst").Visible = chkVarejo.Checked
        dgv.Columns("SaidaCSTInterEst_cBenef").Visible = chkVarejo.Checked


        ' New style objects are built on each call, so a change to a checkbox's colours shows up
        ' on the grid the next time this method runs.
        Dim CorIndustrialGrid As New DataGridViewCellStyle
        Dim CorAtacadoGrid As New DataGridViewCellStyle
        Dim CorVarejoGrid As New DataGridViewCellStyle

        CorIndustrialGrid.BackColor = chkIndustrial.BackColor
        CorIndustrialGrid.ForeColor = chkIndustrial.ForeColor

        CorAtacadoGrid.BackColor = chkAtacado.BackColor
        CorAtacadoGrid.ForeColor = chkAtacado.ForeColor

        CorVarejoGrid.BackColor = chkVarejo.BackColor
        CorVarejoGrid.ForeColor = chkVarejo.ForeColor


        ' One style instance is shared by all ten columns of a group, so the group's cells always
        ' match the colours of its checkbox.
        dgv.Columns("SaidaCST0InterEst").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("IVAOpeIntInterEsp").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("IVAReduzidoOpeIntInterEst").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("IVAAjustadoInterEst").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("IVAReduzidoAjustadoInterEst").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("IVAAjustadoImpInterEst").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("IVAReduzidoImpInterEst").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("IVAAjustado7InterEst").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("IVAReduzidoAjustado7InterEst").DefaultCellStyle = CorIndustrialGrid
        dgv.Columns("SaidaCST0InterEst_cBenef").DefaultCellStyle = CorIndustrialGrid

        dgv.Columns("SaidaCST2InterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("IVAOpeIntAtcInterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("IVAReduzidoAtcInterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("IVAAjustadoAtcInterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("IVAReduzidoAjustadoAtcInterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("IVAAjustadoImpAtcInterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("IVAReduzidoImpAtcInterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("IVAAjustadoAtc7InterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("IVAReduzidoAjustadoAtc7InterEst").DefaultCellStyle = CorAtacadoGrid
        dgv.Columns("SaidaCST2InterEst_cBenef").DefaultCellStyle = CorAtacadoGrid

        dgv.Columns("SaidaCSTInterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("IVAOpeIntVarInterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("IVAReduzidoVarInterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("IVAAjustadoVarInterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("IVAReduzidoAjustadoVarInterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("IVAAjustadoImpVarInterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("IVAReduzidoImpVarInterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("IVAAjustadoVar7InterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("IVAReduzidoAjustadoVar7InterEst").DefaultCellStyle = CorVarejoGrid
        dgv.Columns("SaidaCSTInterEst_cBenef").DefaultCellStyle = CorVarejoGrid

    End Sub

    ''' <summary>
    ''' Handles all three checkboxes, so ticking any of them reapplies visibility and colours to
    ''' DataGridView9. When the grid has no columns it returns at once.
    ''' </summary>
    Private Sub chkVarejo_CheckedChanged(sender As Object, e As EventArgs) Handles _
        chkVarejo.CheckedChanged, chkAtacado.CheckedChanged, chkIndustrial.CheckedChanged

        AtivarColunasGrid(Me.DataGridView9)
    End Sub

    ''' <summary>
    ''' Exports the DataGridView5 rows to Excel after checking rows and permission, then empties the
    ''' grid.
    ''' </summary>
    Private Sub btnExportExcelExp_Click(sender As Object, e As EventArgs) Handles btnExportExcelExp.Click
        ' An empty grid reopens the NCM search group instead of exporting. The permission flag is
        ' checked only when rows exist, because ElseIf skips it otherwise.
        If Me.DataGridView5.RowCount = 0 Then
            Me.GroupPesqNCM.Visible = True
            Exit Sub
        ElseIf Diversos.MatrizExportarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Headers are replaced with the raw column names so that the exported sheet uses the
        ' database field names rather than the display captions.
        For intColuna As Integer = 0 To Me.DataGridView5.Columns.Count - 1

            Me.DataGridView5.Columns(intColuna).HeaderText = Me.DataGridView5.Columns(intColuna).Name
        Next

        ' The two False arguments are passed unchanged to Funcoes.ExportToExcel, with an empty
        ' string as the second argument.
        Funcoes.ExportToExcel(Me.DataGridView5, "", False, False)
        ' The grid is cleared after the export, so the data has to be searched again before it can
        ' be viewed or exported a second time.
        Me.DataGridView5.Columns.Clear()
        Me.DataGridView5.DataSource = Nothing
    End Sub
End Class
