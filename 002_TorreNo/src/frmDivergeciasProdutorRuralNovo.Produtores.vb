''' <summary>
''' The screen's start and its producer list: the month's balance of each rural producer of the
''' inbox (R1400 rows of MUN P_RURAL in the Centralizador base), with the contributions on the
''' item value, as DataGridView1 shows them and the REINF, Excel and APDATA jobs read them.
''' </summary>
Partial Public Class frmDivergeciasProdutorRuralNovo

    Public TSPED As String = ""
    ''' <summary>"T" when opened from the TorreNo menu.</summary>
    Public Origem As String = ""
    ''' <summary>SEQUENCIAL of the RFDCDI_ARQ1 header being written by the APDATA export.</summary>
    Private CODSEQUENCIAL As String = ""
    Private RS As OleDb.OleDbDataReader

    Private Sub frmDivergeciasProdutorRuralNovo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Funcoes = New TORROREXFuncoes.TORROREXMonitorFuncoes
        Dataset = New DataSet
        dtpCompetencia.Value = New Date(Now.Year, Now.Month, 1)
        ProgressBar1.Value = 0
        lstCaixasEntrada.Items.Clear()
        Try
            DB = New OleDb.OleDbConnection(ConnectionStringDB)
            cmd = New OleDb.OleDbCommand
            cmd.Connection = DB
            dtAdapter = New OleDb.OleDbDataAdapter

            ' Same layout as the consolidated report: name (40) - SPED database (20) - inbox (20);
            ' the APDATA export takes parts 1 and 2 of the text split on "-".
            Dim Tabela As New DataTable
            Funcoes.PopulaTabelaBasesGrupoEconomico(ConnectionStringDB2, Funcoes.aspas(CaixaEntrada), GrupoEconomico, Tabela)
            For i As Integer = 0 To Tabela.Rows.Count - 1
                lstCaixasEntrada.Items.Add(Mid(Tabela.Rows(i)("Nome").ToString & Space(40), 1, 40) & "-" & Mid(Tabela.Rows(i)("NomeDatabaseSPED").ToString & Space(20), 1, 20) & "-" & Mid(Tabela.Rows(i)("Identificacao").ToString & Space(20), 1, 20))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' Brings the producers' balances of the month up to date and lists them. The returns are
    ''' taken off the entries when the refresh button is the sender (its own click, or the APDATA
    ''' export after "include returns" was answered Yes).
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim IncluiDevolucoes As Boolean = sender Is btnRefresh
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")

        DataGridView1.DataSource = Nothing
        If Dataset.Tables.Contains("Produtores") Then Dataset.Tables("Produtores").Clear()
        txtCNPJ.Text = ""
        txtRazaoSocial.Text = ""
        txtValor.Text = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            TORROREXFuncoes.TORROREXMonitorFuncoes.CalculaSaldoProdutorRural(Centralizador, CaixaEntrada, ConnectionStringDB, Ano, Mes, IncluiDevolucoes)

            ' A producer flagged 'S' in ProdutorRuralRecolhimentoFunrural pays SENAR alone; the
            ' others pay INSS 1,2 + RAT 0,1 + SENAR 0,2 on the item value. A negative item value
            ' (returns above purchases) gives no contribution.
            SQL = "SELECT COD_ITEM, RazaoSocial, CPFProdutorRural, VL_ENTRADA, VL_DEVOLUCAO, VL_SLD_ANTERIOR, VL_SLD_PERIODO, ValorItem, VALOR,"
            SQL += " VALORCALCULADO_INSS = CASE WHEN Funrural = 'S' OR ValorItem < 0 THEN 0 ELSE CONVERT(DECIMAL(12,2), ValorItem * (1.2/100)) END,"
            SQL += " VALORCALCULADO_RAT = CASE WHEN Funrural = 'S' OR ValorItem < 0 THEN 0 ELSE CONVERT(DECIMAL(12,2), ValorItem * (0.1/100)) END,"
            SQL += " VALORCALCULADO_SENAR = CASE WHEN ValorItem < 0 THEN 0 ELSE CONVERT(DECIMAL(12,2), ValorItem * (0.2/100)) END"
            SQL += " FROM (SELECT r.COD_ITEM, p.RazaoSocial, p.CPFProdutorRural, Funrural = ISNULL(p.ProdutorRuralRecolhimentoFunrural, 'N'),"
            SQL += " VL_ENTRADA = SUM(ISNULL(r.VL_ENTRADA,0)), VL_DEVOLUCAO = SUM(ISNULL(r.VL_DEVOLUCAO,0)),"
            SQL += " VL_SLD_ANTERIOR = SUM(ISNULL(r.VL_SLD_ANTERIOR,0)), VL_SLD_PERIODO = SUM(ISNULL(r.VL_SLD_PERIODO,0)),"
            SQL += " ValorItem = SUM(ISNULL(r.ValorItem,0)), VALOR = SUM(ISNULL(r.VALOR,0))"
            SQL += " FROM R1400 r (NOLOCK), Participante p (NOLOCK)"
            SQL += " WHERE r.COD_ITEM = p.cnpjcpf AND r.CaixaEntrada = ? AND CONVERT(int, r.Ano) = ? AND CONVERT(int, r.Mes) = ? AND r.MUN = 'P_RURAL'"
            SQL += " GROUP BY r.COD_ITEM, p.RazaoSocial, p.CPFProdutorRural, p.ProdutorRuralRecolhimentoFunrural) t"
            SQL += " ORDER BY RazaoSocial, COD_ITEM"

            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@Ano", CInt(Ano))
            cmd.Parameters.AddWithValue("@Mes", CInt(Mes))
            If DB.State = ConnectionState.Closed Then DB.Open()
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(Dataset, "Produtores")
            DataGridView1.DataSource = Dataset
            DataGridView1.DataMember = "Produtores"
            FormataDataGridView(DataGridView1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If cmd IsNot Nothing Then cmd.Parameters.Clear()
            If DB IsNot Nothing AndAlso DB.State = ConnectionState.Open Then DB.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Read-only grid, whole rows selected, amounts as "###,###,##0.00".</summary>
    Private Sub FormataDataGridView(ByVal dgv As DataGridView)
        dgv.ReadOnly = True
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.RowHeadersVisible = False
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        For Each Coluna As DataGridViewColumn In dgv.Columns
            Coluna.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            If Coluna.ValueType Is GetType(Decimal) OrElse Coluna.ValueType Is GetType(Double) Then
                Coluna.DefaultCellStyle.Format = "###,###,##0.00"
                Coluna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next
    End Sub

End Class
