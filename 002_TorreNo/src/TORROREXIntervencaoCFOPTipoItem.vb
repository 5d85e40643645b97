''' <summary>
''' A Windows form that maintains the CFOP, TipoItem and UsoItem rows of the current CaixaEntrada
''' database, and can copy that whole table into other databases. Reading, inserting, deleting and
''' grid loading go through an IntervencaoCFOPTipoItem object. A new one is built for each action
''' from MySettingsConnectionStringSPED and CaixaEntrada. The copy step instead runs SQL over the
''' shared DB and cmd connection opened on Diversos.ConnectionStringDB2. Load fills the combo, the
''' grid and lstCaixasEntrada from the DataSet table TabelaBasesSPED, and btnSalvar later looks up
''' the list selections in that same table, so Load must have succeeded first. Entering a grid row
''' copies its values into the editors that save and delete read.
''' </summary>
Public Class TORROREXIntervencaoCFOPTipoItem

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Opened only in btnSalvar_Click for the copy step and closed in its Finally block, so it is
    ''' not left open between clicks.
    ''' </summary>
    Public DB As New OleDb.OleDbConnection
    Public cmd As New OleDb.OleDbCommand
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Name of this form's own database. It is left out of lstCaixasEntrada and is the source
    ''' database in the copy INSERT.
    ''' </summary>
    Public NomeDatabaseSPED As String = ""
    Private objTran As OleDb.OleDbTransaction
    ''' <summary>
    ''' Holds TabelaBasesSPED after Load. btnSalvar_Click maps each selected list entry back to a
    ''' row here to find its target server and database.
    ''' </summary>
    Private DataSet As New System.Data.DataSet
    ''' <summary>
    ''' Read during Load, so it must be assigned before the form is shown.
    ''' </summary>
    Public MySettingsConnectionStringSPED As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsPermSincronizacao As String = ""
    Public IndAtiv As String
    Public ValRefresh As String = ""
    Public CaixaEntradaBaseRelacionaProduto As String = ""

    Private Sub TORROREXIntervencaoCFOPTipoItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ValRefresh = "0"
            ' If the combo ends up empty, setting SelectedIndex to 0 below throws, and the catch
            ' shows the message. The rest of Load is skipped, so lstCaixasEntrada stays empty.
            Dim U As New IntervencaoCFOPTipoItem(MySettingsConnectionStringSPED, CaixaEntrada)
            U.PopulaComboCFO(cmbCFOP)
            ' Runs before index 0 is selected, so the first grid load is filtered by whatever text
            ' the combo holds at that moment.
            btnRefresh_Click(sender, e)
            cmbCFOP.SelectedIndex = 0
            Dim ListaItensTabelaH002 As String = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(Diversos.ConnectionStringDB2)
            If Funcoes.VerificaCaixaEntradaDormenia(Diversos.ConnectionStringDB2, CaixaEntrada) = True Then
                Dim QuantidadeH002 As String = ""
                ' The comma-separated list is split, and each entry is kept only if its characters
                ' 9 to 12 are "0001". For example, "ABCDEFGH0001Z" is kept and "ABCDEFGH0002Z" is
                ' dropped.
                Dim strArrayH002() As String = ListaItensTabelaH002.Trim.Split(CType(",", Char))
                For i As Integer = 0 To strArrayH002.Length - 1
                    If Mid(strArrayH002.ElementAt(i).ToString.Trim, 9, 4) = "0001" Then
                        QuantidadeH002 += Funcoes.aspas(strArrayH002.ElementAt(i).ToString.Trim) & ","
                    End If
                Next

                If QuantidadeH002.Length > 0 Then
                ' Removes the trailing comma left by the loop, so "a,b," becomes "a,b". The guard
                ' above skips the lookup entirely when nothing matched.
                QuantidadeH002 = Mid(QuantidadeH002, 1, QuantidadeH002.Length - 1)
                Funcoes.PopulaTabelaBasesDormenia(Diversos.ConnectionStringDB2, QuantidadeH002, DataSet)
                For i1 As Integer = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                    If CaixaEntrada <> DataSet.Tables("TabelaBasesSPED").Rows(i1)("CaixaEntrada").ToString Then
                        ' Each entry is the Nome padded or cut to 40 characters, a hyphen, then
                        ' CaixaEntrada padded or cut to 20, so the columns line up. btnSalvar
                        ' reads the text after the last hyphen back and trims it. The lookup
                        ' therefore matches only when CaixaEntrada fits in 20 characters and
                        ' contains no hyphen.
                        lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(i1)("Nome").ToString & Space(40), 1, 40) & "-" & Mid(DataSet.Tables("TabelaBasesSPED").Rows(i1)("CaixaEntrada").ToString & Space(20), 1, 20))
                    End If
                Next i1
                End If
            Else
                Dim DataReferenciaInicial As Date = "2010-12-31"
                Dim DataReferenciaFinal As Date
                ' Fills the same TabelaBasesSPED table, so the list format and the later save
                ' lookup are identical in both branches.
                Funcoes.PopulaTabelaBasesSPEDFilhasComNome(Diversos.ConnectionStringDB2, CaixaEntrada, CaixaEntradaBaseRelacionaProduto, DataSet, DataReferenciaInicial, DataReferenciaFinal)
                For i1 As Integer = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
                    If CaixaEntrada <> DataSet.Tables("TabelaBasesSPED").Rows(i1)("CaixaEntrada").ToString Then
                        lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(i1)("Nome").ToString & Space(40), 1, 40) & "-" & Mid(DataSet.Tables("TabelaBasesSPED").Rows(i1)("CaixaEntrada").ToString & Space(20), 1, 20))
                    End If
                Next i1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        limpaTela()
    End Sub

    ''' <summary>
    ''' Clearing the grid columns leaves DataGridView1.RowCount at 0. btnSalvar then runs its first
    ''' duplicate check and sends no previous values.
    ''' </summary>
    Sub limpaTela()
        cmbCFOP.Text = ""
        cmbCFOP.Focus()
        txtTipoItem.Text = ""
        txtUsoItem.Text = ""
        DataGridView1.Columns.Clear()
    End Sub

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Try


            ' When checked, validation and the local insert are skipped and the code goes straight
            ' to copying the table. When unchecked, only the local insert runs, because the check
            ' at the end of this branch always exits.
            If chkRefletirSalvar.Checked = True Then
            Else
                If cmbCFOP.Text.ToString.Length = 0 Then
                    MsgBox("Favor Inserir a CFOP.", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If

                If txtTipoItem.Text.ToString.Length = 0 Then
                    MsgBox("Favor Inserir o Tipo Item.", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                Else
                    ' TipoItem must be exactly 2 characters and UsoItem exactly 1, after the empty
                    ' checks above.
                    If txtTipoItem.Text.ToString.Length <> 2 Then
                        MsgBox("É Obrigatório o campo Tipo Item Ter 2 Digitos.", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If
                End If

                If txtUsoItem.Text.ToString.Length = 0 Then
                    MsgBox("Favor Inserir o Uso Item.", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                Else
                    If txtUsoItem.Text.ToString.Length <> 1 Then
                        MsgBox("É Obrigatório o campo Uso Item Ter 1 Digito.", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If
                End If

                Dim U As New IntervencaoCFOPTipoItem(MySettingsConnectionStringSPED, CaixaEntrada)
                If DataGridView1.RowCount = 0 Then
                    ' The CFOP code is the combo text before the first hyphen. For example,
                    ' "ABC-desc" gives "ABC".
                    If U.SelectRegistro(cmbCFOP.Text.Split(CType("-", Char))(0), txtTipoItem.Text.Trim, txtUsoItem.Text.Trim) = True Then
                        MsgBox("Este Registro já se encontra salvo na Tabela! Impossível Salvar.", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If
                End If


                If U.SelectRegistro(cmbCFOP.Text.Split(CType("-", Char))(0), txtTipoItem.Text.Trim, txtUsoItem.Text.Trim) = False Then
                    U.CFOP = cmbCFOP.Text.Split(CType("-", Char))(0)
                    U.TipoItem = txtTipoItem.Text.Trim
                    U.UsoItem = txtUsoItem.Text.Trim

                    ' The selected grid row's values are passed as the previous key. If no row is
                    ' selected, those properties keep their defaults.
                    If DataGridView1.SelectedRows.Count > 0 Then
                        U.CFOPAnterior = CStr(DataGridView1.SelectedRows(0).Cells("CFOP").Value)
                        U.TipoItemAnterior = CStr(DataGridView1.SelectedRows(0).Cells("TipoItem").Value)
                        U.UsoItemAnterior = CStr(DataGridView1.SelectedRows(0).Cells("Usoitem").Value)
                    End If


                    If U.IncluirRegistro = False Then
                        MsgBox("Houve um erro ao incluir o Registro", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If
                    MsgBox("Registro incluído com sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Else
                    MsgBox("Este Registro já se encontra salvo na Tabela! Impossível Salvar.", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
                ValRefresh = "0"
                ' Reloads the combo and the grid so the new row appears. The grid reload is
                ' filtered by the CFOP code currently in the combo.
                U.PopulaComboCFO(cmbCFOP)
                Call btnRefresh_Click(sender, e)
                If chkRefletirSalvar.Checked = False Then
                    Exit Sub
                End If
            End If
            Dim CaixaEntradaItem As String
            Dim CentralizadoraInstalada As String
            Dim DR() As DataRow
            Dim ServidorInstalado As String
            Dim DormeNia As String
            Dim Script As String
            Try
                DB.ConnectionString = Diversos.ConnectionStringDB2
                cmd.Connection = DB
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If
                For i As Integer = 0 To lstCaixasEntrada.SelectedItems.Count - 1
                    ' Takes the text after the last hyphen of the list entry and trims the
                    ' padding. This recovers the CaixaEntrada value that Load wrote into the
                    ' entry.
                    CaixaEntradaItem = lstCaixasEntrada.SelectedItems.Item(i).ToString.Split(CType("-", Char))(lstCaixasEntrada.SelectedItems.Item(i).ToString.Split(CType("-", Char)).Length - 1).Trim
                    ' If no row matches, DR(0) throws. The inner catch shows the error, Finally
                    ' closes the connection, and later selections are not processed.
                    DR = DataSet.Tables("TabelaBasesSPED").Select("CaixaEntrada = " & Funcoes.aspas(CaixaEntradaItem))
                    CentralizadoraInstalada = DR(0)("Centralizador").ToString.Trim
                    ' The Centralizador column gives the target database. The ServidorLocalRemoto
                    ' column is turned into a server instance name used as the first part of a
                    ' four-part name, so that server must be reachable from the
                    ' Diversos.ConnectionStringDB2 connection.
                    ServidorInstalado = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(DR(0)("ServidorLocalRemoto").ToString.Trim)
                    DormeNia = ""
                    Script = ""
                    ' Each target table is emptied and then refilled with every row of the same
                    ' table in the CaixaEntrada database, addressed on its own server. The
                    ' two commands run separately, so if the insert fails, that target stays empty
                    ' and the loop stops before later selections.
                    Script = " Delete [" & ServidorInstalado.Replace("]", "]]") & "].[" & CentralizadoraInstalada.Replace("]", "]]") & "].dbo.TORROREXIntervencaoCFOPTipoItem"
                    cmd.CommandText = Script
                    cmd.ExecuteNonQuery()
                    ' The "]" is doubled in each name so it stays a valid bracketed identifier.
                    Script = "INSERT INTO [" & ServidorInstalado.Replace("]", "]]") & "].[" & CentralizadoraInstalada.Replace("]", "]]") & "].dbo.TORROREXIntervencaoCFOPTipoItem("
                    Script = Script & "CFOP,"
                    Script = Script & "TipoItem,"
                    Script = Script & "UsoNFEntrada"
                    ' The source is this form's own database on the server derived from
                    ' MySettingsConnectionStringSPED. Every target therefore becomes an exact copy
                    ' of the local table at this moment.
                    Script = Script & ") Select CFOP, TipoItem, UsoNFEntrada from  [" & Funcoes.RetornaNomeInstanciaServidorLocalRemoto(MySettingsConnectionStringSPED).Replace("]", "]]") & "].[" & CaixaEntrada.Replace("]", "]]") & "].dbo.TORROREXIntervencaoCFOPTipoItem "
                    cmd.CommandText = Script
                    cmd.ExecuteNonQuery()

                Next i
                MsgBox("Registro Salvo nas bases Selecionadas!", MsgBoxStyle.Information, "MENSAGEM")

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Finally
                If DB.State = ConnectionState.Open Then
                    DB.Close()
                End If
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        Try
            Dim U As New IntervencaoCFOPTipoItem(MySettingsConnectionStringSPED, CaixaEntrada)
            U.CFOP = cmbCFOP.Text.Split(CType("-", Char))(0)
            U.TipoItem = txtTipoItem.Text.Trim
            U.UsoItem = txtUsoItem.Text.Trim

            If U.ExcluirRegistro = False Then
                MsgBox("Não foi possível excluir o registro!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                MsgBox("Registro Excluído com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            End If
            ValRefresh = "0"
            U.PopulaComboCFO(cmbCFOP)
            ' The combo text is cleared before the refresh, so the grid reload receives an empty
            ' CFOP code.
            cmbCFOP.Text = ""
            Call btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            ValRefresh = "1"
            DataGridView1.Columns.Clear()
            Dim U As New IntervencaoCFOPTipoItem(MySettingsConnectionStringSPED, CaixaEntrada)
            U.PopulaComboCFO(cmbCFOP)
            ' The grid is filtered by the text before the first hyphen of the combo text. If the
            ' combo text is empty, the filter is an empty string.
            U.PopularGrid(DataGridView1, cmbCFOP.Text.Split(CType("-", Char))(0))
            If DataGridView1.Rows.Count = 0 Then
                MsgBox("Nenhum registro encontrado")
            End If
            FormataGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Must run after PopularGrid has created the columns, since it only styles the columns that
    ''' exist. The last column fills the remaining width, the others fit their visible cells, and
    ''' the grid is read-only with row multi-select.
    ''' </summary>
    Private Sub FormataGrid()
        For ii As Integer = 0 To DataGridView1.ColumnCount - 1
            If ii = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(ii).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(ii).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
            ' Programmatic sort mode stops the grid from sorting by itself on header clicks.
            ' Sorting happens only through DataGridView1_ColumnHeaderMouseClick.
            DataGridView1.Columns(ii).SortMode = DataGridViewColumnSortMode.Programmatic
        Next
        DataGridView1.ScrollBars = ScrollBars.Both
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = True
        DataGridView1.RowHeadersVisible = False
    End Sub


    Private Sub DataGridView1_Click(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If Not e.RowIndex < 0 Then
            ValRefresh = "0"
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If Not e.RowIndex < 0 Then
            ValRefresh = "0"
        End If
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub cmbCFOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCFOP.SelectedIndexChanged
        txtTipoItem.Text = ""
        txtUsoItem.Text = ""
    End Sub

    Private Sub DataGridView1_RowEnter(sender As Object, e As Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        If e.RowIndex < 0 Then
        Else
            Try
                ' FindString returns -1 when no item starts with the cell text, which clears the
                ' combo selection. Setting the index raises cmbCFOP_SelectedIndexChanged, which
                ' empties both text boxes, so the boxes must be filled after this step.
                cmbCFOP.SelectedIndex = cmbCFOP.FindString(DataGridView1.Rows(e.RowIndex).Cells("CFOP").Value.ToString.Trim)
            Catch ex As Exception
                cmbCFOP.SelectedIndex = -1
            End Try
            txtTipoItem.Text = DataGridView1.Rows(e.RowIndex).Cells("TipoItem").Value.ToString.Trim
            txtUsoItem.Text = DataGridView1.Rows(e.RowIndex).Cells("UsoItem").Value.ToString.Trim
        End If
    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        Dim newColumn As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
        ' The toggle uses the grid's current sort order, not the clicked column's order. After an
        ' ascending sort on one column, clicking another column sorts that column descending.
        If DataGridView1.SortOrder = SortOrder.Ascending Then
            DataGridView1.Sort(newColumn, ComponentModel.ListSortDirection.Descending)
        Else
            DataGridView1.Sort(newColumn, ComponentModel.ListSortDirection.Ascending)
        End If

    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub chkRefletirSalvar_CheckedChanged(sender As Object, e As EventArgs) Handles chkRefletirSalvar.CheckedChanged
        If chkRefletirSalvar.Checked = True Then
            ' The list of target bases is usable only while copying is on. This matches btnSalvar,
            ' which reads the selections only on that path.
            lstCaixasEntrada.Enabled = True
        Else
            lstCaixasEntrada.Enabled = False
        End If
    End Sub
End Class
