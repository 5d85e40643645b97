' Lets a user correct the seven-character totalizer code of item records (model 'ECF', record type
' 'E15') in the RFDRegistros table, and logs each change in an audit table. The caller fills
' Identificacao and ListaArquivosPKAuditoria before showing the form, and Load turns the key list
' into the grid. Selecting a grid row copies its keys into the form's shared fields. Analisar uses
' those fields to list products that carry more than one totalizer code. Adicionar copies chosen
' product/totalizer pairs, stamped with the current keys, into the lstCesta basket. OK then
' applies every basket row in a single transaction on a second connection.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.IO.Path
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports System.Web.HttpUtility

Public Class frmRaldaTor03Manut

    ''' <summary>
    ''' Helper object; its aspas and SQLDecimal methods prepare values for the SQL text and
    ''' parameters.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' DB serves reads and the data reader, while DB2 carries the transaction and all writes. Two
    ''' connections are needed because RS stays open on DB while the audit and update commands run.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim DB2 As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim cmd2 As New OleDbCommand
    ''' <summary>
    ''' Transaction opened on DB2 in btnOK_Click. The catch blocks roll it back only when it is not
    ''' Nothing, so it is reset to Nothing once committed.
    ''' </summary>
    Dim objTran As OleDbTransaction

    Dim SQL As String
    ''' <summary>
    ''' Reader shared by btnAnalisar_Click and btnOK_Click; it must be closed before its connection
    ''' runs another command.
    ''' </summary>
    Dim RS As OleDbDataReader
    Dim DTAdapter As OleDbDataAdapter

    ''' <summary>
    ''' Key written to every basket row and used in every query. RowEnter never reads it from the
    ''' grid, so it comes from the caller, and btnOK_Click overwrites it with each basket row in
    ''' turn.
    ''' </summary>
    Public Identificacao As String = ""
    ''' <summary>
    ''' Entries are separated by '|', and each entry is split on '+' into at least five parts. Part
    ''' 1 is the identification, part 2 the movement date, part 3 the manufacture number and part 4
    ''' the reception sequence; part 0 is never read.
    ''' </summary>
    Public ListaArquivosPKAuditoria As String = ""
    ''' <summary>
    ''' These keys describe the grid row currently selected, and Analisar and Adicionar read them.
    ''' btnOK_Click reuses them as loop variables, so after OK they hold the last basket row.
    ''' </summary>
    Dim NroFabricacao As String = ""
    Dim DataMovimento As String = ""
    Dim DataMovimentoAte As String = ""
    Dim SeqRecepcao As String = ""
    Dim SeqRegistro As String = ""

    ''' <summary>
    ''' Column header that currently carries the "&gt; " or "&lt; " sort prefix in lstPLU; Nothing
    ''' until the first column click.
    ''' </summary>
    Private m_SortingColumn As ColumnHeader

    Private Sub frmRaldaTor03Manut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The column names given here are the keys that RowEnter uses to read cells back.
        DataGridView1.Columns.Clear()
        DataGridView1.Columns.Add("Identificacao", "Caixa de Entrada")
        DataGridView1.Columns.Add("NroFabricacao", "Nro Fabricacao")
        DataGridView1.Columns.Add("DataMovimento", "Data Movimento")
        DataGridView1.Columns.Add("SeqRecepcao", "Seq.Recep")

        ' Blank entries, such as the empty piece left after a trailing '|', are skipped by the
        ' Trim check below.
        Dim vetArquivosPK() As String = ListaArquivosPKAuditoria.Split(CChar("|"))
        Dim n As Integer
        Dim row(3) As String
        Dim vetChavePK() As String
        For n = 0 To vetArquivosPK.Length - 1
            If vetArquivosPK(n).Trim.Length <> 0 Then
                ' An entry "A+B+C+D+E" becomes grid row B, D, C as a date, E. An entry with fewer
                ' than five parts raises an index error and stops the load.
                vetChavePK = vetArquivosPK(n).Split("+"c)
                row(0) = CStr(vetChavePK(1))
                row(1) = CStr(vetChavePK(3))
                ' The date is stored as dd/MM/yyyy text. Later handlers parse it back with CDate,
                ' which depends on the current culture.
                row(2) = Format(CDate(CStr(vetChavePK(2))), "dd/MM/yyyy")
                row(3) = CStr(vetChavePK(4))
                DataGridView1.Rows.Add(row)
            End If
        Next
        Me.DataGridView1.DefaultCellStyle.NullValue = CStr("")

        Dim nCol As Integer
        For nCol = 0 To DataGridView1.ColumnCount - 1
            ' Only the last column stretches to fill the remaining width; the other columns size
            ' to their visible content.
            If (nCol = (DataGridView1.ColumnCount - 1)) Then
                DataGridView1.Columns(nCol).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(nCol).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        Dim appearance As DataGridViewCellStyle
        Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        appearance = New DataGridViewCellStyle
        appearance.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = appearance
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.RowHeadersVisible = False

        ' Sets up both list views with empty items and the column layout for each view's name.
        Call FormatListView(lstPLU)

        Call FormatListView(lstCesta)

    End Sub

    ''' <summary>
    ''' Header clicks arrive with RowIndex -1 and are ignored. A real row copies its manufacture
    ''' number, date and reception sequence into the shared fields. DataMovimentoAte gets the same
    ''' date, because each key covers a single day.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

        If (e.RowIndex < 0) Then
            Exit Sub

        End If

        NroFabricacao = DataGridView1.Rows(e.RowIndex).Cells("NroFabricacao").Value.ToString.Trim
        DataMovimento = DataGridView1.Rows(e.RowIndex).Cells("DataMovimento").Value.ToString.Trim
        DataMovimentoAte = DataGridView1.Rows(e.RowIndex).Cells("DataMovimento").Value.ToString.Trim
        SeqRecepcao = DataGridView1.Rows(e.RowIndex).Cells("SeqRecepcao").Value.ToString.Trim

        If (NroFabricacao.Trim.Length = 0) Or _
           (DataMovimento.Trim.Length = 0) Or _
           (DataMovimentoAte.Trim.Length = 0) Or _
           (SeqRecepcao.Trim.Length = 0) Then
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Each selected product/totalizer pair in lstPLU becomes a basket row stamped with the current
    ''' keys. A product already in the basket for the same identification, manufacture number, date
    ''' and sequence is rejected, whatever its totalizer.
    ''' </summary>
    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click

        Dim COD_ITEM As String = ""
        Dim TOT_PAR As String = ""
        Dim ExisteCesta As Boolean = False

        Dim nPLU As Integer
        For nPLU = 0 To lstPLU.SelectedItems.Count - 1

            ' Column 0 of lstPLU holds the product code and column 1 the totalizer code chosen as
            ' the new value.
            COD_ITEM = lstPLU.SelectedItems(nPLU).Text.Trim
            TOT_PAR = lstPLU.SelectedItems(nPLU).SubItems(1).Text.Trim

            ' Reset for each selected item. The basket scan compares the first five columns and
            ' ignores the totalizer in column 5.
            ExisteCesta = False
            Dim CestaCount As Integer
            For CestaCount = 0 To lstCesta.Items.Count - 1
                If lstCesta.Items(CestaCount).SubItems(0).Text.Trim = Identificacao Then
                    If lstCesta.Items(CestaCount).SubItems(1).Text.Trim = NroFabricacao Then
                        If lstCesta.Items(CestaCount).SubItems(2).Text.Trim = DataMovimento Then
                            If lstCesta.Items(CestaCount).SubItems(3).Text.Trim = SeqRecepcao Then
                                If lstCesta.Items(CestaCount).SubItems(4).Text.Trim = COD_ITEM Then
                                    ExisteCesta = True
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' Exit Sub stops the whole loop: pairs added before the duplicate stay in the basket,
            ' and later selections are not processed.
            If ExisteCesta Then
                MsgBox("ECF Deste Dia Já Possui na Cesta um Totalizador Selecionado Para Este Produto!", CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM")
                Exit Sub

            End If

            ' The subitem order here must match what btnOK_Click reads back: subitems 0 to 5.
            Dim lvItem As ListViewItem = lstCesta.Items.Add(Identificacao)
            lvItem.SubItems.Add(NroFabricacao)
            lvItem.SubItems.Add(DataMovimento)
            lvItem.SubItems.Add(SeqRecepcao)
            lvItem.SubItems.Add(COD_ITEM)
            lvItem.SubItems.Add(TOT_PAR)

        Next nPLU

    End Sub

    ''' <summary>
    ''' Empties the basket by rebuilding the list view, which clears both its items and its columns.
    ''' </summary>
    Private Sub btnLimpa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpa.Click
        Call FormatListView(lstCesta)
    End Sub

    ''' <summary>
    ''' Always clears items and columns, then rebuilds the layout chosen by the control's Name. A
    ''' list view with any other name is left with no columns.
    ''' </summary>
    Private Sub FormatListView(ByRef ListView As ListView)

        ListView.Items.Clear()

        ' Formatações do ListView ' Clean out any previous settings
        ListView.Items.Clear()

        ListView.HideSelection = False
        ListView.FullRowSelect = True
        ListView.AllowColumnReorder = False
        ListView.AllowDrop = False
        ListView.View = View.Details

        ListView.Columns.Clear()

        If (ListView.Name = "lstPLU") Then
            ListView.Columns.Add("Produto")
            ListView.Columns.Add("Totalizador")
            ListView.Columns.Add("Descricao")

            ListView.Columns(0).Width = 115
            ListView.Columns(1).Width = 100
            ListView.Columns(2).Width = 230

            ListView.Columns(0).TextAlign = HorizontalAlignment.Left
            ListView.Columns(1).TextAlign = HorizontalAlignment.Left
            ListView.Columns(2).TextAlign = HorizontalAlignment.Left

        ElseIf (ListView.Name = "lstCesta") Then
            ListView.Columns.Add("Identificacao")
            ListView.Columns.Add("Nro Fabricacao")
            ListView.Columns.Add("Data Movimento")
            ListView.Columns.Add("Seq.Recep")
            ListView.Columns.Add("Produto")
            ListView.Columns.Add("Totalizador")

            ListView.Columns(0).Width = 115
            ListView.Columns(1).Width = 160
            ListView.Columns(2).Width = 120
            ListView.Columns(3).Width = 81
            ListView.Columns(4).Width = 115
            ListView.Columns(5).Width = 100

            ListView.Columns(0).TextAlign = HorizontalAlignment.Left
            ListView.Columns(1).TextAlign = HorizontalAlignment.Left
            ListView.Columns(2).TextAlign = HorizontalAlignment.Left
            ListView.Columns(3).TextAlign = HorizontalAlignment.Right
            ListView.Columns(4).TextAlign = HorizontalAlignment.Left
            ListView.Columns(5).TextAlign = HorizontalAlignment.Left

        End If

    End Sub


    ''' <summary>
    ''' For every basket row, finds matching E15 records whose current totalizer differs from the
    ''' chosen one. For each, it checks that the record has no earlier audit entry, inserts an audit
    ''' entry and rewrites the record. All rows commit together or none do.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Nothing to apply when the basket is empty. The confirmation defaults to No
        ' (DefaultButton2), so pressing Enter cancels.
        If lstCesta.Items.Count = 0 Then
            MsgBox("Não Existem ECFs x Produtos x Totalizadores Para Execução.", CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM")
            Exit Sub

        End If

        If MsgBox("Deseja Salvar as Alteraçoes Identificadas e Selecionadas ?", CType(MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub

        End If

        Try

            objTran = Nothing
            ' The connection strings are set only after both connections are closed. They are
            ' reopened from the current settings on every run.
            If DB.State = ConnectionState.Open Then DB.Close()
            If DB2.State = ConnectionState.Open Then DB2.Close()
            DB2.ConnectionString = My.Settings.ConnectionStringDB
            DB.ConnectionString = My.Settings.ConnectionStringDB

            If DB.State = ConnectionState.Closed Then DB.Open()
            If DB2.State = ConnectionState.Closed Then DB2.Open()
            cmd.Connection = DB
            cmd2.Connection = DB2

            ' objTran belongs to DB2. It is committed once, after every basket row has been
            ' processed, and any exception rolls it back.
            objTran = DB2.BeginTransaction
            cmd2.Transaction = objTran

            Dim COD_ITEM As String
            Dim TOT_PAR As String

            Dim dt As New DataTable
            Dim nCesta As Integer
            ' Each basket row is reloaded into the shared fields, so the previously selected grid
            ' row has no effect here.
            For nCesta = 0 To lstCesta.Items.Count - 1

                Identificacao = lstCesta.Items(nCesta).SubItems(0).Text.Trim
                NroFabricacao = lstCesta.Items(nCesta).SubItems(1).Text.Trim
                DataMovimento = lstCesta.Items(nCesta).SubItems(2).Text.Trim
                DataMovimentoAte = DataMovimento
                SeqRecepcao = lstCesta.Items(nCesta).SubItems(3).Text.Trim
                COD_ITEM = lstCesta.Items(nCesta).SubItems(4).Text.Trim
                TOT_PAR = lstCesta.Items(nCesta).SubItems(5).Text.Trim

                ' The read runs on DB outside the transaction. with(nolock) reads without waiting
                ' for locks, including those held by DB2's uncommitted updates.
                SQL = " Select "
                SQL += " Identificacao, "
                SQL += " modelo, "
                SQL += " DataMovimento, "
                SQL += " DataMovimentoAte, "
                SQL += " NroFabricacao, "
                SQL += " SeqRecepcao, "
                SQL += " SeqRegistro,"
                ' Characters 224–230 of Registro hold the totalizer code. SQL Server SUBSTRING
                ' counts from 1.
                SQL += " ConteudoAnterior = substring(Registro, 224, 7),"
                ' Characters 210–223 hold the item value in cents. For example, "00000000001250"
                ' converts to 1250, and 1250 / 100 gives 12.50.
                SQL += " VL_ITEM = convert(decimal(12,2), convert(float, substring(Registro, 210, 14)) / 100)"
                SQL += " From RFDRegistros with(nolock)"
                SQL += " where identificacao = ?"
                SQL += " And   Modelo = " & Funcoes.aspas("ECF")
                SQL += " And   NroFabricacao = ?"
                SQL += " And   DataMovimento = ?"
                SQL += " And   DataMovimentoAte = ?"
                SQL += " And   SeqRecepcao   = ?"
                SQL += " And left(Registro,3) = 'E15'"
                ' Characters 62–75 hold the product code. Both sides are compared after trimming
                ' and converting to varchar(14).
                SQL += " And	LTRIM(RTRIM(convert(varchar(14),substring(Registro,62,14)))) = convert(varchar(14), ?)"
                SQL += " order by SeqRegistro"

                cmd.CommandText = SQL
                ' The values bind by position to the six '?' marks in the order they appear;
                ' Modelo is a literal.
                AdicionarParametros(cmd, Identificacao, NroFabricacao, _
                    Format(CDate(DataMovimento), "yyyy/MM/dd"), _
                    Format(CDate(DataMovimentoAte), "yyyy/MM/dd"), _
                    Funcoes.SQLDecimal(SeqRecepcao), COD_ITEM.Trim)
                RS = cmd.ExecuteReader
                Do While RS.Read

                    ' Records that already carry the chosen totalizer are skipped, so applying the
                    ' same basket again writes nothing for them.
                    If (RS("ConteudoAnterior").ToString.Trim <> TOT_PAR.Trim) Then
                        SeqRegistro = RS("SeqRegistro").ToString

                        ' Looks for an earlier audit entry for this exact record. If one exists,
                        ' its date/user text becomes the exception message. That aborts the whole
                        ' batch and rolls back every change made so far.
                        SQL = " SELECT Mensagem = 'Operação Efetuada em: ' + rtrim(convert(varchar(20), DataHoraAlteracao)) + ' por: ' + UsuarioAlteracao FROM RFDArquivosAuditLogAlteracao "
                        SQL += "where Identificacao = ? "
                        SQL += "and modelo = 'ECF' "
                        SQL += "and DataMovimento = ? "
                        SQL += "and NroFabricacao = ? "
                        SQL += "and SeqRecepcao = ? "
                        SQL += "and SeqRegistro = ? "

                        cmd2.CommandText = SQL
                        AdicionarParametros(cmd2, Identificacao, _
                            Format(CDate(DataMovimento), "yyyy/MM/dd"), _
                            NroFabricacao, Funcoes.SQLDecimal(SeqRecepcao), _
                            Funcoes.SQLDecimal(SeqRegistro))
                        ' ExecuteScalar returns Nothing when no row matches, so only a record that
                        ' was already altered reaches the Throw.
                        If cmd2.ExecuteScalar IsNot Nothing Then
                            Throw New Exception(CStr(cmd2.ExecuteScalar))
                        End If

                        ' The audit row keeps the old content (ConteudoAnterior), the new
                        ' totalizer (ConteudoAtual), the item value and the logged-in user. It is
                        ' written before the record itself changes.
                        SQL = " Insert RFDArquivosAuditLogAlteracao ("
                        SQL += "Identificacao,"
                        SQL += "Modelo,"
                        SQL += "DataMovimento,"
                        SQL += "NroFabricacao,"
                        SQL += "SeqRecepcao,"
                        SQL += "SeqRegistro,"
                        SQL += "Produto,"
                        SQL += "ValorItem,"
                        SQL += "ErroAuditoria,"
                        SQL += "ConteudoAnterior,"
                        SQL += "ConteudoAtual,"
                        SQL += "DataHoraAlteracao,"
                        SQL += "UsuarioAlteracao"
                        SQL += ") Values ("
                        SQL += "?,"
                        SQL += "'ECF', "
                        SQL += "?,"
                        SQL += "?,"
                        SQL += "?,"
                        SQL += "?,"
                        SQL += "?,"
                        SQL += "?,"
                        ' Literal error code written as ErroAuditoria in every audit row this form
                        ' inserts.
                        SQL += "'08',"
                        SQL += "?,"
                        SQL += "?,"
                        ' The change timestamp is taken from the database server clock, not the
                        ' client.
                        SQL += "getdate(), "
                        SQL += "?)"

                        cmd2.CommandTimeout = 0
                        cmd2.CommandText = SQL
                        AdicionarParametros(cmd2, Identificacao, _
                            Format(CDate(DataMovimento), "yyyy/MM/dd"), _
                            NroFabricacao, Funcoes.SQLDecimal(SeqRecepcao), _
                            Funcoes.SQLDecimal(SeqRegistro), COD_ITEM.Trim, _
                            Funcoes.SQLDecimal(RS("VL_ITEM").ToString), _
                            RS("ConteudoAnterior").ToString, TOT_PAR.Trim, _
                            My.Settings.UsuarioLogin)
                        cmd2.ExecuteNonQuery()

                        SQL = "update RFDRegistros with (rowlock) Set "
                        ' STUFF replaces exactly 7 characters at position 224. left(? + SPACE(7),
                        ' 7) pads a shorter code with spaces and cuts a longer one, so the record
                        ' length stays the same. For example, "T01" becomes "T01    ".
                        SQL += " registro = STUFF (Registro, 224, 7, left(? + SPACE(7),7)  )"
                        SQL += " where identificacao = ?"
                        SQL += " And Modelo = " & Funcoes.aspas("ECF")
                        SQL += " And NroFabricacao = ?"
                        SQL += " And DataMovimento = ?"
                        SQL += " And DataMovimentoAte = ?"
                        SQL += " And SeqRecepcao   = ?"
                        SQL += " And SeqRegistro   = ?"

                        cmd2.CommandTimeout = 0
                        cmd2.CommandText = SQL
                        ' TOT_PAR comes first because its '?' appears in the SET clause, before
                        ' those in the WHERE clause.
                        AdicionarParametros(cmd2, TOT_PAR.Trim, Identificacao, NroFabricacao, _
                            Format(CDate(DataMovimento), "yyyy/MM/dd"), _
                            Format(CDate(DataMovimentoAte), "yyyy/MM/dd"), _
                            Funcoes.SQLDecimal(SeqRecepcao), Funcoes.SQLDecimal(SeqRegistro))
                        cmd2.ExecuteNonQuery()
                    End If

                Loop
                ' The reader is closed before the next basket row reuses cmd on DB.
                RS.Close()

            Next nCesta

            ' The single commit follows the last basket row. Nothing is written if any row throws
            ' first.
            objTran.Commit()
            objTran = Nothing
            If DB.State = ConnectionState.Open Then DB.Close()
            If DB2.State = ConnectionState.Open Then DB2.Close()

            MsgBox("Processamento Concluído. Entre Novamente Para Visualizar o Arquivo Para Verificar o Resultado", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM")

        Catch ed As OleDbException

            Dim strMsg As String = ed.Message
            ' The reader is closed before the rollback; then the transaction is rolled back and
            ' cleared. Exit Sub still runs Finally but skips clearing the basket, so the user can
            ' retry.
            If Not RS Is Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If Not objTran Is Nothing Then objTran.Rollback()
            objTran = Nothing
            MsgBox("Aviso do Banco de Dados: " & strMsg, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM")
            Exit Sub

        Catch ex As Exception

            Dim strMsg As String = ex.Message
            If Not RS Is Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If Not objTran Is Nothing Then objTran.Rollback()
            objTran = Nothing
            MsgBox(strMsg, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM")
            Exit Sub

        Finally

            ' Runs on success and on failure. On success the connections were already closed
            ' above, so the State checks skip them.
            If Not RS Is Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
            If DB2.State = ConnectionState.Open Then DB2.Close()

        End Try

        ' Only reached after a successful commit; the applied basket is then emptied.
        Call FormatListView(lstCesta)

    End Sub

    ''' <summary>
    ''' Removes only the first selected row. This is enough because lstCesta keeps the default
    ''' MultiSelect setting unless changed elsewhere.
    ''' </summary>
    Private Sub btnRemover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemover.Click

        If Me.lstCesta.SelectedItems.Count > 0 Then
            Me.lstCesta.SelectedItems(0).Remove()
        End If


    End Sub

    ''' <summary>
    ''' Lists products in the current key set that appear with two or more different totalizer
    ''' codes. Each such product/totalizer pair becomes a row in lstPLU.
    ''' </summary>
    Private Sub btnAnalisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalisar.Click

        Me.Cursor = Cursors.WaitCursor

        lblStatus.Text = "Status: Pesquisando Produtos x Totalizadores ..."
        ' Repaints the status label before the blocking query runs.
        Me.Refresh()
        Application.DoEvents()

        Call FormatListView(lstPLU)
        Dim COD_ITEM As String
        Dim TOT_PAR As String
        Dim Descricao As String
        Dim lvItem As ListViewItem
        Dim PLUDivergente As Boolean = False

        Try

            If DB.State = ConnectionState.Open Then DB.Close()
            DB.ConnectionString = My.Settings.ConnectionStringDB
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Connection = DB
            cmd.CommandTimeout = 0

            ' A single batch runs three steps. It stores distinct product/totalizer pairs in a
            ' temp table, then keeps the products counted more than once, then joins back to list
            ' every pair of those products. For example, product P with totalizers A and B gives
            ' count 2, so both P/A and P/B are returned.
            SQL = "select distinct "
            SQL += " COD_ITEM = ltrim(rtrim(substring(Registro, 62, 14))),"
            SQL += " TOT_PAR = substring(Registro, 224, 7),"
            SQL += " Descricao = max(substring(Registro, 76, 100))"
            SQL += " into	#vDistinctItemTotalizador"
            SQL += " from	RFDRegistros (nolock)"
            SQL += " where	Identificacao = ?"
            SQL += " and modelo = 'ECF'"
            SQL += " and NroFabricacao = ?"
            SQL += " and DataMovimento = ?"
            SQL += " and DataMovimentoAte = ?"
            ' SeqRecepcao is inserted into the text as a number through Val, so only the other
            ' four keys are parameters.
            SQL += " and SeqRecepcao = " & Val(SeqRecepcao)
            ' Only records with 'N' at character 231 are considered.
            SQL += " and  substring(Registro, 231, 1) = 'N'"
            SQL += " and Tipo = 'E15'"
            SQL += " group by ltrim(rtrim(substring(Registro, 62, 14))), substring(Registro, 224, 7)"
            SQL += " select COD_ITEM, "
            SQL += " qtde = COUNT(*) "
            SQL += " into	#vItemTotalizador"
            SQL += " from	#vDistinctItemTotalizador"
            SQL += " group by COD_ITEM "
            SQL += " having COUNT(*) > 1"
            SQL += " select distinct v1.COD_ITEM, v1.TOT_PAR, v1.Descricao"
            SQL += " from	#vDistinctItemTotalizador v1, #vItemTotalizador v2"
            SQL += " where	v1.COD_ITEM = v2.COD_ITEM"

            cmd.CommandText = SQL
            ' Both date parameters receive the same day, matching DataMovimento = DataMovimentoAte
            ' for a one-day key.
            AdicionarParametros(cmd, Identificacao, NroFabricacao, _
                Format(CDate(DataMovimento), "yyyy/MM/dd"), _
                Format(CDate(DataMovimento), "yyyy/MM/dd"))
            RS = cmd.ExecuteReader
            Do While RS.Read

                COD_ITEM = RS("COD_ITEM").ToString.Trim
                TOT_PAR = RS("TOT_PAR").ToString.Trim
                Descricao = RS("Descricao").ToString.Trim
                lvItem = lstPLU.Items.Add(COD_ITEM)
                lvItem.SubItems.Add(TOT_PAR)
                lvItem.SubItems.Add(Descricao)

            Loop
            RS.Close()

        Catch ed As OleDbException

            Dim strMsg As String = ed.Message
            MsgBox("Aviso do Banco de Dados: " & strMsg, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM")
            Exit Sub

        Catch ex As Exception

            Dim strMsg As String = ex.Message
            MsgBox(strMsg, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), "MENSAGEM")
            Exit Sub

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()
            Me.Cursor = Cursors.Default

            lblStatus.Text = "Status:"

        End Try

    End Sub

    ''' <summary>
    ''' Clears earlier parameters first, because cmd and cmd2 are reused. OLE DB binds '?' marks by
    ''' position, not by name, so the arguments must follow the order of the marks in the SQL text.
    ''' </summary>
    Private Sub AdicionarParametros(ByVal comando As OleDbCommand, ByVal ParamArray valores() As Object)
        comando.Parameters.Clear()
        For Each valor As Object In valores
            comando.Parameters.AddWithValue("?", valor)
        Next
    End Sub

    ''' <summary>
    ''' Clicking the same column again switches between ascending and descending, and clicking
    ''' another column starts ascending. The header text carries the current direction as a
    ''' two-character prefix.
    ''' </summary>
    Private Sub lstPLU_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstPLU.ColumnClick
        Dim new_sorting_column As ColumnHeader = _
            Me.lstPLU.Columns(e.Column)

        ' Figure out the new sorting order.
        Dim sort_order As System.Windows.Forms.SortOrder
        If m_SortingColumn Is Nothing Then
            ' New column. Sort ascending.
            sort_order = System.Windows.Forms.SortOrder.Ascending
        Else
            ' See if this is the same column.
            If new_sorting_column.Equals(m_SortingColumn) Then
                ' Same column. Switch the sort order.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = System.Windows.Forms.SortOrder.Descending
                Else
                    sort_order = System.Windows.Forms.SortOrder.Ascending
                End If
            Else
                ' New column. Sort ascending.
                sort_order = System.Windows.Forms.SortOrder.Ascending
            End If

            ' Remove the old sort indicator.
            m_SortingColumn.Text = _
                m_SortingColumn.Text.Substring(2)
        End If

        ' Display the new sort order.
        m_SortingColumn = new_sorting_column
        ' The prefix must stay exactly two characters, because Substring(2) strips it on the next
        ' click.
        If sort_order = System.Windows.Forms.SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' Create a comparer.
        Me.lstPLU.ListViewItemSorter = New TORROREXFuncoes.ListViewComparer(e.Column, sort_order)

        ' Sort.
        Me.lstPLU.Sort()
    End Sub

End Class
