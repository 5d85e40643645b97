' Runs a report query on the form's shared OleDb connection (DB), command (cmd) and reader (RS)
' and turns the result into a DataTable shown in the main grid. It then styles that grid and sets
' the estorno button caption from the report option that is checked. The other handlers clear the
' filter boxes, enable the clear-filters button while any filter holds text, and open the product
' form with this form's settings. PopularGrid opens the connection itself and, in its Finally
' block, clears the command parameters and closes the connection, so each call starts from a
' closed connection and an empty parameter list.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Net
Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reuses cmd and only sets its CommandText, so cmd must already be tied to DB. The Finally
    ''' block reads cmd.Connection.Database. Any failure is shown in a message box, and the grid may
    ''' then stay empty or partly filled.
    ''' </summary>
    Private Sub PopularGrid(ByVal SQLString As String, ByVal StringDeConexao As String)
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        Try
            LimpaGrid()
            DB.ConnectionString = StringDeConexao
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' In this mode the SQL runs twice: once here through the adapter and once through the
            ' reader below. The batch must return at least two result sets, because Tables(1) is
            ' the second one; with fewer, the exception goes to the Catch. This fill runs before
            ' CommandTimeout is set to 0 below, so it uses whatever timeout cmd already had.
            If Me.btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then
                cmd.CommandText = SQLString
                da.SelectCommand = cmd
                da.Fill(ds)

                dtg2.DataSource = ds.Tables(1)
            End If

            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = False

            ' Zero means the reader query has no time limit, and cmd keeps that setting for later
            ' uses.
            cmd.CommandTimeout = 0

            cmd.CommandText = SQLString
            RS = cmd.ExecuteReader
            Dim nomeColuna, TipoColuna As String
            Dim tabela As DataTable = New DataTable("Tabela")
            ' Builds the columns from the reader's schema. The type's FullName (for example
            ' System.Int32) is resolved back with Type.GetType. If two result columns share a
            ' name, Columns.Add raises an exception.
            For coluna As Integer = 0 To RS.FieldCount - 1
                nomeColuna = RS.GetName(coluna)
                TipoColuna = RS.GetFieldType(coluna).FullName
                tabela.Columns.Add(nomeColuna).DataType = System.Type.GetType(TipoColuna)
            Next

            ' Copies the rows one at a time. DoEvents keeps the disabled form repainting during
            ' long reads.
            Do While RS.Read
                Dim linha As DataRow
                linha = tabela.NewRow()

                For coluna As Integer = 0 To RS.FieldCount - 1
                    nomeColuna = RS.GetName(coluna)
                    linha(nomeColuna) = RS.Item(coluna)
                Next

                tabela.Rows.Add(linha)
                Application.DoEvents()
            Loop
            RS.Close()

            ' The table is named "Tabela" so that DataMember can pick it. In the devolução mode,
            ' the adapter's tables are also in ds.
            ds.Tables.Add(tabela)
            dtg.DataSource = ds
            dtg.DataMember = ds.Tables("Tabela").ToString
            dtg.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

            btnImprimir.Enabled = True

            ' Formatting and the estorno button apply only when rows came back. Nothing here
            ' resets the caption, so a changed caption stays until it is changed elsewhere.
            If dtg.RowCount <> 0 Then

                Call FormataGrid()

                btnGerarEstornoE113.Enabled = True

                If btnSomenteDivergenciaEstorno.Checked Or btnTipoItem278.Checked Then

                    'Somente informações para estornar

                ElseIf btnDevolucao.Checked Then

                    ' Devolução uses the C195/C197 caption only for RJ, and the interstate 3/4
                    ' report only for SP. The 3/4/7 A report always uses it.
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
            ' Light blue on alternating rows.
            a.BackColor = Color.FromArgb(216, 228, 248)
            dtg.AlternatingRowsDefaultCellStyle = a
            dtg.MultiSelect = True
            dtg.ReadOnly = True

            ' This replaces the RowHeaderSelect set earlier, so full-row selection is the final
            ' mode.
            dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dtg.RowHeadersVisible = False


        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' On hosts whose first name segment, upper-cased, starts with either listed name, a
            ' dialog shows the SQL prefixed with USE [database]. Line breaks go before the
            ' keywords so it can be copied. Replace is case-sensitive, so only upper-case keywords
            ' are split.
            Dim ipHostInfo As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())
            If (ipHostInfo.HostName.Split(".")(0).ToUpper.IndexOf("NOTEDESENV01") = 0) Or (ipHostInfo.HostName.Split(".")(0).ToUpper.IndexOf("WIN7-DEV2") = 0) Then
                Dim x As New frmMsg
                x.Texto = "USE [" & cmd.Connection.Database & "]" & vbCrLf & SQLString.Replace("CREATE TABLE", vbCrLf & "CREATE TABLE").Replace("INSERT", vbCrLf & "INSERT").Replace("SELECT", vbCrLf & "SELECT").Replace("UPDATE", vbCrLf & "UPDATE").Replace("DELETE", vbCrLf & "DELETE")
                x.ShowDialog()
            End If

            ' Parameters a query builder added (MontaSelect_RelGnre) go with this query only.
            cmd.Parameters.Clear()
            ' Restoring the cursor and Enabled here matters because an exception after the form
            ' was disabled would otherwise leave it locked.
            If DB.State = ConnectionState.Open Then DB.Close()

            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub





    ''' <summary>
    ''' Each cleared box fires txtFiltros_Click through TextChanged. The explicit call below
    ''' re-checks after all boxes are cleared. txtSerieNFC is not among the watched boxes, so it
    ''' never affects the button.
    ''' </summary>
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

        ' Restores the main grid's full height and hides the second grid.
        Me.dtg.Height = 551
        Me.dtg2.Visible = False

        Call txtFiltros_Click(sender, e)

        ' A non-blank default is written back and locked. Its TextChanged then enables the clear
        ' button again, so with a default set the button stays enabled after clearing.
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


    ''' <summary>
    ''' Despite the name, this runs on TextChanged of ten filter boxes. The button is enabled when
    ''' any box has non-blank text after Trim; for example, a CFOP box holding only spaces counts as
    ''' empty.
    ''' </summary>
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
    ''' Copies this form's settings, connection strings and objects into frmProduto, then shows it
    ''' modally.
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

        ' The window title gets CaixaEntrada appended in parentheses.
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

        ' DoEvents lets the wait cursor appear before the dialog is built.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        g.ShowDialog()
        ' A form shown with ShowDialog is not disposed when closed, so it is disposed here before
        ' the cursor is restored.
        g.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

End Class
