' Runs a three-level product and UF search over tax protocol tables and shows the results in
' grids. Each search builds one SQL string in the shared SQL member from key values of a selected
' row plus a LIKE term, runs it through the shared cmd, and binds the result as a DataView. The
' current row of dtgProtocolosAss drives the product search and the UF search. The selected UF row
' then drives the per-UF product search into DataGridView8. Column-caption lookup and the
' checkbox-driven visibility and colouring of the interstate CST and IVA/MVA columns work
' alongside these grids.
Imports System.Data.OleDb
Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When Enter is pressed, repeats the per-UF product search into DataGridView8. All five key
    ''' values (Protocolo, VigenciaInicio, UFOrigem, UFDestino, VigenciaInicioUF) come from the
    ''' selected row of dtgProtocolosUF, and TipoAcordo is not filtered. The typed text is neither
    ''' checked for blank nor trimmed, so an empty box builds LIKE '%%', which matches every
    ''' non-null Produto.
    ''' </summary>
    Private Sub txtPesquisarProdutoDatagridView8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPesquisarProdutoDatagridView8.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' SelectedRows(0) is read for every key value below, so with no selection there is
            ' nothing to search by.
            If dtgProtocolosUF.SelectedRows.Count = 0 Then Exit Sub

            ' The grid is emptied before rebinding so its columns are regenerated from the new
            ' result. The Columns("...") lookups below therefore depend on the column names in
            ' this SELECT.
            DataGridView8.Columns.Clear()
            DataGridView8.DataSource = Nothing
            SQL = " SELECT Protocolo,"
            SQL += " VigenciaInicio,"
            SQL += " UFOrigem,"
            SQL += " UFDestino,"
            SQL += " VigenciaInicioUF,"
            SQL += " Produto,"
            SQL += " VigenciaInicioProduto"
            SQL += " FROM EFDMatrizProtocolosProdutosUF with (nolock)"
            ' Every key value comes from the same selected UF row, so only product rows for that
            ' exact protocol, validity start, origin, destination and UF validity are returned.
            SQL += " WHERE Protocolo = " & Funcoes.aspas(dtgProtocolosUF.Rows(dtgProtocolosUF.SelectedRows(0).Index).Cells("Protocolo").Value.ToString)
            SQL += " AND VigenciaInicio = " + Funcoes.SQLDate(dtgProtocolosUF.Rows(dtgProtocolosUF.SelectedRows(0).Index).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
            SQL += " AND UFOrigem = " & Funcoes.aspas(dtgProtocolosUF.Rows(dtgProtocolosUF.SelectedRows(0).Index).Cells("UFOrigem").Value.ToString)
            SQL += " AND UFDestino = " & Funcoes.aspas(dtgProtocolosUF.Rows(dtgProtocolosUF.SelectedRows(0).Index).Cells("UFDestino").Value.ToString)
            SQL += " AND VigenciaInicioUF = " + Funcoes.SQLDate(dtgProtocolosUF.Rows(dtgProtocolosUF.SelectedRows(0).Index).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
            ' Single quotes are doubled so the typed text stays inside the literal: D'AGUA becomes
            ' '%D''AGUA%'. The surrounding % make this a substring match, and any % or _ the user
            ' types still act as wildcards.
            SQL += " AND Produto like '%" + txtPesquisarProdutoDatagridView8.Text.Replace("'", "''") + "%'"
            SQL += " Order by Protocolo,VigenciaInicio"
            cmd.CommandText = SQL
            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter
            da.SelectCommand = cmd
            ds.Tables.Clear()
            ' Fill without a table name puts the rows in a table named "Table", which is the name
            ' the DataView looks up next.
            da.Fill(ds)
            Dim dv As New DataView(ds.Tables("Table"))
            DataGridView8.DataSource = dv
            ' The count is read after binding, so it reflects the rows just fetched.
            lblStatusDataGridView1.Text = "Qtde Registros : " + CStr(DataGridView8.Rows.Count)


            ' The four key columns are hidden after FormataDataGridViewAss runs, so these Visible
            ' settings are the last ones applied in this method.
            FormataDataGridViewAss(DataGridView8)
            DataGridView8.Columns("Protocolo").Visible = False
            DataGridView8.Columns("UFOrigem").Visible = False
            DataGridView8.Columns("UFDestino").Visible = False
            DataGridView8.Columns("VigenciaInicioUF").Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Lists the products of the protocol that is current in dtgProtocolosAss, narrowed by the
    ''' typed text. It then seeds the next-level search box with the same term.
    ''' </summary>
    Private Sub btnPesquisarProduto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisarProduto.Click

        ' This guard tests for rows only, while the filters below read
        ' dtgProtocolosAss.CurrentRow.
        If dtgProtocolosAss.Rows.Count = 0 Then
            MsgBox("Favor Selecionar um Protocolo.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        'SE O CAMPO DE PESQUISA ESTIVER EM BRANCO
        If txtPesquisaProduto.Text = "" Then
            MsgBox("Favor Digitar um Produto Para Pesquisa.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtPesquisaProduto.Focus()
            Exit Sub
        End If


        dtgProtocolosProdutos.Columns.Clear()
        dtgProtocolosProdutos.DataSource = Nothing
        SQL = " SELECT Protocolo,"
        SQL += " VigenciaInicio,"
        SQL += " Produto,"
        SQL += " VigenciaInicioProduto,"
        SQL += " VigenciaFinalProduto,"
        SQL += " TipoAcordo"
        SQL += " FROM EFDMatrizProtocolosProdutos e WITH (NOLOCK)"
        ' The product rows are keyed by Protocolo, VigenciaInicio and TipoAcordo, all taken from
        ' the current protocol row.
        SQL += " WHERE Protocolo = " & Funcoes.aspas(dtgProtocolosAss.CurrentRow.Cells("Protocolo").Value.ToString)
        SQL += " AND VigenciaInicio = " + Funcoes.SQLDate(dtgProtocolosAss.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
        SQL += " AND TipoAcordo = " & Funcoes.aspas(dtgProtocolosAss.CurrentRow.Cells("TipoAcordo").Value.ToString)
        ' Unlike the Enter-key search, this term is trimmed before the single quotes are doubled.
        SQL += " AND Produto LIKE '%" + txtPesquisaProduto.Text.Trim.Replace("'", "''") + "%'"
        ' Grouping on all six selected columns collapses rows that are identical in every column
        ' into one. There is no ORDER BY, so row order is whatever the database returns.
        SQL += " GROUP BY Protocolo, VigenciaInicio, Produto, VigenciaInicioProduto,VigenciaFinalProduto, TipoAcordo"
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        cmd.CommandText = SQL
        da.SelectCommand = cmd
        ds.Tables.Clear()
        da.Fill(ds)

        Dim dv As New DataView(ds.Tables("Table"))
        dtgProtocolosProdutos.DataSource = dv
        lblStatus_dtgProtocolosProdutos.Text = "Qtde Registros : " + CStr(dtgProtocolosProdutos.Rows.Count)
        dtgProtocolosProdutos.Columns("Protocolo").Visible = False

        FormataDataGridViewAss(dtgProtocolosProdutos)
        ' Copies the term so a later Enter or button press on the per-UF product search starts
        ' from the same text.
        txtPesquisarProdutoDatagridView8.Text = txtPesquisaProduto.Text
        ' Rows(0) would throw on an empty result, so the first row is selected only when something
        ' came back.
        If dtgProtocolosProdutos.RowCount = 0 Then Exit Sub
        dtgProtocolosProdutos.Rows(0).Selected = True


    End Sub

    Private Sub btnPesquisarUfs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisarUfs.Click
        ' The filter values below are read from dtgProtocolosAss.CurrentRow, so that grid must
        ' have a current row.
        If dtgProtocolosAss.CurrentRow Is Nothing Then
            MsgBox("Favor Selecionar um Protocolo.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtPesquisaProtocoloAss.Focus()
            Exit Sub
        End If

        'SE O CAMPO DE PESQUISA ESTIVER EM BRANCO
        If txtPesquisarUFs.Text = "" Then
            MsgBox("Favor Digitar uma UF Para Pesquisa.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtPesquisarUFs.Focus()
            Exit Sub
        End If


        ' The grid is rebuilt from the new result, so the Columns("Protocolo") and
        ' Columns("VigenciaInicio") lookups rely on these SELECT names.
        dtgProtocolosUF.Columns.Clear()
        dtgProtocolosUF.DataSource = Nothing
        SQL = " SELECT Protocolo,"
        SQL += " VigenciaInicio,"
        SQL += " UFOrigem,"
        SQL += " UFDestino,"
        SQL += " VigenciaInicioUF,"
        SQL += " TipoAcordo"
        SQL += " FROM EFDMatrizProtocolosUF WITH (NOLOCK)"
        ' The protocol key (Protocolo, VigenciaInicio, TipoAcordo) comes from the current row of
        ' dtgProtocolosAss, as in the product search.
        SQL += " WHERE Protocolo = " & Funcoes.aspas(dtgProtocolosAss.CurrentRow.Cells("Protocolo").Value.ToString)
        SQL += " AND VigenciaInicio = " + Funcoes.SQLDate(dtgProtocolosAss.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
        SQL += " AND TipoAcordo = " & Funcoes.aspas(dtgProtocolosAss.CurrentRow.Cells("TipoAcordo").Value.ToString)
        ' One term matches either side of the UF pair: typing SP returns rows with SP as origin or
        ' as destination. The parentheses keep the OR from bypassing the protocol filters above.
        SQL += " AND (UFOrigem like '%" + txtPesquisarUFs.Text.Trim.Replace("'", "''") + "%' Or UFDestino like '%" + txtPesquisarUFs.Text.Trim.Replace("'", "''") + "%')"
        SQL += " Order by Protocolo,VigenciaInicio,UFOrigem"
        cmd.CommandText = SQL
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        cmd.CommandText = SQL
        da.SelectCommand = cmd
        ds.Tables.Clear()
        da.Fill(ds)

        Dim dv As New DataView(ds.Tables("Table"))
        dtgProtocolosUF.DataSource = dv
        lblStatus_dtgProtocolosUF.Text = "Qtde Registros : " + CStr(dtgProtocolosUF.Rows.Count)
        dtgProtocolosUF.Columns("Protocolo").Visible = False
        dtgProtocolosUF.Columns("VigenciaInicio").Visible = False

        FormataDataGridViewAss(dtgProtocolosUF)
        ' Selecting the first row gives the per-UF product search a row to read from. It is
        ' skipped on an empty result, where Rows(0) would throw.
        If dtgProtocolosUF.RowCount = 0 Then Exit Sub
        dtgProtocolosUF.Rows(0).Selected = True

    End Sub

    ''' <summary>
    ''' Button form of the per-UF product search. Protocolo, VigenciaInicio and TipoAcordo come from
    ''' the edit controls txtProtocolosAss, txtVigenciaInicioAss and cmbTipoAcordoAss, not from a
    ''' grid row. The UF fields come from the current row of dtgProtocolosUF, so results appear only
    ''' when those controls agree with that row. It also returns TipoAcordo, which the Enter-key
    ''' version does not.
    ''' </summary>
    Private Sub btnPesquisarProdutoDatagridview1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisarProdutoDatagridview1.Click

        ' Needs a current row in the UF grid, since the filters below are read from it.
        If dtgProtocolosUF.CurrentRow Is Nothing Then
            MsgBox("Favor Fazer uma Seleção no Grid UFs.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        'SE O CAMPO DE PESQUISA ESTIVER EM BRANCO
        If txtPesquisarProdutoDatagridView8.Text = "" Then
            MsgBox("Favor Digitar um Referencial Para Pesquisa.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            txtPesquisarProdutoDatagridView8.Focus()
            Exit Sub
        End If


        DataGridView8.Columns.Clear()
        DataGridView8.DataSource = Nothing
        SQL = " SELECT Protocolo,"
        SQL += " VigenciaInicio,"
        SQL += " UFOrigem,"
        SQL += " UFDestino,"
        SQL += " VigenciaInicioUF,"
        SQL += " Produto,"
        SQL += " VigenciaInicioProduto,"
        SQL += " TipoAcordo"
        SQL += " FROM EFDMatrizProtocolosProdutosUF with (NOLOCK)"
        SQL += " WHERE Protocolo = " & Funcoes.aspas(txtProtocolosAss.Text.ToString.Trim)
        ' CStr turns the control's Value into text so it can go through the same SQLDate call used
        ' for grid cell values.
        SQL += " AND VigenciaInicio = " + Funcoes.SQLDate(CStr(txtVigenciaInicioAss.Value), "S", "SMALLDATETIME")
        ' UFOrigem, UFDestino and VigenciaInicioUF come from CurrentRow, while the Enter-key
        ' version reads SelectedRows(0).
        SQL += " AND UFOrigem = " & Funcoes.aspas(dtgProtocolosUF.CurrentRow.Cells("UFOrigem").Value.ToString)
        SQL += " AND UFDestino = " & Funcoes.aspas(dtgProtocolosUF.CurrentRow.Cells("UFDestino").Value.ToString)
        SQL += " AND VigenciaInicioUF = " + Funcoes.SQLDate(dtgProtocolosUF.CurrentRow.Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")
        SQL += " AND TipoAcordo = " & Funcoes.aspas(cmbTipoAcordoAss.Text.Trim)
        ' Trimmed and with quotes doubled, as in the other button searches.
        SQL += " AND Produto like '%" + txtPesquisarProdutoDatagridView8.Text.Trim.Replace("'", "''") + "%'"
        SQL += " Order by Protocolo,VigenciaInicio"
        cmd.CommandText = SQL
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        da.SelectCommand = cmd
        ds.Tables.Clear()
        da.Fill(ds)
        Dim dv As New DataView(ds.Tables("Table"))
        DataGridView8.DataSource = dv
        lblStatusDataGridView1.Text = "Qtde Registros : " + CStr(DataGridView8.Rows.Count)


        FormataDataGridViewAss(DataGridView8)
        DataGridView8.Columns("Protocolo").Visible = False
        DataGridView8.Columns("UFOrigem").Visible = False
        DataGridView8.Columns("UFDestino").Visible = False
        DataGridView8.Columns("VigenciaInicioUF").Visible = False

        ' With an empty result, the Rows(0) selection would throw, so the method stops here.
        If DataGridView8.RowCount = 0 Then Exit Sub
        DataGridView8.Rows(0).Selected = True


    End Sub
    ''' <summary>
    ''' Returns the display caption for a grid column name. A name not in the table is returned
    ''' unchanged, for example TipoAcordo stays TipoAcordo while UFOrigem becomes UF Origem. The
    ''' dictionary is rebuilt on every call.
    ''' </summary>
    Function DicionarioColunasGridProtocolos(ByVal NomeColuna As String, ByVal Origem As String) As String

        ' Sets the fallback result first, so the lookup below only has to overwrite it on a match.
        DicionarioColunasGridProtocolos = NomeColuna

        Dim Dic As New Dictionary(Of String, String)


        ' Dictionary.Add throws ArgumentException on a duplicate key, so each column name may
        ' appear only once in this table.
        Dic.Add("Protocolo", "Protocolo")
        Dic.Add("VigenciaInicio", "Vigência Início")
        Dic.Add("UFOrigem", "UF Origem")
        Dic.Add("UFDestino", "UF Destino")
        Dic.Add("VigenciaInicioUF", "Vigência Início UF")
        Dic.Add("Produto", "Produto")
        Dic.Add("VigenciaInicioProduto", "Vigência Início Produto")
        Dic.Add("flagProducao", "Flag Produção")

        ' The industrial, wholesale (2/Atc) and retail (Var) variants share one caption. On screen
        ' they are told apart by the colours AtivarColunasGrid gives each family.
        Dic.Add("SaidaCST0InterEst", "CST Saída")

        Dic.Add("SaidaCST2InterEst", "CST Saída")

        Dic.Add("SaidaCSTInterEst", "CST Saída")


        Dic.Add("IVAOpeIntInterEsp", "IVA/MVA Saída")
        Dic.Add("IVAOpeIntAtcInterEst", "IVA/MVA Saída")
        Dic.Add("IVAOpeIntVarInterEst", "IVA/MVA Saída")

        Dic.Add("IVAReduzidoOpeIntInterEst", "IVA/MVA Reduzido Saída")
        Dic.Add("IVAReduzidoAtcInterEst", "IVA/MVA Reduzido Saída")
        Dic.Add("IVAReduzidoVarInterEst", "IVA/MVA Reduzido Saída")

        Dic.Add("IVAAjustadoInterEst", "IVA/MVA Ajustado Saída")
        Dic.Add("IVAAjustadoAtcInterEst", "IVA/MVA Ajustado Saída")
        Dic.Add("IVAAjustadoVarInterEst", "IVA/MVA Ajustado Saída")

        Dic.Add("IVAReduzidoAjustadoInterEst", "IVA/MVA Ajustado Reduzido Saída")
        Dic.Add("IVAReduzidoAjustadoAtcInterEst", "IVA/MVA Ajustado Reduzido Saída")
        Dic.Add("IVAReduzidoAjustadoVarInterEst", "IVA/MVA Ajustado Reduzido Saída")

        Dic.Add("IVAAjustadoImpInterEst", "IVA/MVA Importação Saída")
        Dic.Add("IVAAjustadoImpAtcInterEst", "IVA/MVA Importação Saída")
        Dic.Add("IVAAjustadoImpVarInterEst", "IVA/MVA Importação Saída")

        Dic.Add("IVAReduzidoImpInterEst", "IVA/MVA Importação Reduzido Saída")
        Dic.Add("IVAReduzidoImpAtcInterEst", "IVA/MVA Importação Reduzido Saída")
        Dic.Add("IVAReduzidoImpVarInterEst", "IVA/MVA Importação Reduzido Saída")


        Dic.Add("IVAAjustado7InterEst", "IVA/MVA Ajustado Saída 7")
        Dic.Add("IVAAjustadoAtc7InterEst", "IVA/MVA Ajustado Saída 7")
        Dic.Add("IVAAjustadoVar7InterEst", "IVA/MVA Ajustado Saída 7")

        Dic.Add("IVAReduzidoAjustado7InterEst", "IVA/MVA Ajustado Reduzido Saída 7")
        Dic.Add("IVAReduzidoAjustadoAtc7InterEst", "IVA/MVA Ajustado Reduzido Saída 7")
        Dic.Add("IVAReduzidoAjustadoVar7InterEst", "IVA/MVA Ajustado Reduzido Saída 7")


        Dic.Add("SaidaCST0InterEst_cBenef", "CST Saída Código Benefício")
        Dic.Add("SaidaCST2InterEst_cBenef", "CST Saída Código Benefício")
        Dic.Add("SaidaCSTInterEst_cBenef", "CST Saída Código Benefício")

        ' The three _Original keys get distinct captions, unlike the shared captions above.
        Dic.Add("SaidaCST0InterEst_Original", "CST Saída Interestadual Industria")
        Dic.Add("SaidaCST2InterEst_Original", "CST Saída Interestadual Atacado")
        Dic.Add("SaidaCSTInterEst_Original", "CST Saída Interestadual Varejo")

        Dic.Add("SaidaCST0_Original", "CST Saída Interestadual")

        ' ContainsKey avoids the KeyNotFoundException that Item would throw for an unknown name.
        If Dic.ContainsKey(NomeColuna) Then

            DicionarioColunasGridProtocolos = Dic.Item(NomeColuna)

        End If

    End Function

    ''' <summary>
    ''' Shows or hides three families of ten interstate columns (industrial, wholesale, retail) from
    ''' chkIndustrial, chkAtacado and chkVarejo, and the _Original columns from chkInter. Each
    ''' family is then painted in its checkbox's colours. Columns("name") returns Nothing for an
    ''' absent name, so a bound grid must contain every column listed here or a
    ''' NullReferenceException follows.
    ''' </summary>
    Private Sub AtivarColunasGrid(ByRef dgv As DataGridView)

        ' Only a grid with no columns at all, such as one not yet bound, is skipped.
        If dgv.Columns.Count = 0 Then Exit Sub


        '' INTER ESTADUAL'''''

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


        dgv.Columns("SaidaCST0InterEst_Original").Visible = chkInter.Checked
        dgv.Columns("SaidaCST2InterEst_Original").Visible = chkInter.Checked
        dgv.Columns("SaidaCSTInterEst_Original").Visible = chkInter.Checked
        ' SaidaCST0_Original is hidden whatever the checkboxes say.
        dgv.Columns("SaidaCST0_Original").Visible = False

        'TROCAR A COR DA COLUNA
        Dim colorIND As New DataGridViewCellStyle
        ' Copying each checkbox's colours makes that checkbox work as the colour key for its
        ' columns.
        colorIND.BackColor = chkIndustrial.BackColor
        colorIND.ForeColor = chkIndustrial.ForeColor


        Dim colorAtc As New DataGridViewCellStyle
        colorAtc.BackColor = chkAtacado.BackColor
        colorAtc.ForeColor = chkAtacado.ForeColor


        Dim colorVar As New DataGridViewCellStyle
        colorVar.BackColor = chkVarejo.BackColor
        colorVar.ForeColor = chkVarejo.ForeColor


        Dim colorInter As New DataGridViewCellStyle
        colorInter.BackColor = chkInter.BackColor
        colorInter.ForeColor = chkInter.ForeColor

        ' All columns of a family share one style object, so the family always shows a single
        ' colour.
        dgv.Columns("SaidaCST0InterEst").DefaultCellStyle = colorIND
        dgv.Columns("IVAOpeIntInterEsp").DefaultCellStyle = colorIND
        dgv.Columns("IVAReduzidoOpeIntInterEst").DefaultCellStyle = colorIND
        dgv.Columns("IVAAjustadoInterEst").DefaultCellStyle = colorIND
        dgv.Columns("IVAReduzidoAjustadoInterEst").DefaultCellStyle = colorIND
        dgv.Columns("IVAAjustadoImpInterEst").DefaultCellStyle = colorIND
        dgv.Columns("IVAReduzidoImpInterEst").DefaultCellStyle = colorIND
        dgv.Columns("IVAAjustado7InterEst").DefaultCellStyle = colorIND
        dgv.Columns("IVAReduzidoAjustado7InterEst").DefaultCellStyle = colorIND
        dgv.Columns("SaidaCST0InterEst_cBenef").DefaultCellStyle = colorIND

        dgv.Columns("SaidaCST2InterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAOpeIntAtcInterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAReduzidoAtcInterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAAjustadoAtcInterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAReduzidoAjustadoAtcInterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAAjustadoImpAtcInterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAReduzidoImpAtcInterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAAjustadoAtc7InterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAReduzidoAjustadoAtc7InterEst").DefaultCellStyle = colorAtc
        dgv.Columns("SaidaCST2InterEst_cBenef").DefaultCellStyle = colorAtc

        dgv.Columns("SaidaCSTInterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAOpeIntVarInterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAReduzidoVarInterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAAjustadoVarInterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAReduzidoAjustadoVarInterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAAjustadoImpVarInterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAReduzidoImpVarInterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAAjustadoVar7InterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAReduzidoAjustadoVar7InterEst").DefaultCellStyle = colorVar
        dgv.Columns("SaidaCSTInterEst_cBenef").DefaultCellStyle = colorVar

        ' Only SaidaCSTInterEst_Original takes chkInter's colours. The other two _Original columns
        ' keep their existing style.
        dgv.Columns("SaidaCSTInterEst_Original").DefaultCellStyle = colorInter

    End Sub
    ''' <summary>
    ''' Smaller version of AtivarColunasGrid for a grid that has only the CST and base IVA/MVA
    ''' column per segment plus SaidaCSTInterEst_Original. It is driven by the chkIndustrial2,
    ''' chkAtacado2, chkVarejo2 and chkInter2 set, and those seven columns must exist once the grid
    ''' has any columns.
    ''' </summary>
    Private Sub AtivarColunasGrid_RefxProtocolo(ByRef dgv As DataGridView)
        If dgv.Columns.Count = 0 Then Exit Sub
        dgv.Columns("SaidaCST0InterEst").Visible = chkIndustrial2.Checked
        dgv.Columns("IVAOpeIntInterEsp").Visible = chkIndustrial2.Checked
        dgv.Columns("SaidaCST2InterEst").Visible = chkAtacado2.Checked
        dgv.Columns("IVAOpeIntAtcInterEst").Visible = chkAtacado2.Checked
        dgv.Columns("SaidaCSTInterEst").Visible = chkVarejo2.Checked
        dgv.Columns("IVAOpeIntVarInterEst").Visible = chkVarejo2.Checked
        dgv.Columns("SaidaCSTInterEst_Original").Visible = chkInter2.Checked


        'TROCAR A COR DA COLUNA
        Dim colorIND As New DataGridViewCellStyle
        colorIND.BackColor = chkIndustrial2.BackColor
        colorIND.ForeColor = chkIndustrial2.ForeColor

        Dim colorAtc As New DataGridViewCellStyle
        colorAtc.BackColor = chkAtacado2.BackColor
        colorAtc.ForeColor = chkAtacado2.ForeColor

        Dim colorVar As New DataGridViewCellStyle
        colorVar.BackColor = chkVarejo2.BackColor
        colorVar.ForeColor = chkVarejo2.ForeColor

        Dim colorInter As New DataGridViewCellStyle
        colorInter.BackColor = chkInter2.BackColor
        colorInter.ForeColor = chkInter2.ForeColor

        dgv.Columns("SaidaCST0InterEst").DefaultCellStyle = colorIND
        dgv.Columns("IVAOpeIntInterEsp").DefaultCellStyle = colorIND
        dgv.Columns("SaidaCST2InterEst").DefaultCellStyle = colorAtc
        dgv.Columns("IVAOpeIntAtcInterEst").DefaultCellStyle = colorAtc
        dgv.Columns("SaidaCSTInterEst").DefaultCellStyle = colorVar
        dgv.Columns("IVAOpeIntVarInterEst").DefaultCellStyle = colorVar
        dgv.Columns("SaidaCSTInterEst_Original").DefaultCellStyle = colorInter
    End Sub


    ''' <summary>
    ''' Reapplies the current checkbox visibility and colours to DataGridView9. It has no Handles
    ''' clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub chkVarejo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AtivarColunasGrid(DataGridView9)
    End Sub
End Class
