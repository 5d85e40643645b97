' Lists inbound invoice items for one inbox and date range that pass a fixed set of tax filters,
' and shows them in a grid. The caller sets the public fields (inbox, activity indicator, the
' product database name and the connection string) before the form loads, because Load and the
' query read them. Load wires the shared connection and command and sets the date range. Each
' refresh rebuilds the query, fills a DataSet, binds it to the grid and closes the connection in
' Finally.
Imports System.Data
Imports System.Data.OleDb
Public Class RFDMonitorRelGnre

    'Declara instancia para as funcoes
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' The connection and command are shared by Load and every refresh; the command is reused, so
    ''' its parameters are reset on each run.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private RS As OleDbDataReader
    Private SQL As String = ""

    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public UF As String = ""
    Public IndAtiv As String = ""

    Public NomeDatabaseSPED As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringSPED As String = ""

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub RFDMonitorRelGnre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string is copied only here, so changing the public field after Load has
        ' no effect.
        DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR
        cmd.Connection = DB

        ' Builds day-first text for the first day of the current month; dtAte gets today.
        dtDe.Value = CDate("01/" & Format(Val(Now.Month), "00") & "/" & CStr(Now.Year))
        dtAte.Value = CDate(Format(Val(Now.Day), "00") & "/" & Format(Val(Now.Month), "00") & "/" & CStr(Now.Year))

        cmbTipoDocumento.Items.Clear()
        cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
        cmbTipoDocumento.SelectedIndex = 0

        btnImprimir.Enabled = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopulaGridNotasNova(DataGridView)
    End Sub

    ''' <summary>
    ''' Database errors and other errors are rethrown as plain exceptions with different message
    ''' prefixes, so callers see only the message text.
    ''' </summary>
    Public Sub PopulaGridNotasNova(ByRef DataGridView1 As System.Windows.Forms.DataGridView)
        Try
            ' Unbinding comes first because Rows.Clear throws while the grid is data-bound.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' OleDb binds "?" placeholders by position, so parameters must be added in placeholder
            ' order: CaixaEntrada first, then the optional Numero.
            cmd.Parameters.Clear()

            SQL = "select distinct n.Numero, n.Serie, n.DataEmissao, e.CNPJCPFEmitente, e.RazaoSocialEmitente, n.CFOP, i.CodigoProdutoEfetivado, a.Descricao, b.CST, n.ChaveAcessoNFE "
            SQL = SQL & " from RFDNFE e with (nolock), "
            SQL = SQL & " RFDNota1 n with (nolock), "
            SQL = SQL & " RFDNota1Item i (nolock), "
            ' The product tables are reached as database..table, so NomeDatabaseSPED must name a
            ' database on the same server.
            SQL = SQL & NomeDatabaseSPED & "..Produtos a (nolock), "
            SQL = SQL & NomeDatabaseSPED & "..ProdutosSefaz b (nolock) "
            SQL = SQL & " where e.CaixaEntrada = n.CaixaEntrada "
            SQL = SQL & " and e.CNPJCPFEmitente = n.CNPJCPFEmitente  "
            SQL = SQL & " and e.ChaveAcessoNFE = n.ChaveAcessoNFE"
            SQL = SQL & " and e.Serie = n.Serie  "
            SQL = SQL & " and e.Numero = n.Numero  "
            SQL = SQL & " and a.produto = b.produto "
            SQL = SQL & " and	i.CodigoProdutoEfetivado = a.Produto"
            SQL = SQL & " and	i.CaixaEntrada = n.CaixaEntrada                            "
            SQL = SQL & " and	i.CNPJCPFEmitente = n.CNPJCPFEmitente                            "
            SQL = SQL & " and	i.Serie = n.Serie                            "
            SQL = SQL & " and	i.Numero = n.Numero                            "
            SQL = SQL & " and e.CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            SQL = SQL & " and e.Status = '4'  "
            ' A null DataEmissao is replaced by the bound date itself, so rows without an emission
            ' date pass both range checks.
            SQL = SQL & " and isnull(e.DataEmissao, '" & Format(dtDe.Value, "MM/dd/yyyy").ToString & "') >= " & Funcoes.aspas(Format(dtDe.Value, "MM/dd/yyyy").ToString)
            SQL = SQL & " and isnull(e.DataEmissao, '" & Format(dtAte.Value, "MM/dd/yyyy").ToString & "') <= " & Funcoes.aspas(Format(dtAte.Value, "MM/dd/yyyy").ToString)
            SQL = SQL & " and n.TipoEntrada = 'X'  "
            SQL = SQL & " and e.UFEmitente <> n.UF "
            SQL = SQL & " and n.TipoEntrada = 'X' "
            SQL = SQL & " and substring(n.cfop,1,1) = '6' "
            SQL = SQL & " and isnull(n.C112_NUM_DA, '') = '' "
            ' The tax row in ProdutosSefaz must be in force on the emission date, or on dtDe when
            ' that date is null.
            SQL = SQL & " and isnull(e.DataEmissao,  '" & Format(dtDe.Value, "MM/dd/yyyy").ToString & "') between b.VigenciaInicio and b.VigenciaFinal "
            SQL = SQL & " and b.CST = '60' "
            SQL = SQL & " and	i.ValorBaseICMSSubs = '0.00'"

            ' The fragment from AjustaAtividade is added after the fixed filters and uses alias b
            ' for ProdutosSefaz.
            SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "b")
            ' The number filter is added only for non-blank text, and its parameter follows
            ' CaixaEntrada to keep the positional order.
            If txtNroNF.Text.Trim <> "" Then
                SQL = SQL & " and n.Numero = ?"
                cmd.Parameters.AddWithValue("@Numero", txtNroNF.Text)
            End If
            ' With SELECT DISTINCT, SQL Server accepts only ORDER BY columns that are in the
            ' select list, so this list repeats them.
            SQL = SQL & " order by n.Numero, n.Serie, n.DataEmissao, e.CNPJCPFEmitente, e.RazaoSocialEmitente, n.CFOP, i.CodigoProdutoEfetivado, a.Descricao, b.CST, n.ChaveAcessoNFE"

            cmd.CommandText = SQL
            Dim Tabela As New DataSet()
            Dim DataAdapter As New OleDbDataAdapter()
            DataAdapter.SelectCommand = cmd
            ' The table name given to Fill must match the DataMember set below, or the grid shows
            ' nothing.
            DataAdapter.Fill(Tabela, "Tabela")
            DataGridView1.DataSource = Tabela
            DataGridView1.DataMember = "Tabela"

            For Col As Integer = 0 To DataGridView1.ColumnCount - 1
                If Col = DataGridView1.ColumnCount - 1 Then
                    DataGridView1.Columns(Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    DataGridView1.Columns(Col).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If

                ' Programmatic mode stops header clicks from sorting the grid automatically.
                DataGridView1.Columns(Col).SortMode = DataGridViewColumnSortMode.Programmatic
            Next

            DataGridView1.ScrollBars = ScrollBars.Both
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AllowUserToDeleteRows = False
            DataGridView1.AllowUserToResizeColumns = True
            DataGridView1.AllowUserToResizeRows = False

        Catch oExc As OleDb.OleDbException
            Throw New System.Exception("Aviso do Banco de Dados: " & oExc.Message)
        Catch oExc As System.Exception
            Throw New System.Exception("Mensagem do Processamento: " & oExc.Message)
        Finally
            ' Fecha a conexão
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
