' A form for keeping pairs of outgoing CFOP and item type for one inbox, with the option to copy
' each change to other centralizers. Load fills the CFOP and item type combos, lists the stored
' pairs in DataGridView1 and lists the bases in DataGridView2. Save and Delete each build a new
' IntervencaoCFOPTipoItemSaida from MySettingsConnectionStringSPED and CaixaEntrada, act on the
' combo values, and can replicate to the rows selected in DataGridView2. Both then reload the
' combo and grid through btnRefresh_Click, so the caller must set those public fields before the
' form loads.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.OleDb
Public Class TORROREXIntervencaoCFOPTipoItemSaida
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public DB As New OleDbConnection
    Public cmd As New OleDbCommand
    ''' <summary>
    ''' Passed to every IntervencaoCFOPTipoItemSaida built here and to the Funcoes inbox calls, so
    ''' all reads and writes in this form apply to this one inbox.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public NomeDatabaseSPED As String = ""
    Private objTran As OleDb.OleDbTransaction
    ''' <summary>
    ''' Filled by PopulaTabelaBasesSPEDFilhasComNome during Load; only its "TabelaBasesSPED" table
    ''' is read afterwards.
    ''' </summary>
    Dim DataSet As New DataSet
    Public MySettingsConnectionStringSPED As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsPermSincronizacao As String = ""
    Public IndAtiv As String
    ''' <summary>
    ''' Set to "1" when a refresh starts, and to "0" after a save, a delete or a double-click on a
    ''' row.
    ''' </summary>
    Public ValRefresh As String = ""
    Public CaixaEntradaBaseRelacionaProduto As String = ""

    ''' <summary>
    ''' Order matters: btnRefresh_Click filters DataGridView1 by whatever text PopulaComboCFO leaves
    ''' in cmbCFOP, because index 0 is only chosen afterwards, and that choice can fire
    ''' cmbCFOP_SelectedIndexChanged, which blanks cmbTipoItem's text.
    ''' </summary>
    Private Sub TORROREXIntervencaoCFOPTipoItemSaida_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Intervencao As New IntervencaoCFOPTipoItemSaida(MySettingsConnectionStringSPED, CaixaEntrada)
            Intervencao.PopulaComboCFO(cmbCFOP)
            ' All twelve codes have two characters, so any listed choice passes the length check
            ' in ValidaTipoItem.
            Dim itens() = {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "99"}
            cmbTipoItem.Items.AddRange(itens)
            cmbTipoItem.SelectedIndex = 0
            btnRefresh_Click(sender, e)
            cmbCFOP.SelectedIndex = 0
            If Funcoes.VerificaCaixaEntradaDormenia(Diversos.ConnectionStringDB2, CaixaEntrada) = True Then
                Intervencao.PopularGridCentralizador(DataGridView2, Diversos.ConnectionStringDB2)
            Else
                Dim LimiteInferior As DateTime
                Dim LimiteSuperior As New Date
                ' Only the upper limit is given a value, 2010-12-31, before both dates are passed
                ' on.
                LimiteSuperior = CDate("2010-12-31")
                Funcoes.PopulaTabelaBasesSPEDFilhasComNome(Diversos.ConnectionStringDB2, CaixaEntrada, CaixaEntradaBaseRelacionaProduto, DataSet, LimiteSuperior, LimiteInferior)
                ' The bases get the columns of PopularGridCentralizador's list, which FormataGrid2
                ' and the replication read, each with the switch of its own inbox.
                Dim Bases As DataTable = DataSet.Tables("TabelaBasesSPED").DefaultView.ToTable(False, "Centralizador", "CaixaEntrada", "Nome")
                ' These renames match the column names that FormataGrid2 removes ("Identificacao")
                ' and that VerificarCheckboxesDesmarcados reads ("Caixa de Entrada").
                Bases.Columns("CaixaEntrada").ColumnName = "Identificacao"
                Bases.Columns("Nome").ColumnName = "Caixa de Entrada"
                Bases.Columns.Add("IntervencaoCFOPTipoItemSaida", GetType(String))
                Using DB2 As New OleDbConnection(MySettingsConnectionStringSPED)
                    DB2.Open()
                    For Each Base As DataRow In Bases.Rows
                        ' The database name goes into brackets with each "]" doubled, so a name
                        ' such as a]b becomes [a]]b] and is still read as one identifier. The
                        ' inbox goes in through the positional "?" parameter that OleDb uses.
                        Using cmdBase As New OleDbCommand("SELECT IntervencaoCFOPTipoItemSaida FROM [" & Base("Centralizador").ToString.Replace("]", "]]") & "].dbo.TORROREXCaixaEntrada WHERE Identificacao = ?", DB2)
                            cmdBase.Parameters.AddWithValue("?", Base("Identificacao").ToString)
                            ' When no row matches, ExecuteScalar returns Nothing, and If() turns
                            ' that into "". A DBNull value also becomes "", so that base's
                            ' checkbox is shown unchecked.
                            Base("IntervencaoCFOPTipoItemSaida") = If(cmdBase.ExecuteScalar(), "").ToString
                        End Using
                    Next
                End Using
                DataGridView2.DataSource = Bases
            End If
            ' This runs on both branches, so each grid source must have the columns
            ' IntervencaoCFOPTipoItemSaida and Identificacao. If one is missing, Remove throws and
            ' the Catch below shows the message.
            FormataGrid2()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
    Private Sub btnNovo_Click(sender As Object, e As EventArgs) Handles btnNovo.Click
        limpaTela()
    End Sub
    ''' <summary>
    ''' Clearing DataGridView1's columns brings RowCount to 0, which makes the next Save run its
    ''' duplicate check.
    ''' </summary>
    Public Sub limpaTela()
        cmbCFOP.Text = ""
        cmbCFOP.Focus()
        cmbTipoItem.SelectedIndex = 0
        DataGridView1.Columns.Clear()
    End Sub
    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Try
            If ValidaTipoItem() = False Then Exit Sub
            If ValidaCfop() = False Then Exit Sub
            Dim Intervencao As New IntervencaoCFOPTipoItemSaida(MySettingsConnectionStringSPED, CaixaEntrada)
            ' The flag is read before the insert but only warned about after the insert succeeds,
            ' so a disabled inbox still gets the record.
            Dim IntervencaoAtivada As Boolean = Intervencao.VerificarIntervencaoCFOPTipoItemSaida()
            ' RowCount is 0 after Novo or Refresh clears the columns, or when nothing is listed.
            ' The duplicate check runs only then; with rows listed, IncluirRegistro's own count
            ' refuses a duplicate.
            If DataGridView1.RowCount = 0 Then
                Dim TemRegistro As Boolean
                ' The CFOP is the text before the first "-", so "5102-Venda" gives "5102". Here it
                ' is not trimmed, while ValidaCfop trims it; TipoItem is trimmed only when it is
                ' assigned below.
                TemRegistro = Intervencao.SelectRegistro(cmbCFOP.Text.Split("-")(0), cmbTipoItem.Text)
                If TemRegistro = True Then
                    MsgBox("Este Registro já se encontra salvo na Tabela! Impossível Salvar.", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
            End If
            Intervencao.CFOP = cmbCFOP.Text.Split("-")(0)
            Intervencao.TipoItem = cmbTipoItem.Text.Trim
            Dim RegistroSalvo As Boolean
            ' When this returns False the handler exits without a message of its own and skips
            ' replication and refresh.
            RegistroSalvo = Intervencao.IncluirRegistro()
            If RegistroSalvo = False Then
                Exit Sub
            End If
            If IntervencaoAtivada = False Then
                MsgBox("O Botão ""Notas de Saídas CFOP x Tipo Item do cadastro"", está desativado na Caixa de Entrada. Por favor, realizar os parâmetros para utilizar a funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            MsgBox("Registro incluído com sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            'INCLUIR NOS DEMAIS SELECIONADOS
            If chkRefletirSalvar.Checked Then
                ' Replication targets the Centralizador value of each selected row, whether or not
                ' that row's checkbox is ticked.
                Dim caixasSelecionadas As List(Of String) = ObterCaixasEntradaSelecionadas(DataGridView2)
                Dim RelacaoInserida As Boolean = Intervencao.ReplicarRegistros(caixasSelecionadas, "inserir")
                ' The check comes after replication has run, so it warns but does not stop a copy
                ' to an inbox where the feature is off.
                Call VerificarCheckboxesDesmarcados(DataGridView2)
                If RelacaoInserida = True Then
                    MsgBox("Registro incluído nos Centralizadores selecionados!", MsgBoxStyle.Exclamation, "MENSAGEM")
                End If
            End If
            ValRefresh = "0"
            Intervencao.PopulaComboCFO(cmbCFOP)
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
    ''' <summary>
    ''' Only selected rows whose read-only checkbox is unticked are counted. The names collected
    ''' matter only through the count, which decides whether the single warning appears.
    ''' </summary>
    Private Sub VerificarCheckboxesDesmarcados(ByVal dgv As DataGridView)
        Dim caixasDesmarcadas As New List(Of String)()
        For Each row As DataGridViewRow In dgv.SelectedRows
            If Not row.IsNewRow Then
                Dim chk As DataGridViewCheckBoxCell = TryCast(row.Cells("IntervencaoCFOPTipoItemSaidaCheckbox"), DataGridViewCheckBoxCell)
                If chk IsNot Nothing AndAlso Not CBool(chk.Value) Then
                    Dim caixaDesmarcada As String = row.Cells("Caixa de Entrada").Value.ToString()
                    caixasDesmarcadas.Add(caixaDesmarcada)
                End If
            End If
        Next
        If caixasDesmarcadas.Count > 0 Then
            MsgBox("Uma ou mais Caixas de Entrada têm o botão 'Notas de Saídas CFOP x Tipo Item do cadastro' desativado entre os centralizadores selecionados. Por favor, configure os parâmetros para utilizar essa funcionalidade.", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub
    ''' <summary>
    ''' Returns one Centralizador value per selected row, in SelectedRows order, or an empty list
    ''' when nothing is selected.
    ''' </summary>
    Public Function ObterCaixasEntradaSelecionadas(dgv As DataGridView) As List(Of String)
        Dim ListaCxEnt As New List(Of String)()
        For Each row As DataGridViewRow In dgv.SelectedRows
            Dim nomeCaixaEntrada As String = row.Cells("Centralizador").Value.ToString()
            ListaCxEnt.Add(nomeCaixaEntrada)
        Next
        Return ListaCxEnt
    End Function

    ''' <summary>
    ''' No validation runs here. The CFOP prefix and the untrimmed item type text are sent as they
    ''' stand, and replication still runs when the local delete returned False.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        Try
            Dim Intervencao As New IntervencaoCFOPTipoItemSaida(MySettingsConnectionStringSPED, CaixaEntrada)
            Intervencao.CFOP = cmbCFOP.Text.Split("-")(0)
            Intervencao.TipoItem = cmbTipoItem.Text
            If Intervencao.ExcluirRegistro() = False Then
                MsgBox("Não foi possível excluir o registro!", MsgBoxStyle.Information, "MENSAGEM")
            Else
                MsgBox("Registro Excluído com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            End If
            ValRefresh = "0"
            'Replicar para outras caixas
            If chkRefletirSalvar.Checked Then
                Dim caixasSelecionadas As List(Of String) = ObterCaixasEntradaSelecionadas(DataGridView2)
                Dim RelacaoExcluida As Boolean = Intervencao.ReplicarRegistros(caixasSelecionadas, "excluir")
                Call VerificarCheckboxesDesmarcados(DataGridView2)
                If RelacaoExcluida = True Then
                    MsgBox("Registro excluído nos Centralizadores selecionados!", MsgBoxStyle.Exclamation, "MENSAGEM")
                End If
            End If
            Intervencao.PopulaComboCFO(cmbCFOP)
            cmbCFOP.Text = ""
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Columns are cleared before PopularGrid, so the grid is rebuilt from scratch. With an empty
    ''' combo, Split gives one empty string, and that empty string is the filter passed.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            ValRefresh = "1"
            DataGridView1.Columns.Clear()
            Dim Intervencao As New IntervencaoCFOPTipoItemSaida(MySettingsConnectionStringSPED, CaixaEntrada)
            Intervencao.PopulaComboCFO(cmbCFOP)
            Intervencao.PopularGrid(DataGridView1, cmbCFOP.Text.Split("-")(0))
            If DataGridView1.Rows.Count = 0 Then
                MsgBox("Nenhum registro encontrado")
            End If
            ' FormataGrid runs even when nothing was found; its loop then has no columns to visit.
            FormataGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub
    Private Function ValidaTipoItem() As Boolean
        ' SelectedIndex is -1 when the typed text is not one of the listed codes.
        If cmbTipoItem.SelectedIndex = -1 Then
            MsgBox("Favor selecione um Tipo Item.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        If cmbTipoItem.SelectedItem.ToString.Length <> 2 Then
            MsgBox("É Obrigatório o campo Tipo Item Ter 2 Dígitos.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        Return True
    End Function
    Private Function ValidaCfop() As Boolean
        If cmbCFOP.Text.ToString.Length = 0 Then
            MsgBox("Favor Inserir a CFOP.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        Dim valido As Boolean = False
        ' Verificar o primeiro dígito da CFOP
        Dim CFOP As String = cmbCFOP.Text.Split("-")(0).Trim
        ' Verificar se o CFOP é válido para nota de saída
        If (CFOP.StartsWith("5") OrElse CFOP.StartsWith("6") OrElse CFOP.StartsWith("7")) Then
            valido = True
        End If
        ' Verificar se o CFOP é válido para nota de saída
        If valido = False Then
            MsgBox("CFOP inválido para nota de saída. Insira um CFOP que comece com os dígitos 5, 6 ou 7.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' The last column fills the leftover width and the others fit their visible cells. Sorting is
    ''' Programmatic, so only the header click handler below sorts.
    ''' </summary>
    Private Sub FormataGrid()
        For colunaContador As Integer = 0 To DataGridView1.ColumnCount - 1
            If colunaContador = (DataGridView1.ColumnCount - 1) Then
                DataGridView1.Columns(colunaContador).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(colunaContador).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
            DataGridView1.Columns(colunaContador).SortMode = DataGridViewColumnSortMode.Programmatic
        Next
        DataGridView1.ScrollBars = ScrollBars.Both
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim Style As New DataGridViewCellStyle()
        Style.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = Style
        DataGridView1.MultiSelect = True
        DataGridView1.ReadOnly = True
        DataGridView1.RowHeadersVisible = False
    End Sub
    ''' <summary>
    ''' The checkbox column is added after the data is bound and filled from the bound column, then
    ''' the two helper columns are removed, so only the names and the checkbox stay visible.
    ''' </summary>
    Private Sub FormataGrid2()
        DataGridView2.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.MultiSelect = True
        DataGridView2.ReadOnly = False
        DataGridView2.ScrollBars = ScrollBars.Both
        DataGridView2.RowHeadersVisible = False
        DataGridView2.AllowUserToAddRows = False

        Dim chkColumn As New DataGridViewCheckBoxColumn()
        chkColumn.Name = "IntervencaoCFOPTipoItemSaidaCheckbox"
        chkColumn.HeaderText = "Intervenção habilitada na caixa de entrada"
        chkColumn.ReadOnly = True
        DataGridView2.Columns.Add(chkColumn)
        ' Set the checkbox based on the dataset value
        For Each row As DataGridViewRow In DataGridView2.Rows
            If Not row.IsNewRow Then
                ' Only an exact "S" ticks the box; "s", "N" or "" leave it unticked.
                row.Cells("IntervencaoCFOPTipoItemSaidaCheckbox").Value = (row.Cells("IntervencaoCFOPTipoItemSaida").Value.ToString = "S")
            End If
        Next
        ' Hide the original column
        DataGridView2.Columns.Remove("IntervencaoCFOPTipoItemSaida")
        DataGridView2.Columns.Remove("Identificacao")
    End Sub
    Private Sub DataGridView1_Click(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ValRefresh = "0"
    End Sub
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ValRefresh = "0"
    End Sub
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub
    Private Sub cmbCFOP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCFOP.SelectedIndexChanged
        cmbTipoItem.Text = ""
    End Sub
    ''' <summary>
    ''' Entering a row copies its CFOP and item type into the combos, so Save or Delete then acts on
    ''' that row. cmbTipoItem is set last because changing the CFOP index fires
    ''' cmbCFOP_SelectedIndexChanged, which would blank it.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Try
            ' FindString matches by prefix, so the stored CFOP selects the first combo entry that
            ' begins with it, or -1 when none does.
            cmbCFOP.SelectedIndex = cmbCFOP.FindString(DataGridView1.Rows(e.RowIndex).Cells("CFOP").Value.ToString.Trim)
        Catch ex As Exception
            cmbCFOP.SelectedIndex = -1
        End Try

        cmbTipoItem.Text = DataGridView1.Rows(e.RowIndex).Cells("TipoItem").Value.ToString.Trim
    End Sub
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        Dim column As DataGridViewColumn = DataGridView1.Columns(e.ColumnIndex)
        ' The direction toggles on the grid's current sort order, not per column, so clicking a
        ' new column while the grid is ascending sorts that column descending.
        If DataGridView1.SortOrder = SortOrder.Ascending Then
            DataGridView1.Sort(column, System.ComponentModel.ListSortDirection.Descending)
        Else
            DataGridView1.Sort(column, System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unchecking disables DataGridView2 and clears its selection, so checking again starts with no
    ''' centralizers selected for replication.
    ''' </summary>
    Private Sub chkrefletirsalvar_checkedchanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRefletirSalvar.CheckedChanged
        If chkRefletirSalvar.Checked = True Then
            DataGridView2.Enabled = True
        Else
            DataGridView2.Enabled = False
            DataGridView2.ClearSelection()
        End If
    End Sub
End Class
