' Handles the scenario-registration side of the EFDMatrizCenarios form. It adds combo-box columns
' to dtgCenario, taking their options from EFDMatrizCenariosColunas according to the EmitAtiv
' value of the grid's first row. It also lets the user edit, clone and look up those rows, and it
' inserts new scenarios into EFDMatrizCenarios. The database-backed loaders share the form's DB
' connection, cmd command and SQL string: they open the connection when it is closed, close it in
' Finally, and stage each query result in DataGridView5 before copying its Nome values into the
' new column. The button handlers switch which of GroupBoxFiltro, GroupBoxNovo and
' GroupBoxResultado is visible. The double-click handler fills DataGridView2 to DataGridView4 from
' the current row when txtReferencial has text.
Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the "Aliquota ST" combo column c_AliquotaST to dtgCenario. Its options are the Nome
    ''' values of the pICMSST rows for screen 'I' whose Ativ matches the first row's EmitAtiv.
    ''' </summary>
    Private Sub CarregaComboAliqST()
        Dim myColumn As New DataGridViewComboBoxColumn
        myColumn.Items.Clear()
        myColumn.HeaderText = "Aliquota ST"
        myColumn.Name = "c_AliquotaST"

        ' The connection is opened before Try, so a failed Open propagates without reaching the
        ' Finally.
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try
        Dim TBE As New DataSet
        Dim DAE As New OleDb.OleDbDataAdapter

        ' Only the first row's EmitAtiv decides the options, so every row of the column shares one
        ' list. A DBNull value gives "" through ToString and falls to the Else branch. With no
        ' rows in dtgCenario, Rows(0) throws, and the Finally still closes the connection.
        If CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "0" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pICMSST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '0'"
        ElseIf CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "1" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pICMSST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '1'"
        ElseIf CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "2" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pICMSST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '2'"
        Else
            ' WHERE 1 = 0 returns the table's columns but no rows, so the column is still added,
            ' only with an empty list. For example, an EmitAtiv of "3" yields no options.
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE 1 = 0"
        End If
        ' The same shared cmd is then handed to the adapter as its select command, so the text set
        ' here is what Fill runs.
        cmd.CommandText = SQL : cmd.ExecuteNonQuery()

        DAE.SelectCommand = cmd
        ' Fill stores the rows in a table named TabelaAliqCST, the name DataMember must use on the
        ' next lines.
        DAE.Fill(TBE, "TabelaAliqCST")
        Me.DataGridView5.DataSource = TBE
        Me.DataGridView5.DataMember = "TabelaAliqCST"
        FormataDataGridView(DataGridView5)

        ' DataGridView5 serves as a staging grid. Each of its rows contributes its Nome cell as
        ' one item, in query order, and the grid keeps showing this result afterwards.
        For I As Integer = 0 To DataGridView5.RowCount - 1
            myColumn.Items.Add(DataGridView5.Rows(I).Cells("Nome").Value)
        Next
        ' DisplayStyle Nothing draws the cell as plain text with no drop-down button until it is
        ' edited.
        myColumn.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        myColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        ' The column is unbound and is appended at the end of dtgCenario each time this runs.
        dtgCenario.Columns.Add(myColumn)

        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as CarregaComboAliqST, for the pFCPST rows into column c_FCPST
    ''' through table TabelaFCPST. Each loader rebinds DataGridView5, so it shows whichever loader
    ''' ran last.
    ''' </summary>
    Private Sub CarregaComboFCPST()
        Dim myColumn As New DataGridViewComboBoxColumn
        myColumn.Items.Clear()
        myColumn.HeaderText = "FCP ST"
        myColumn.Name = "c_FCPST"

        If DB.State = ConnectionState.Closed Then DB.Open()
        Try
        Dim TBE As New DataSet
        Dim DAE As New OleDb.OleDbDataAdapter

        If CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "0" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pFCPST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '0'"
        ElseIf CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "1" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pFCPST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '1'"
        ElseIf CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "2" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pFCPST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE 1 = 0"
        End If
        cmd.CommandText = SQL : cmd.ExecuteNonQuery()

        DAE.SelectCommand = cmd
        DAE.Fill(TBE, "TabelaFCPST")
        Me.DataGridView5.DataSource = TBE
        Me.DataGridView5.DataMember = "TabelaFCPST"
        FormataDataGridView(DataGridView5)

        For I As Integer = 0 To DataGridView5.RowCount - 1
            myColumn.Items.Add(DataGridView5.Rows(I).Cells("Nome").Value)
        Next
        myColumn.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        myColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        dtgCenario.Columns.Add(myColumn)

        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern for the pRedBCST rows into c_ReducaoST through table TabelaReducST.
    ''' </summary>
    Private Sub CarregaComboReducST()
        Dim myColumn As New DataGridViewComboBoxColumn
        myColumn.Items.Clear()
        myColumn.HeaderText = "Redução ST"
        myColumn.Name = "c_ReducaoST"

        If DB.State = ConnectionState.Closed Then DB.Open()
        Try
        Dim TBE As New DataSet
        Dim DAE As New OleDb.OleDbDataAdapter

        If CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "0" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pRedBCST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '0'"
        ElseIf CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "1" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pRedBCST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '1'"
        ElseIf CStr(dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim) = "2" Then
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE Coluna = 'pRedBCST'"
            SQL &= " AND Tela = 'I'"
            SQL &= " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL &= " FROM EFDMatrizCenariosColunas"
            SQL &= " WHERE 1 = 0"
        End If
        cmd.CommandText = SQL : cmd.ExecuteNonQuery()

        DAE.SelectCommand = cmd
        DAE.Fill(TBE, "TabelaReducST")
        Me.DataGridView5.DataSource = TBE
        Me.DataGridView5.DataMember = "TabelaReducST"
        FormataDataGridView(DataGridView5)

        For I As Integer = 0 To DataGridView5.RowCount - 1
            myColumn.Items.Add(DataGridView5.Rows(I).Cells("Nome").Value)
        Next
        myColumn.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        myColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        dtgCenario.Columns.Add(myColumn)

        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Needs no query: the only options are "S" and "N", so this column depends neither on DB nor
    ''' on the first row.
    ''' </summary>
    Private Sub CarregaComboConsultarProtocolo()
        Dim myColumn As New DataGridViewComboBoxColumn
        myColumn.Items.Clear()
        myColumn.HeaderText = "Consultar Protocolo"
        myColumn.Name = "c_ConsultarProtocolo"

        myColumn.Items.Add("S")
        myColumn.Items.Add("N")

        myColumn.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        myColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        dtgCenario.Columns.Add(myColumn)

    End Sub

    Private Sub dtgCenario_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dtgCenario.DataError
        Dim msg As String
        msg = "O Valor: " & dtgCenario.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & ", Salvo na Coluna: [" & _
        dtgCenario.Columns(e.ColumnIndex).HeaderText & "] Não Esta Previsto nas Combo de opções da Celula na Linha: " & (e.RowIndex + 1)
        msg = msg & vbCrLf & vbCrLf & "Adicione o Valor para a Coluna e entre novamente a informação!"
        MsgBox(msg, MsgBoxStyle.Exclamation, "MENSAGEM")
        dtgCenario.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
    End Sub

    ''' <summary>
    ''' A non-empty txtPesquisaCenario has no effect here; only txtReferencial decides whether the
    ''' lookup runs.
    ''' </summary>
    Private Sub dtgCenario_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgCenario.DoubleClick
        Try
            If txtPesquisaCenario.Text.Trim <> "" Then
            End If

            If txtReferencial.Text <> "" Then 'Referencial

                ' Clearing the columns first drops those generated for the previous result, so the
                ' grids rebuild them from the new tables.
                DataGridView2.Columns.Clear()
                DataGridView3.Columns.Clear()
                DataGridView4.Columns.Clear()

                Dim DTS As New DataSet
                ' Every scenario key of the current row is passed as text. CStr of a DBNull cell
                ' throws, and the Catch shows that as a message.
                Dim PR As New TORROREXFuncoes.Produtos(Diversos.ConnectionStringDB2, "", "")

                'FAZER A LEITURA DOS IMPOSTOS COMO PARAMETRO DO REFERENCIAL
                PR.RetornaImpostosPorCenariosICMS("", "" _
                                                , CStr(dtgCenario.CurrentRow.Cells("DestUF").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("EmitUF").Value) _
                                                , txtReferencial.Text _
                                                , CStr(dtgCenario.CurrentRow.Cells("Operacao").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("EmitRegEsp").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("EmitAtiv").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("EmitSNAC").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("Destinacao").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("DestAtiv").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("DestSNAC").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("DestRegEsp").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("ProdutoImp").Value) _
                                                , CStr(dtgCenario.CurrentRow.Cells("Trib4Perc").Value) _
                                                , DTS)

                ' The three grids bind to tables named IDA, VOLTA and IMPOSTOS, so DTS must come
                ' back holding tables with those names.
                DataGridView2.DataSource = DTS
                DataGridView2.DataMember = "IDA"
                DataGridView3.DataSource = DTS
                DataGridView3.DataMember = "VOLTA"
                DataGridView4.DataSource = DTS
                DataGridView4.DataMember = "IMPOSTOS"

                FormataDataGridView(DataGridView2)
                FormataDataGridView(DataGridView3)
                FormataDataGridView(DataGridView4)
            End If
        Catch ex As Exception
            ' Any failure, including a missing current row, ends as a plain message box, and the
            ' grids stay without columns.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Switching the editing combo to DropDown lets the user type as well as pick, with suggestions
    ''' taken from the column's items. A typed value outside the items ends up in
    ''' dtgCenario_DataError.
    ''' </summary>
    Private Sub dtgCenario_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dtgCenario.EditingControlShowing
        If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
            CType(e.Control, ComboBox).DropDownStyle = ComboBoxStyle.DropDown
            CType(e.Control, ComboBox).AutoCompleteSource = AutoCompleteSource.ListItems
            CType(e.Control, ComboBox).AutoCompleteMode = AutoCompleteMode.Suggest
        End If
    End Sub

    ''' <summary>
    ''' Toggles the filter box. The other two boxes are hidden in both branches, and txtReferencial
    ''' is emptied only when the filter box opens.
    ''' </summary>
    Private Sub btnFiltro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltro.Click
        If GroupBoxFiltro.Visible = False Then
            GroupBoxFiltro.Visible = True
            GroupBoxNovo.Visible = False
            GroupBoxResultado.Visible = False
            txtReferencial.Text = ""
        Else
            GroupBoxFiltro.Visible = False
            GroupBoxNovo.Visible = False
            GroupBoxResultado.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the first row's values in thirteen named columns into every other row. If any of
    ''' those names is missing from dtgCenario the copy throws, and rows already copied keep their
    ''' new values.
    ''' </summary>
    Private Sub btncopypaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopypaste.Click
        Dim I As Integer

        Try

            If MsgBox("Deseja Realmente Clonar Todas as Colunas Conforme a Primeira Linha?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

            ' Maximum is RowCount while the loop stops at RowCount - 1, so with 5 rows the bar
            ' moves through 1 to 4 and never fills. DoEvents lets the form process pending
            ' messages before the loop starts.
            ProgressBar1.Maximum = dtgCenario.RowCount
            System.Windows.Forms.Application.DoEvents()

            ' Starts at 1 because row 0 is the source. With a single row the loop is skipped, and
            ' the success message still appears.
            For I = 1 To dtgCenario.RowCount - 1
                ProgressBar1.Value = I

                dtgCenario.Rows(I).Cells("c_CST").Value = dtgCenario.Rows(0).Cells("c_CST").Value
                dtgCenario.Rows(I).Cells("c_Aliquota").Value = dtgCenario.Rows(0).Cells("c_Aliquota").Value
                dtgCenario.Rows(I).Cells("c_FCP").Value = dtgCenario.Rows(0).Cells("c_FCP").Value
                dtgCenario.Rows(I).Cells("c_Reducao").Value = dtgCenario.Rows(0).Cells("c_Reducao").Value
                dtgCenario.Rows(I).Cells("c_IVA").Value = dtgCenario.Rows(0).Cells("c_IVA").Value

                dtgCenario.Rows(I).Cells("c_AliquotaST").Value = dtgCenario.Rows(0).Cells("c_AliquotaST").Value
                dtgCenario.Rows(I).Cells("c_FCPST").Value = dtgCenario.Rows(0).Cells("c_FCPST").Value
                dtgCenario.Rows(I).Cells("c_ReducaoST").Value = dtgCenario.Rows(0).Cells("c_ReducaoST").Value
                dtgCenario.Rows(I).Cells("c_ConsultarProtocolo").Value = dtgCenario.Rows(0).Cells("c_ConsultarProtocolo").Value

                dtgCenario.Rows(I).Cells("c_pRedBCEfetiva").Value = dtgCenario.Rows(0).Cells("c_pRedBCEfetiva").Value
                dtgCenario.Rows(I).Cells("c_pAliqICMSEfetiva").Value = dtgCenario.Rows(0).Cells("c_pAliqICMSEfetiva").Value

                dtgCenario.Rows(I).Cells("CFOP").Value = dtgCenario.Rows(0).Cells("CFOP").Value
                dtgCenario.Rows(I).Cells("pICMSUFDest").Value = dtgCenario.Rows(0).Cells("pICMSUFDest").Value

            Next

            MsgBox("Registo(s) Clonados com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
            Exit Sub
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Shows only the new-scenario box and empties the text of its eleven combos. Unlike
    ''' btnCancelarCenario_Click, it keeps their item lists.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        GroupBoxNovo.Visible = True
        GroupBoxFiltro.Visible = False
        GroupBoxResultado.Visible = False
        txtReferencial.Text = ""

        CBOperacao.Text = ""
        CBUFDest.Text = ""
        CBUFEmit.Text = ""
        CBRegimeEspEmit.Text = ""
        CBAtivEmit.Text = ""
        CBEmitSN.Text = ""

        CBDestinacao.Text = ""
        CBAtivDest.Text = ""
        CBDestSN.Text = ""
        CBProdImp.Text = ""
        CBTrib4.Text = ""
    End Sub

    ''' <summary>
    ''' Toggles the result box, hides the other two, and clears the columns of the three result
    ''' grids so they start empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If GroupBoxResultado.Visible = True Then
            GroupBoxResultado.Visible = False
        Else
            GroupBoxResultado.Visible = True
        End If
        GroupBoxFiltro.Visible = False
        GroupBoxNovo.Visible = False
        txtReferencial.Text = ""

        DataGridView2.Columns.Clear()
        DataGridView3.Columns.Clear()
        DataGridView4.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Hides all three boxes and removes both the items and the text of the eleven combos, leaving
    ''' those combos with no options.
    ''' </summary>
    Private Sub btnCancelarCenario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarCenario.Click
        GroupBoxNovo.Visible = False
        GroupBoxFiltro.Visible = False
        GroupBoxResultado.Visible = False

        CBOperacao.Items.Clear()
        CBUFDest.Items.Clear()
        CBUFEmit.Items.Clear()
        CBRegimeEspEmit.Items.Clear()
        CBAtivEmit.Items.Clear()
        CBEmitSN.Items.Clear()

        CBDestinacao.Items.Clear()
        CBAtivDest.Items.Clear()
        CBDestSN.Items.Clear()
        CBProdImp.Items.Clear()
        CBTrib4.Items.Clear()

        CBOperacao.Text = ""
        CBUFDest.Text = ""
        CBUFEmit.Text = ""
        CBRegimeEspEmit.Text = ""
        CBAtivEmit.Text = ""
        CBEmitSN.Text = ""

        CBDestinacao.Text = ""
        CBAtivDest.Text = ""
        CBDestSN.Text = ""
        CBProdImp.Text = ""
        CBTrib4.Text = ""

    End Sub

    ''' <summary>
    ''' Inserts one scenario row built from the new-scenario combos after a Yes confirmation.
    ''' </summary>
    Private Sub btnSalvarCenario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarCenario.Click
        'ABRI A TABELA CENÁRIOS E GERA O MESMO CENÁRIO
        'EM FUNCAO DOS CAMPOS REFERENCIAIS

        If MsgBox("Deseja Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The statement uses "Insert" without INTO and GETDATE(), which is SQL Server syntax.
            ' Twelve ? markers are filled by position, DestRegEsp is always stored as '0', and
            ' VigenciaAlteracao takes the server's current date and time.
            SQL = "Insert EFDMatrizCenarios ("
            SQL &= "Operacao,"
            SQL &= "EmitUF,"
            SQL &= "EmitRegEsp,"
            SQL &= "EmitAtiv,"
            SQL &= "EmitSNAC,"

            SQL &= "Destinacao,"
            SQL &= "DestUF,"
            SQL &= "DestAtiv,"
            SQL &= "DestSNAC,"
            SQL &= "DestRegEsp,"

            SQL &= "ProdutoImp,"
            SQL &= "Trib4Perc,"
            SQL &= "CFOP,"
            SQL &= "VigenciaAlteracao"

            SQL &= ") Values ("

            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"

            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"
            SQL &= "'0',"

            SQL &= "?,"
            SQL &= "?,"
            SQL &= "?,"

            SQL &= " GETDATE()"

            SQL = SQL & ")"

            ' OleDb binds ? markers by order, not by the @ names, so these twelve AddWithValue
            ' calls must keep the column order of the statement above.
            cmd.Parameters.Clear()
            ' Mid(..., 1, 1) keeps only the first character, so "1-VENDA" is stored as "1", and an
            ' empty combo stores an empty string. The two UFs and the CFOP are stored whole.
            cmd.Parameters.AddWithValue("@Operacao", Mid(CBOperacao.Text.Trim, 1, 1))
            cmd.Parameters.AddWithValue("@EmitUF", CBUFEmit.Text.Trim)
            cmd.Parameters.AddWithValue("@EmitRegEsp", Mid(CBRegimeEspEmit.Text.Trim, 1, 1))
            cmd.Parameters.AddWithValue("@EmitAtiv", Mid(CBAtivEmit.Text.Trim, 1, 1))
            cmd.Parameters.AddWithValue("@EmitSNAC", Mid(CBEmitSN.Text.Trim, 1, 1))

            cmd.Parameters.AddWithValue("@Destinacao", Mid(CBDestinacao.Text.Trim, 1, 1))
            cmd.Parameters.AddWithValue("@DestUF", CBUFDest.Text.Trim)
            cmd.Parameters.AddWithValue("@DestAtiv", Mid(CBAtivDest.Text.Trim, 1, 1))
            cmd.Parameters.AddWithValue("@DestSNAC", Mid(CBDestSN.Text.Trim, 1, 1))

            cmd.Parameters.AddWithValue("@ProdutoImp", Mid(CBProdImp.Text.Trim, 1, 1))
            cmd.Parameters.AddWithValue("@Trib4Perc", Mid(CBTrib4.Text.Trim, 1, 1))
            cmd.Parameters.AddWithValue("@CFOP", CBCFOP.Text.Trim)

            cmd.CommandText = SQL : cmd.ExecuteNonQuery()

            MsgBox("Operação realizada com sucesso!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
        Catch ex As Exception
            ' Every exception, whatever its cause, is reported with this already-registered
            ' message.
            MsgBox("Cenário Já Cadastrado!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Clearing the parameters here keeps them off the shared cmd, which the combo loaders
            ' reuse for queries that have no markers.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Selects one fixed sample scenario in the list boxes (emitter SP, destination RJ), runs
    ''' btnRefresh_Click and shows the result box.
    ''' </summary>
    Private Sub btnTestes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestes.Click
        LBAtivEmit.SelectedItem = "1-COMERCIO VAREJO"
        LBRegimeEspEmit.SelectedItem = "0-Sem Regime Especial ICMS"
        LBOperacao.SelectedItem = "1-VENDA"

        LBUFEmit.SelectedItem = "SP"


        LBUFDest.SelectedItem = "RJ"
        LBAtivDest.SelectedItem = "V-COMERCIO VAREJO"
        LBDestSN.SelectedItem = "N-NÃO"
        LBDestinacao.SelectedItem = "1-REVENDA"

        LBEmitSN.SelectedItem = "N-NÃO"
        LBProdImp.SelectedItem = "N-NÃO"
        LBTrib4.SelectedItem = "N-NÃO"

        btnRefresh_Click(sender, e)

        GroupBoxResultado.Visible = True

        ' &= appends, so each click adds another "19059090.900|" to whatever txtReferencial
        ' already holds.
        txtReferencial.Text &= "19059090.900|"
    End Sub
End Class
