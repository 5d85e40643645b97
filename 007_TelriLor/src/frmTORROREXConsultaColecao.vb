''' <summary>
''' A query and export form for product records: it checks the filter controls, builds one SQL
''' SELECT string with positional OleDb parameters, and shows the results in DataGridView1. There
''' are two query shapes. One lists the change log for a single EAN. The other lists
''' EFDProdutoEmitente rows joined to the SP rows of EFDMatrizProdutosSefaz, narrowed by origin,
''' revision flag, detail filter and date ranges. The connection and command are form fields that
''' every query reuses, so each query clears the parameters first and closes the connection in
''' Finally. Ctrl+C and Deactivate share flagCopiandoEAN so that only the EAN column keeps what was
''' copied to the clipboard.
''' </summary>
Public Class frmTORROREXConsultaColecao

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The connection is opened at the start of each query and closed in its Finally block, so it
    ''' stays closed between clicks.
    ''' </summary>
    Dim DB As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' The same command serves every query, so its Parameters must be cleared before each new SQL
    ''' string is built.
    ''' </summary>
    Dim cmd As New System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Set by the Ctrl+C handler and read by Deactivate, which replaces the clipboard only when the
    ''' last copy was not from the EAN column.
    ''' </summary>
    Dim flagCopiandoEAN As Boolean = False

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DB.ConnectionString = ConnectionStringDB2
        cmd.Connection = DB
        cmd.CommandTimeout = 120

        cmbFiltroOrigem.Items.Add("1-Indústria")
        cmbFiltroOrigem.Items.Add("3-Status Indústria")
        cmbFiltroOrigem.Items.Add("4-Indústria + Status Indústria")
        cmbFiltroOrigem.SelectedIndex = 0

        cmbFiltroNecessitaRevisao.Items.Add("NÃO")
        cmbFiltroNecessitaRevisao.Items.Add("SIM")
        cmbFiltroNecessitaRevisao.SelectedIndex = 0

        cmbFiltroDetalhes.Items.Add("EAN")
        cmbFiltroDetalhes.Items.Add("NCM")
        cmbFiltroDetalhes.Items.Add("ProdutoReferencialSPED")
        cmbFiltroDetalhes.Items.Add("Descricao")
        cmbFiltroDetalhes.Items.Add("EAN ItWorks")
        cmbFiltroDetalhes.Items.Add("TOP")
        cmbFiltroDetalhes.Items.Add("Gestão de Mudanças do EAN")

        chkRestringirDataAtribuicao.Checked = False
        ' Setting Checked to a value it already has raises no CheckedChanged event, so the handler
        ' is called directly to apply the panel visibility.
        chkRestringirDataAtribuicao_CheckedChanged(sender, e)
        txtDeAtribuicao.Value = Format(Now, "dd/MM/yyyy")
        txtAteAtribuicao.Value = Format(Now, "dd/MM/yyyy")


        chkRestringirDataAtribuicao.Checked = False
        ' Applies the revision checkbox's current state to its panel and option buttons in the
        ' same way.
        chkRestringirDataRevisao_CheckedChanged(sender, e)
        txtDeRevisado.Value = Format(Now, "dd/MM/yyyy")
        txtAteRevisado.Value = Format(Now, "dd/MM/yyyy")


    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        ' Clearing the grid first means a query rejected by any check below leaves no earlier
        ' result on screen.
        DataGridView1.Columns.Clear()

        If cmbFiltroDetalhes.Enabled Then
            ' Every detail option needs text in txtOpcoes while the combo is enabled.
            If cmbFiltroDetalhes.Text.Trim.Length = 0 Or txtOpcoes.Text.Trim.Length = 0 Then
                MsgBox("Selecione uma Opção do Filtro.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            End If
        End If

        ' Val reads only the leading number, so "abc" gives 0 and is rejected, while "50x" passes
        ' as 50.
        If cmbFiltroDetalhes.Text = "TOP" And Val(txtOpcoes.Text.Trim) = 0 Then
            MsgBox("Parametro para a Opção 'TOP' Inválido.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If

        If cmbFiltroDetalhes.Text = "Gestão de Mudanças do EAN" And txtOpcoes.Text.Trim.Length = 0 Then
            MsgBox("Parametro para a Opção 'Gestão de Mudanças do EAN' requer um EAN informado.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If

        If chkRestringirDataAtribuicao.Checked Then
            ' Only checked ranges are validated; an unchecked range is ignored by the query
            ' anyway.
            If txtAteAtribuicao.Value < txtDeAtribuicao.Value Then
                MsgBox("Data Hora Final de Atribuição Deve Ser Igual ou Maior que a de Início.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            End If
        End If

        If chkRestringirDataRevisao.Checked Then
            If txtAteRevisado.Value < txtDeRevisado.Value Then
                MsgBox("Data Hora Final de Restrição do Revisado Deve Ser Igual ou Maior que a de Início.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            End If
        End If
        Dim ds As New DataSet
        Dim da As New OleDb.OleDbDataAdapter
        Dim str As String = ""
        Try
            ' Opens only when closed, because the connection field is shared across clicks.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The parameters from the previous query would otherwise stay in the positional list.
            cmd.Parameters.Clear()

            ' The change-log query filters only by the EAN; the origin, revision, permission and
            ' date filters are not applied here.
            If cmbFiltroDetalhes.Text = "Gestão de Mudanças do EAN" Then

                str = "SELECT l.Mudanca,"
                str += " l.EAN,"
                str += "DescricaoProduto = pe.Descricao,"
                str += "l.DataHoraCronologicaAplicacao,"
                str += "DeNCM = l.DeCapitulo+l.DeItem,"
                str += "l.DeProdutoReferencialSPED,"
                str += "ParaNCM =l.ParaCapitulo+l.ParaItem,"
                str += "l.ParaProdutoReferencialSPED,"
                str += "l.UsuarioMudanca,"
                str += "pe.DataHoraAtribuicaoNivel1Revisado"
                str += " FROM EFDMotivosMudancaCadastroLOG l with (NOLOCK)"
                str += " LEFT JOIN  EFDProdutoEmitente pe with (NOLOCK)"
                str += " ON ( pe.EAN = l.EAN and pe.CNPJCPFEmitente = l.CNPJCPFEmitente and pe.ProdutoEmitente = l.ProdutoEmitente )"
                str += " WHERE   l.EAN = ?"
                ' This is the only parameter in this branch, matching the single "?" in the WHERE
                ' clause.
                cmd.Parameters.AddWithValue("?", Funcoes.SQLDecimal(txtOpcoes.Text.Trim))
                str += " order by l.Mudanca, l.DataHoraCronologicaAplicacao"

            Else

                str = "SELECT "
                If cmbFiltroDetalhes.Text = "TOP" Then
                    ' CStr(Val(...)) puts only a number into the text, e.g. "25 " becomes " TOP
                    ' 25".
                    str += " TOP " + CStr(Val(txtOpcoes.Text.Trim))
                End If
                str += " pe.EAN,"
                str += " pe.Descricao,"
                str += " pe.Unidade,"
                str += " pe.NCM,"
                str += " pe.ProdutoReferencialSPED,"
                str += " s.OBS,"
                str += " pe.CNPJCPFEmitente,"
                str += " pe.RazaoSocialEmitente,"
                str += " pe.ProdutoEmitente,"
                str += " pe.Origem,"
                str += " pe.CaixaEntrada,"
                str += " pe.Serie,"
                str += " pe.NumeroNFE,"
                str += " pe.Sequencial,"
                str += " pe.NecessitaRevisao,"
                str += " pe.DataHoraNecessitaRevisao,"
                str += " pe.UsuarioAtribuicao,"
                str += " pe.DataHoraAtribuicao,"
                str += " pe.DataHoraAtribuicaoNivel1Revisado"
                str += " FROM EFDProdutoEmitente pe WITH (NOLOCK)"
                str += " LEFT JOIN EFDMatrizProdutosSefaz s with (NOLOCK) "
                str += " 	ON ( s.Produto = pe.ProdutoReferencialSPED  "
                str += " 		and		s.UF = 'SP'"
                ' Only the SP row whose validity range contains the current date is joined, so a
                ' product without one still appears with a null OBS.
                str += " 		and		GETDATE() between s.VigenciaInicio AND s.VigenciaFinal )"
                ' Keeps rows where dbo.NovoCalculaDigitoEAN returns the last character of the EAN
                ' as text. It also gives a base WHERE, so every later clause can start with AND.
                str += " WHERE dbo.NovoCalculaDigitoEAN(pe.EAN) = right(rtrim(convert(varchar(14),pe.EAN)),1)"

                ' The "without referential" option replaces the revision-flag filter rather than
                ' adding to it.
                If chkSomenteSemReferenciais.Checked Then
                    str += " and isnull(pe.ProdutoReferencialSPED,'') = ''"
                Else
                    ' The first letter of the combo text, "N" from "NÃO" or "S" from "SIM", is
                    ' compared with pe.NecessitaRevisao.
                    str += " and  pe.NecessitaRevisao =" + Funcoes.aspas(Mid(cmbFiltroNecessitaRevisao.Text, 1, 1))
                End If
                ' The leading digit of the origin item selects the codes: "1" gives 'I', "3" gives
                ' 'S', "4" gives both.
                If Mid(cmbFiltroOrigem.Text, 1, 1) = "1" Then
                    str += " AND    pe.Origem = 'I'"
                ElseIf Mid(cmbFiltroOrigem.Text, 1, 1) = "3" Then
                    str += " AND    pe.Origem = 'S'"
                ElseIf Mid(cmbFiltroOrigem.Text, 1, 1) = "4" Then
                    str += " AND    pe.Origem IN ('I','S')"
                End If
                ' Appends a clause from the shared functions that takes the login and the
                ' expression for the first four NCM characters.
                str += Funcoes.AdicionarClausulaPermissaoCapituloUsuario(My.Settings.UsuarioLogin, "left(pe.NCM,4)")
                If txtOpcoes.Text.Trim.Length > 0 Then
                    If cmbFiltroDetalhes.Text = "EAN" Then
                        ' A comma switches to a list match; otherwise a single EAN is bound as a
                        ' parameter.
                        If txtOpcoes.Text.Trim.IndexOf(",") >= 0 Then
                            Dim vWork() As String = txtOpcoes.Text.Trim.Split(",")
                            Dim vSaida As String = ""

                            For I As Integer = 0 To vWork.Length - 1
                                ' Empty pieces, e.g. from "123,,456," are skipped so they add no
                                ' value to the IN list.
                                If vWork(I).Trim.Length = 0 Then
                                    'nop
                                Else
                                    ' Val turns each piece into its leading number, so " 0789x"
                                    ' contributes 789.
                                    vSaida += Funcoes.aspas(CStr(Val(vWork(I).Trim))) + ","
                                End If
                            Next

                            ' Drops the comma left after the last value.
                            vSaida = Mid(vSaida, 1, vSaida.Trim.Length - 1)
                            str += " AND   pe.EAN IN (" + vSaida + ")"

                        Else
                            str += " AND   pe.EAN = ?"
                            cmd.Parameters.AddWithValue("?", Funcoes.SQLDecimal(txtOpcoes.Text.Trim))
                        End If

                    ElseIf cmbFiltroDetalhes.Text = "NCM" Then
                        ' NCM, Descricao and EAN ItWorks all use LIKE and append "%" unless the
                        ' user typed one, so "8471" matches as "8471%" while "%71" stays
                        ' unchanged.
                        str += " AND    pe.NCM LIKE ?"
                        cmd.Parameters.AddWithValue("?", CStr(txtOpcoes.Text.Trim + IIf(txtOpcoes.Text.Trim.IndexOf("%") >= 0, "", "%")))
                    ElseIf cmbFiltroDetalhes.Text = "ProdutoReferencialSPED" Then
                        If txtOpcoes.Text.Trim.IndexOf(",") >= 0 Then
                            Dim vWork() As String = txtOpcoes.Text.Trim.Split(",")
                            Dim vSaida As String = ""

                            For I As Integer = 0 To vWork.Length - 1
                                If vWork(I).Trim.Length = 0 Then
                                    'nop
                                Else
                                    ' OleDb parameters are positional, so each "?" is added in the
                                    ' same order as its AddWithValue call.
                                    vSaida += "?,"
                                    cmd.Parameters.AddWithValue("?", vWork(I).Trim)
                                End If
                            Next

                            ' Removes the trailing comma, e.g. "?,?," becomes "?,?".
                            vSaida = Mid(vSaida, 1, vSaida.Trim.Length - 1)
                            str += " AND  pe.ProdutoReferencialSPED IN (" + vSaida + ")"

                        Else
                            str += " AND    pe.ProdutoReferencialSPED = ?"
                            cmd.Parameters.AddWithValue("?", txtOpcoes.Text.Trim)
                        End If

                    ElseIf cmbFiltroDetalhes.Text = "Descricao" Then
                        str += " AND    pe.Descricao LIKE ?"
                        cmd.Parameters.AddWithValue("?", CStr(txtOpcoes.Text.Trim + IIf(txtOpcoes.Text.Trim.IndexOf("%") >= 0, "", "%")))
                    ElseIf cmbFiltroDetalhes.Text = "EAN ItWorks" Then
                        str += " AND    pe.EAN LIKE ?"
                        cmd.Parameters.AddWithValue("?", CStr(txtOpcoes.Text.Trim + IIf(txtOpcoes.Text.Trim.IndexOf("%") >= 0, "", "%")))
                    End If
                End If

                ' The start is compared at the day's beginning and the end gets 23:59:59, so the
                ' whole final day is included.
                If chkRestringirDataAtribuicao.Checked Then
                    str += " AND pe.DataHoraAtribuicao >= " + Funcoes.aspas(Format(txtDeAtribuicao.Value, "yyyy/MM/dd"))
                    str += " AND pe.DataHoraAtribuicao <= " + Funcoes.aspas(Format(txtAteAtribuicao.Value, "yyyy/MM/dd") + " 23:59:59")
                    ' optSim is forced off while the revision range is checked, so this extra
                    ' filter applies only when that range is off.
                    If optSim.Checked Then
                        str += " AND pe.DataHoraAtribuicaoNivel1Revisado IS NULL"
                    End If
                End If

                If chkRestringirDataRevisao.Checked Then
                    str += " AND pe.DataHoraAtribuicaoNivel1Revisado >= " + Funcoes.aspas(Format(txtDeRevisado.Value, "yyyy/MM/dd"))
                    str += " AND pe.DataHoraAtribuicaoNivel1Revisado <= " + Funcoes.aspas(Format(txtAteRevisado.Value, "yyyy/MM/dd") + " 23:59:59")
                End If
            End If

            cmd.CommandText = str
            da.SelectCommand = cmd
            ' Fills a table named "Tabela", which DataMember below must name for the grid to bind.
            da.Fill(ds, "Tabela")
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "Tabela"
            ' Both branches set the same mode, so every column is sized to its displayed cells.
            For I As Integer = 0 To DataGridView1.ColumnCount - 1
                If I = (DataGridView1.ColumnCount - 1) Then
                    DataGridView1.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    DataGridView1.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next
            DataGridView1.DefaultCellStyle.NullValue = ""
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

            ' Turning off the new-row placeholder before the count below makes Rows.Count equal
            ' the number of rows returned.
            DataGridView1.AllowUserToAddRows = False 'não permite adicionar linha 
            DataGridView1.AllowUserToDeleteRows = False 'não permite apagar linha 
            DataGridView1.AllowUserToResizeColumns = True 'permite alterar tamanho colunas 
            DataGridView1.AllowUserToResizeRows = False 'não permite alterar tamanho linhas 

            Dim dgvCellStyle As New DataGridViewCellStyle
            dgvCellStyle.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), _
                                                    CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
            DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle
            DataGridView1.MultiSelect = True 'permite selecionar + de uma linha     
            DataGridView1.ReadOnly = True 'ninguem pode editar o que tem no gridview 
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect 'ao clica seleciona linha inteira 
            DataGridView1.RowHeadersVisible = False
            ' Reports the row count even when it is zero.
            MsgBox(CStr(DataGridView1.Rows.Count) + " registros na GRID", MsgBoxStyle.Exclamation, "MENSAGEM")

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Closing in Finally keeps the shared connection closed after success or any caught
            ' error.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    Private Sub cmbFiltroOrigem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroOrigem.SelectedIndexChanged
        ' Any change of filter clears the grid so old results are not shown under new criteria.
        DataGridView1.Columns.Clear()
    End Sub

    Private Sub cmbFiltroNecessitaRevisao_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroNecessitaRevisao.SelectedIndexChanged
        DataGridView1.Columns.Clear()
    End Sub

    Private Sub cmbFiltroDetalhes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltroDetalhes.SelectedIndexChanged
        DataGridView1.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Handling both KeyDown and KeyUp runs the check twice per press, so for a non-EAN column the
    ''' placeholder is written again after the key is released.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Me.KeyUp
        If e.Control And e.KeyCode = Keys.C Then
            Try
                flagCopiandoEAN = False

                ' With no current cell this throws, and the Catch below shows it as a clipboard
                ' error.
                If DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).Name = "EAN" Then
                    flagCopiandoEAN = True
                Else
                    Clipboard.SetDataObject("copia_não_autorizada")
                End If

                ' Lets pending messages, including clipboard work, be processed before the handler
                ' returns.
                System.Windows.Forms.Application.DoEvents()
            Catch ex As Exception
                ' Out-of-memory errors show the bare message; any other error is labelled as a
                ' clipboard error.
                If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                    MsgBox(ex.Message)
                Else
                    MsgBox("Erro no Clipboard: " + ex.Message)
                End If
            End Try
        End If
    End Sub

    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' When the form loses activation after a copy that was not from the EAN column, the
        ' clipboard is cleared and given the placeholder text; a busy clipboard raises
        ' ExternalException, which is ignored.
        If flagCopiandoEAN = False Then
            Try
                Clipboard.Clear()
                System.Windows.Forms.Application.DoEvents()
                Clipboard.SetDataObject("copia_não_autorizada")
                System.Windows.Forms.Application.DoEvents()
            Catch ex As System.Runtime.InteropServices.ExternalException
            End Try
        End If
    End Sub

    Private Sub chkRestringirDataAtribuicao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRestringirDataAtribuicao.CheckedChanged
        If chkRestringirDataAtribuicao.Checked Then
            pnlRestringirAtribuicao.Visible = True
        Else
            pnlRestringirAtribuicao.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' While a revision range is active, optNao is forced on and both options are locked, which
    ''' keeps the optSim filter from combining with it.
    ''' </summary>
    Private Sub chkRestringirDataRevisao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRestringirDataRevisao.CheckedChanged
        If chkRestringirDataRevisao.Checked Then
            pnlRestringirRevisado.Visible = True
            optNao.Checked = True
            optNao.Enabled = False
            optSim.Enabled = False
        Else
            pnlRestringirRevisado.Visible = False
            optNao.Enabled = True
            optSim.Enabled = True
        End If
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        ' Export runs only when RevisarColecaoIndustria is True.
        If Not RevisarColecaoIndustria Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        ' The Yes/No box allows only two answers, and only No cancels.
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." + vbCrLf + vbCrLf + "Exportar?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Lets the wait cursor show before the export blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        ' Exports whatever DataGridView1 currently holds, so an empty or cleared grid gives an
        ' export with no data rows.
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub
    
End Class
