Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Net
Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMSAjustes
    Inherits System.Windows.Forms.Form

    Private RS As OleDb.OleDbDataReader

    Private Sub PopularGrid(ByVal SQLString As String, ByVal StringDeConexao As String)
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        Try
            LimpaGrid()
            ' ConnectionString can only be changed while the connection is closed. The Finally
            ' block closes DB, so each call starts from a closed connection.
            DB.ConnectionString = StringDeConexao
            If DB.State = ConnectionState.Closed Then DB.Open()

            If Me.btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then
                cmd.CommandText = SQLString
                da.SelectCommand = cmd
                da.Fill(ds)

                ' This branch runs the same SQL once more through the adapter. The SQL must return
                ' at least two result sets, because the second one (index 1) feeds dtg2. With a
                ' single result set this line throws, the catch shows the message and the main
                ' grid is not filled.
                dtg2.DataSource = ds.Tables(1)
            End If

            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = False

            ' Zero removes the time limit, so the reader waits as long as the query takes.
            cmd.CommandTimeout = 0

            cmd.CommandText = SQLString
            RS = cmd.ExecuteReader
            Dim nomeColuna, TipoColuna As String
            Dim tabela As DataTable = New DataTable("Tabela")
            For coluna As Integer = 0 To RS.FieldCount - 1
                nomeColuna = RS.GetName(coluna)
                TipoColuna = RS.GetFieldType(coluna).FullName
                ' Types are resolved from the reader's full type names so that numeric and date
                ' columns stay typed for formatting and sorting. The type has to be set before any
                ' row is added.
                tabela.Columns.Add(nomeColuna).DataType = System.Type.GetType(TipoColuna)
            Next

            Do While RS.Read
                Dim linha As DataRow
                linha = tabela.NewRow()

                For coluna As Integer = 0 To RS.FieldCount - 1
                    nomeColuna = RS.GetName(coluna)
                    linha(nomeColuna) = RS.Item(coluna)
                Next

                tabela.Rows.Add(linha)
                ' This yields to the message loop on every row so the window repaints during long
                ' loads. The form is disabled above, so clicks cannot start another load in the
                ' meantime.
                Application.DoEvents()
            Loop
            RS.Close()

            ds.Tables.Add(tabela)
            dtg.DataSource = ds
            ' DataTable.ToString returns the table name, so the member is "Tabela". That name does
            ' not clash with the adapter's "Table" and "Table1" when the same DataSet was filled
            ' above.
            dtg.DataMember = ds.Tables("Tabela").ToString
            dtg.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

            btnImprimir.Enabled = True

            ' Formatting and enabling reversal generation happen only when rows came back. An
            ' empty result leaves the grid with bare columns and btnGerarEstornoE113 in its
            ' previous state.
            If dtg.RowCount <> 0 Then

                Call FormataGrid()

                btnGerarEstornoE113.Enabled = True

                If btnSomenteDivergenciaEstorno.Checked Or btnTipoItem278.Checked Then

                    'Somente informações para estornar

                ElseIf btnDevolucao.Checked Then

                    If Me.UF = "RJ" Then
                        Me.btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (C195/C197)"
                    End If

                ElseIf btnInterestaduaisUso3_4.Checked Then

                    If Me.UF = "SP" Then
                        Me.btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (C195/C197)"
                    End If

                ElseIf btnInterestaduaisUso3_4_7_A.Checked Then

                    Me.btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (C195/C197)"

                ElseIf btnRelFOTRJ.Checked Then

                End If

            End If

            'Deixa as colunas largas automaticamente
            For j As Integer = 0 To dtg.ColumnCount - 1
                dtg.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            'O grid ajusta somente vertical dessa forma abaixo
            dtg.ScrollBars = ScrollBars.Both 'None, Horizontal, Vertical, both
            dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True

            'Bloqueia para as colunas não ficar pequena
            dtg.AllowUserToAddRows = False
            dtg.AllowUserToDeleteRows = False
            dtg.AllowUserToResizeColumns = True
            dtg.AllowUserToResizeRows = False

            ' Colorizes odd rows.
            Dim a As New DataGridViewCellStyle
            a.BackColor = Color.FromArgb(216, 228, 248)
            dtg.AlternatingRowsDefaultCellStyle = a
            dtg.MultiSelect = True
            dtg.ReadOnly = True

            dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dtg.RowHeadersVisible = False


        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            Dim ipHostInfo As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())
            ' The SQL text is shown in a dialog only on hosts whose short name begins with one of
            ' these two names, since IndexOf = 0 means a prefix match. This runs in Finally, so
            ' the dialog also appears after a failed query.
            If (ipHostInfo.HostName.Split(".")(0).ToUpper.IndexOf("NOTEDESENV01") = 0) Or (ipHostInfo.HostName.Split(".")(0).ToUpper.IndexOf("WIN7-DEV2") = 0) Then
                Dim x As New frmMsg
                ' Line breaks are inserted before each keyword only to make the text readable. The
                ' text is not executed from here.
                x.Texto = "USE [" & cmd.Connection.Database & "]" & vbCrLf & SQLString.Replace("CREATE TABLE", vbCrLf & "CREATE TABLE").Replace("INSERT", vbCrLf & "INSERT").Replace("SELECT", vbCrLf & "SELECT").Replace("UPDATE", vbCrLf & "UPDATE").Replace("DELETE", vbCrLf & "DELETE")
                x.ShowDialog()
            End If

            ' Closing here, even after an error, lets the next call change ConnectionString.
            If DB.State = ConnectionState.Open Then DB.Close()

            Me.Cursor = Cursors.Default
            ' The form is re-enabled in Finally so that an error cannot leave it locked under the
            ' wait cursor.
            Me.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Which columns get number formats depends on the checked mode, tested in this order: GFE ST
    ''' vs XML, then only-reversal divergences, then ECF in the document type. The columns named in
    ''' each branch must exist in the result, because they are read without a Contains check, unlike
    ''' the Observacao columns below.
    ''' </summary>
    Private Sub FormataGrid()
        With dtg

            Dim DiferencaST As Boolean = Me.btnGFE_ICMSSTvsXML.Checked
            Dim x As Integer

            If DiferencaST Then

                ' "###,###,##0.00" groups thousands and always shows two decimals. For example,
                ' 1234567.5 displays as 1,234,567.50, using the separators of the current culture.
                .Columns("ICMSReducOpeIntUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSReducOpeIntUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSAliqOpeIntUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSAliqOpeIntUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSAliqFinalOpeIntUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSAliqFinalOpeIntUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVAAjustadoUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVAAjustadoUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVAOpeIntUsadoCalculo").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVAOpeIntUsadoCalculo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("DescontoItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("DescontoItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorFreteItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorFreteItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorSeguroItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorSeguroItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorOutrasItem").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorOutrasItem").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorICMSSubs").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorICMSSubs").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorBaseICMSCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorBaseICMSCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorICMSCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorICMSCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorBaseICMSSubsCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ValorBaseICMSSubsCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ValorICMSSubsCalculado").DefaultCellStyle.Format = "###,###,##0.00"

                .Columns("TotalDocArrecadacao").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("TotalDocArrecadacao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("TotalICMSSubCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("TotalICMSSubCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("DiffValorICMSSubsCalculado").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("DiffValorICMSSubsCalculado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ElseIf btnSomenteDivergenciaEstorno.Checked Then

                .Columns("C170_VL_BC_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_BC_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("XML_ReducaoBaseICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("XML_ReducaoBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_BC_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_BC_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_ALIQ_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_ALIQ_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_ESTORNO").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_ESTORNO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ElseIf cmbTipoDocumento.Text.Contains("ECF") Then

                .Columns("C470_ALIQ_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C470_ALIQ_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C470_VL_BC_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C470_VL_BC_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C470_VL_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C470_VL_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ALIQ_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ALIQ_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_BC_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_BC_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("SALDO").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("SALDO").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End If

            If dtg.Columns.Contains("CADPROD_CST_ICMS_Observacao") Then .Columns("CADPROD_CST_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("CADPROD_C170_ALIQ_ICMS_Observacao") Then .Columns("CADPROD_C170_ALIQ_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("CADPROD_VL_BC_ICMS_Observacao") Then .Columns("CADPROD_VL_BC_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("ESTORNO_CST_ICMS_Observacao") Then .Columns("ESTORNO_CST_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("ESTORNO_C170_ALIQ_ICMS_Observacao") Then .Columns("ESTORNO_C170_ALIQ_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("ESTORNO_VL_BC_ICMS_Observacao") Then .Columns("ESTORNO_VL_BC_ICMS_Observacao").Visible = False
            If dtg.Columns.Contains("VBIP_Observacao") Then .Columns("VBIP_Observacao").Visible = False
            If dtg.Columns.Contains("IOP_Observacao") Then .Columns("IOP_Observacao").Visible = False
            If dtg.Columns.Contains("VBIST_Observacao") Then .Columns("VBIST_Observacao").Visible = False
            If dtg.Columns.Contains("VR_Observacao") Then .Columns("VR_Observacao").Visible = False

            'Deixa as colunas largas automaticamente
            For x = 0 To dtg.ColumnCount - 1
                dtg.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                ' With programmatic sorting, header clicks are left to dtg_ColumnHeaderMouseClick,
                ' which decides the direction.
                dtg.Columns(x).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            'O grid ajusta somente vertical dessa forma abaixo
            dtg.ScrollBars = ScrollBars.Both 'None, Horizontal, Vertical, both
            dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True

            'Bloqueia para as colunas não ficar pequena
            dtg.AllowUserToAddRows = False
            dtg.AllowUserToDeleteRows = False
            dtg.AllowUserToResizeColumns = True
            dtg.AllowUserToResizeRows = False

            ' Colorizes odd rows.
            Dim a As New DataGridViewCellStyle
            a.BackColor = Color.FromArgb(216, 228, 248)
            dtg.AlternatingRowsDefaultCellStyle = a
            dtg.MultiSelect = True
            dtg.ReadOnly = True

            dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dtg.RowHeadersVisible = False
        End With
    End Sub

    Private Function MontaSelectGFE_ICMSST(ByVal btn As String) As String

        ' The question is asked only when RelC112Loop is empty. When it holds any value,
        ' SomenteDivergencia is set to False without asking.
        If Me.RelC112Loop = "" Then
            If MsgBox("Deseja relacionar somente os itens com Divergências entre o ICMS ST e o GNRE lançados na validação?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbYes Then
                Me.SomenteDivergencia = True
            Else
                Me.SomenteDivergencia = False
            End If
        Else
            Me.SomenteDivergencia = False
        End If

        ' The period covers the whole month of dtpCompetencia. The first day is built as a
        ' day-first string for CDate, and adding one month then subtracting one day gives the last
        ' day. For example, March gives 01/03 to 31/03, and February gives 28 or 29.
        MontaSelectGFE_ICMSST = Funcoes.PopulaGridValoresICMSST_DocumentosDeArrecadacao(btn, Me.CaixaEntrada, Me.txtNroNF.Text.Trim, CDate("01/" & Format(Me.dtpCompetencia.Value.Month, "00") & "/" & Format(Me.dtpCompetencia.Value.Year, "0000")), CDate("01/" & Format(Me.dtpCompetencia.Value.Month, "00") & "/" & Format(Me.dtpCompetencia.Value.Year, "0000")).AddMonths(1).AddDays(-1), Me.SomenteDivergencia, Me.COD_AJ_APUR, Me.IndAtiv, "DataEntradaSaidaApuracao")

    End Function

    Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick
        Dim newColumn As DataGridViewColumn = dtg.Columns(e.ColumnIndex)
        ' SortOrder is the grid's current order, not this column's order. After an ascending sort
        ' on one column, the next click on any column sorts descending.
        If dtg.SortOrder = SortOrder.Ascending Then
            dtg.Sort(newColumn, ListSortDirection.Descending)
        Else
            dtg.Sort(newColumn, ListSortDirection.Ascending)
        End If
    End Sub

    Private Sub LimpaGrid()
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
    End Sub

    Private Sub btnLimparFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimparFiltros.Click

        Me.txtCFOP.Text = ""
        Me.txtCFOPNao.Text = ""

        Me.txtAliqICMSXML.Text = ""
        Me.txtAliqICMSCAD.Text = ""

        Me.txtCSTCAD.Text = ""
        Me.txtProdutoFiltro.Text = ""
        Me.txtCSTXML.Text = ""

        Me.txtDiferencasIgnorar.Text = ""

        Me.txtReducXML.Text = ""
        Me.txtReducCAD.Text = ""

        Me.txtSerieNFC.Text = ""

        ' This restores the single-grid layout. dtg2 is only filled in the own-issue ICMS ST
        ' return mode.
        Me.dtg.Height = 551
        Me.dtg2.Visible = False

        ' Clearing each box already fires TextChanged. The explicit call makes sure
        ' btnLimparFiltros reflects the empty state before the default value is restored.
        Call txtFiltros_Click(sender, e)

        ' When a default divergence value exists, the box is refilled and locked so the user
        ' cannot clear or change it. Its text also keeps btnLimparFiltros enabled.
        If VL_PADRAO_DIVERGENCIA.Trim <> "" Then
            Me.txtDiferencasIgnorar.Text = VL_PADRAO_DIVERGENCIA
            Me.txtDiferencasIgnorar.Enabled = False
        End If

        Me.optSATCancelado.Checked = False
        Me.optSATRegular.Checked = False
        Me.optSATXMLDeCancelamento.Checked = False

        Me.optNFCXMLCancelamento.Checked = False
        Me.optNFCCancelado.Checked = False
        Me.optNFCRegular.Checked = False
        Me.optNFCQuebraSeq.Checked = False

        Call LimpaGrid()


    End Sub

    Private Sub txtDiferencas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiferencasIgnorar.LostFocus
        ' Commas become points because Val reads only a point as the decimal separator and stops
        ' at the first character it cannot read. For example, "1,5" gives 1.5, while "abc" or an
        ' empty box gives 0.
        If Val(Me.txtDiferencasIgnorar.Text.Trim.Replace(",", ".")) < 0 Then
            MsgBox("Valor Deste Filtro Não Pode Ser Negativo.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.txtDiferencasIgnorar.Text = ""
        Else
            ' The value is rewritten with two decimals. Leaving an empty box therefore turns it
            ' into 0.00 (or 0,00, depending on culture), which counts as a filter in
            ' txtFiltros_Click.
            Me.txtDiferencasIgnorar.Text = Format(Val(Me.txtDiferencasIgnorar.Text.Trim.Replace(",", ".")), "#0.00")
        End If
    End Sub

    Private Sub txtFiltros_Click(sender As System.Object, e As System.EventArgs) Handles _
        txtCFOP.TextChanged, _
        txtCFOPNao.TextChanged, _
        txtAliqICMSXML.TextChanged, _
        txtAliqICMSCAD.TextChanged, _
        txtCSTCAD.TextChanged, _
        txtProdutoFiltro.TextChanged, _
        txtCSTXML.TextChanged, _
        txtDiferencasIgnorar.TextChanged, _
        txtReducXML.TextChanged, _
        txtReducCAD.TextChanged

        ' The clear button is enabled while any of these ten boxes has non-blank text. Whitespace
        ' alone counts as empty.
        If Not (Me.txtCFOP.Text.Trim.Length = 0) _
        Or Not (Me.txtCFOPNao.Text.Trim.Length = 0) _
        Or Not (Me.txtAliqICMSXML.Text.Trim.Length = 0) _
        Or Not (Me.txtAliqICMSCAD.Text.Trim.Length = 0) _
        Or Not (Me.txtCSTCAD.Text.Trim.Length = 0) _
        Or Not (Me.txtProdutoFiltro.Text.Trim.Length = 0) _
        Or Not (Me.txtCSTXML.Text.Trim.Length = 0) _
        Or Not (Me.txtDiferencasIgnorar.Text.Trim.Length = 0) _
        Or Not (Me.txtReducXML.Text.Trim.Length = 0) _
        Or Not (Me.txtReducCAD.Text.Trim.Length = 0) _
        Then

            btnLimparFiltros.Enabled = True
        Else
            btnLimparFiltros.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' This opens the product register modally with this screen's settings and connection strings,
    ''' so it works on the same inbox and environment.
    ''' </summary>
    Private Sub btnProdutosAtalho_Click(sender As System.Object, e As System.EventArgs) Handles btnProdutosAtalho.Click

        Dim g As New frmProduto

        g.MySettingsDigitarProdutoRelacionado = Me.MySettingsDigitarProdutoRelacionado
        g.MySettingsPermSincronizacaoCad = Me.MySettingsPermSincronizacaoCad
        g.MySettingsUsuarioLogin = Me.MySettingsUsuarioLogin
        g.MySettingsIDCentralizador = Me.MySettingsIDCentralizador
        g.MySettingsNomeCentralizador = Me.MySettingsNomeCentralizador
        g.MySettingsConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
        g.MySettingsConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
        g.MySettingsPermCadastroProdutos = Me.MySettingsPermCadastroProdutos
        g.MySettingsValidaNCM = Me.MySettingsValidaNCM
        g.MySettingsClassificarSolicitacao = Me.MySettingsClassificarSolicitacao
        g.MySettingsAtenderSolicitacao = Me.MySettingsAtenderSolicitacao
        g.MySettingsCriarProdutosCAT = Me.MySettingsCriarProdutosCAT

        g.Text = g.Text & " -    (" & CaixaEntrada & ")"
        g.CaixaEntrada = CaixaEntrada

        g.ConnectionStringSPED = Me.ConnectionStringSPED
        g.PRD = PRD
        g.INV = INV
        g.INTE = INTE
        g.TSPED = TSPED
        g.WSProducaoPRD = WSProducaoPRD

        g.MySettingsPerfilUsuario = Me.MySettingsPerfilUsuario
        g.EstaServidorHistorico = Me.MySettingsEstaServidorHistorico

        g.IndAtiv = Me.IndAtiv
        g.NomeCaixaEntrada = Me.NomeCaixaEntrada

        g.TelaOrigemNaoMenu = "M"

        Me.Cursor = Cursors.WaitCursor
        ' This lets the wait cursor appear before the dialog loads. The cursor is restored only
        ' after the dialog closes.
        Application.DoEvents()

        g.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub

End Class
