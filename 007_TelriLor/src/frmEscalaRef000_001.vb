' Maintains SPED product referential codes, each an 8-digit NCM plus a dot and a 3-digit suffix,
' across a central database and every client database listed there. Form_Load fills DSet with the
' client database name and server pairs. In Escalar mode btnOK checks one NCM and proposes the
' pair NCM.000 to NCM.001. In Renomear mode a spreadsheet of REFERENCIAL_DE/REFERENCIAL_PARA pairs
' is loaded into the grid, and btnConsistir marks each row SALVAR or ERRO. btnSalvar writes the
' chosen pairs into the work table AjustaReferenciais000DePara, applies them to each client's
' Produtos and then to the central tables, and makes the user save a log file when any step fails.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Public Class frmEscalaRef000_001

    ''' <summary>
    ''' Shared helper instance. Its aspas wraps every literal placed into SQL text here, and it also
    ''' builds client and Excel connection strings and exports the grid to Excel.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public EAN As String = ""
    Public ProdutoEmitente As String = ""
    Public NCM As String = ""

    Public Descricao As String = ""
    Public Unidade As String = ""

    Public SerieOrigem As String = ""
    Public CaixaEntrada As String = ""

    Public PodeBuscarNCM As Boolean = False

    ''' <summary>
    ''' One central connection and command are shared by all handlers. Each handler opens DB only if
    ''' it is closed and closes it in its Finally, so no handler expects the connection to be open
    ''' on entry.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    ''' <summary>
    ''' After Form_Load, table 0 of this set ("Tabela") holds the client database list. btnSalvar
    ''' loops over it and refuses to run when it has no rows.
    ''' </summary>
    Private DSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter

    ''' <summary>
    ''' Prepares the central connection and resets the screen to Escalar mode. It then loads the
    ''' client database list, and closes the form if that load fails.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DB.ConnectionString = Diversos.ConnectionStringDB2
        cmd.Connection = DB
        ' The 120-second limit applies to every central statement run through cmd, including the
        ' central update batch in btnSalvar.
        cmd.CommandTimeout = 120

        txtNCM.Text = ""
        lblProdutoReferencialDE.Text = ""
        lblProdutoReferencialATE.Text = ""
        lblMensagem.Text = ""

        optEscalar.Checked = True
        chkMudancaLegalNCM.Checked = False
        ' The handler is called directly because assigning a Checked value that is already set
        ' raises no CheckedChanged. The direct call keeps the date field's enabled state in line
        ' with the checkbox either way.
        MudancaLegalNCM_CheckedChanged(chkMudancaLegalNCM, e)

        ' Save stays disabled until btnOK (Escalar) or btnConsistir (Renomear) has validated the
        ' input.
        btnSalvar.Enabled = False

        Dim SQL As String = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Selects each distinct database name and server pair of active entries (Status 'A')
            ' flagged SPED or PRD, skipping blank names and servers. These are the client bases
            ' that btnSalvar updates one by one.
            SQL = "select distinct NomeDatabaseSPED, IPServidorSPED"
            SQL += " from TORROREXCentralizador c with (nolock), " & _
                   " TORROREXCaixaEntrada e with (nolock)"
            SQL += " where c.identificacao = e.centralizador"
            SQL += " and ( isnull(e.SPED,'N') = 'S' or isnull(e.PRD,'N') = 'S' )"
            SQL += " and e.Status = 'A'"
            SQL += " and isnull(NomeDatabaseSPED,'') <> '' and isnull(IPServidorSPED,'') <> '' "
            SQL += " order by NomeDatabaseSPED"

            cmd.CommandText = SQL
            ' Clearing first means a second fill cannot append duplicate bases to the list.
            DSet.Clear()
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DSet, "Tabela")


        Catch excDB As OleDbException
            MsgBox("Erro No Banco de Dados: " & excDB.Message, vbCritical, "MENSAGEM DE ERRO")
            ' Without the base list the form has nothing to update, so any load error closes it.
            btnSair_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
            btnSair_Click(sender, e)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Also called from Form_Load when loading fails, so it must not depend on any state set later.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Close()
        Dispose()
    End Sub


    ''' <summary>
    ''' Runs the whole change in order. It fills the work table, validates it (Renomear), updates
    ''' every client base, then updates the central tables, and finally reports errors. The work
    ''' table must be filled before the client loop, because both the client and central statements
    ''' join against it.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        If DSet.Tables(0).Rows.Count = 0 Then
            MsgBox("Houve problema na Carga das Bases SPED para Alteração. Contacte o Suporte Técnico!", vbCritical, "MENSAGEM")
            Exit Sub
        End If

        Dim Msg As String = ""

        If optEscalar.Checked Then
            ' lblProdutoReferencialATE is set only by btnOK, as NCM + ".001". Mid(…, 9, 4) takes
            ' characters 9 to 12, so for "12345678.001" it gives ".001". An empty or failed check
            ' leaves the label blank, and the save is blocked.
            If txtNCM.Text.Trim.Length = 0 Or Mid(lblProdutoReferencialATE.Text.Trim, 9, 4) <> ".001" Then
                MsgBox("NCM Para o Referencial Não Informado!", vbCritical, "MENSAGEM")
                Exit Sub
            End If
            Msg = "Deseja Gerar e Criar na Coleção Produto Emitente Este EAN para Emitente EMPRESA MODELO ?"
        ElseIf optRenomear.Checked Then

            If DataGridView1.Rows.Count = 0 Then
                MsgBox("Não Existe Linhas a Serem Salvas", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
            ' With the legal-change flag, the run also inserts history rows into each client's
            ' Produtos_NCM and sets DataExpiracao on the old NCM in EFDMatrizNCM. Only the fourth
            ' message lets the user cancel.
            If chkMudancaLegalNCM.Checked Then

                MsgBox("ATENÇÃO 1: Alteração Indicada como Alteração Legal foi marcada, e isso ira gerar uma referencia de NCM/Referencial Anterior a esta Data na Base dos Clientes", vbExclamation, "MENSAGEM")
                MsgBox("ATENÇÃO 2: Tenha Certeza de que Esta Alteraçao não é Correção de NCMs/Referenciais Errados, Mas Alteraões Legais de Codificação!", vbExclamation, "MENSAGEM")
                MsgBox("ATENÇÃO 3: Se Tiver Duvida do Uso Desta Flag, Nao Prossiga na Alteração.", vbExclamation, "MENSAGEM")
                If MsgBox("ATENÇÃO 4: Este Processo é IRREVERSIVEL!" & vbCrLf & vbCrLf & "Continuar ?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                    Exit Sub
                End If
            End If
            Msg = "Somente as Linhas com Acao = SALVAR é que serão Processadas!" & vbCrLf & vbCrLf & "CONFIRMA ?"
        End If

        If MsgBox(Msg, vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        lblMensagem.Text = "Status: Alterando as Matrizes..."
        ' DoEvents lets the status label repaint before the long synchronous work begins.
        Application.DoEvents()

        Dim SQL As String = ""
        Dim DBClient_Emitente As New OleDbConnection
        Dim cmdClient_Emitente As New OleDbCommand
        cmdClient_Emitente.Connection = DBClient_Emitente
        ' A CommandTimeout of 0 lets the per-client statements run with no time limit.
        cmdClient_Emitente.CommandTimeout = 0
        Dim Resultado As String = ""

        Dim Produto_DePara_DE As String = ""
        Dim Produto_DePara_ATE As String = ""

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            'LIMPANDO TABELA DE REFERENCIAL ANTERIOR
            SQL = "delete from AjustaReferenciais000DePara"
            ' This table is the single list of From/To pairs that every later statement joins
            ' against. Emptying it first means only this run's pairs are applied.
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If optEscalar.Checked Then
                ' Escalar inserts exactly one pair, for example 12345678.000 → 12345678.001.
                SQL = "insert AjustaReferenciais000DePara (Produto, ReferencialPara)"
                SQL += " values ("
                SQL += Funcoes.aspas(lblProdutoReferencialDE.Text) & ","
                SQL += Funcoes.aspas(lblProdutoReferencialATE.Text) & ")"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            If optRenomear.Checked Then

                Resultado = ""
                ' Only rows that btnConsistir marked SALVAR are inserted. Rows marked ERRO, and
                ' rows never checked, are left out.
                For Lin As Integer = 0 To DataGridView1.Rows.Count - 1
                    If DataGridView1.Rows(Lin).Cells("Acao").Value = "SALVAR" Then
                        Produto_DePara_DE = DataGridView1.Rows(Lin).Cells("REFERENCIAL_DE").Value.ToString.Trim
                        Produto_DePara_ATE = DataGridView1.Rows(Lin).Cells("REFERENCIAL_PARA").Value.ToString.Trim

                        SQL = "insert AjustaReferenciais000DePara (Produto, ReferencialPara)"
                        SQL += " values ("
                        SQL += Funcoes.aspas(Produto_DePara_DE) & ","
                        SQL += Funcoes.aspas(Produto_DePara_ATE) & ")"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                Next

                ' Catches a source referential that appears in more than one saved row, since it
                ' would point to two targets. Each case is listed, for example "REFERENCIAL_DE
                ' 12345678.000 Apontando para 2 REFERENCIAL_PARA", and the run stops before any
                ' client or central table changes.
                SQL = "select Produto, Qtde = count(*) from AjustaReferenciais000DePara (NOLOCK)"
                SQL += " group by Produto"
                SQL += " having count(*) > 1"

                cmd.CommandText = SQL
                Dim RS As OleDbDataReader
                RS = cmd.ExecuteReader

                While RS.Read
                    Resultado += vbCrLf + "REFERENCIAL_DE " & RS.Item("Produto").ToString.Trim & " Apontando para " & RS.Item("Qtde").ToString.Trim & " REFERENCIAL_PARA"
                End While

                RS.Close()

                If Resultado.Trim.Length <> 0 Then
                    Dim frm As New TORROREXFuncoes.frmMsg
                    frm.Texto = "Processamento com Erro, devido as seguintes ocorrências: " & vbCrLf & Resultado
                    frm.ShowDialog()
                    MsgBox("Processamento Não Será Executado", vbExclamation, "MENSAGEM")
                    ' Leaving here still runs the outer Finally, which closes both connections.
                    Exit Sub
                End If

            End If

            ' Resultados collects connection failures for each base, and Resultado collects
            ' statement failures. Both go into the error log at the end.
            Dim Resultados As String = ""
            Resultado = ""

            For Lin As Integer = 0 To DSet.Tables(0).Rows.Count - 1

                Dim Base_Ip As String = DSet.Tables(0).Rows(Lin).Item("IPServidorSPED").ToString.Trim
                Dim Base_Cliente As String = DSet.Tables(0).Rows(Lin).Item("NomeDatabaseSPED").ToString.Trim

                lblMensagem.Text = "Status: Alterando Base: " & Base_Cliente & " ... (" & _
                                    Str(Lin + 1).Trim & "/" & DSet.Tables(0).Rows.Count & ")"
                Application.DoEvents()

                Try
                    ' One connection object is reused for every base. It is closed before its
                    ' ConnectionString is replaced, because the string cannot be changed while the
                    ' connection is open.
                    If DBClient_Emitente.State = ConnectionState.Open Then DBClient_Emitente.Close()
                    DBClient_Emitente.ConnectionString = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(Base_Ip, Base_Cliente, "")
                    If DBClient_Emitente.State = ConnectionState.Closed Then DBClient_Emitente.Open()
                Catch ex As Exception
                    Resultados += vbCrLf + " -> " & Base_Cliente & " - Servidor: " & Base_Ip & " - Erro: " & ex.Message
                    ' An unreachable base is recorded and skipped, and the loop goes on with the
                    ' next base.
                    GoTo Next_I
                End Try

                Try

                    ' The history insert must run before the Produtos update. It matches
                    ' p.ProdutoReferencialSPED against ajust.Produto to copy the old values, and
                    ' after the update those rows no longer match.
                    If chkMudancaLegalNCM.Checked Then
                        SQL = "insert Produtos_NCM ("
                        SQL += " Produto,"
                        SQL += " capitulo_Ant,"
                        SQL += " item_Ant,"
                        SQL += " ProdutoReferencialSPED_Ant,"
                        SQL += " capitulo,"
                        SQL += " item,"
                        SQL += " ProdutoReferencialSPED,"
                        SQL += " DataInicioMudancaLegalNCM )"
                        SQL += " select"
                        SQL += " Produto        = p.Produto,"
                        SQL += " capitulo_Ant   = p.capitulo,"
                        SQL += " item_Ant       = p.item,"
                        SQL += " ProdutoReferencialSPED_Ant = p.ProdutoReferencialSPED,"
                        ' The new code is split by position. For "12345678.001", capitulo becomes
                        ' "1234" and item becomes "5678".
                        SQL += " capitulo = substring(ajust.ReferencialPara,1,4),"
                        SQL += " item = substring(ajust.ReferencialPara,5,4),"
                        SQL += " ProdutoReferencialSPED	= ajust.ReferencialPara,"
                        ' The chosen start date is written as text in yyyy/MM/dd form, for example
                        ' 2024/01/31.
                        SQL += " DataInicioMudancaLegalNCM = " & Funcoes.aspas(Format(Me.txtDataInicioMudancaLegalNCM.Value, "yyyy/MM/dd"))
                        SQL += " from  Produtos p (NOLOCK), "
                        ' Client databases read the work table through the four-part name
                        ' [BRANCO].MYGASGER.dbo, so that name must resolve on every client server.
                        SQL += " [BRANCO].MYGASGER.dbo.AjustaReferenciais000DePara ajust (NOLOCK)"
                        SQL += " where p.ProdutoReferencialSPED = ajust.Produto"
                        SQL += " and   isnull(ajust.Produto,'') <> ''"
                        ' Products whose NaoSincBuffer is 'S' are left out of both the history
                        ' insert and the update.
                        SQL += " and isnull(p.NaoSincBuffer,'N') <> 'S'"
                        cmdClient_Emitente.CommandText = SQL
                        cmdClient_Emitente.ExecuteNonQuery()
                    End If

                    SQL = "update Produtos set "
                    SQL += " DataCadastramento = GETDATE(),"

                    ' Appends " | timestamp; NaoSincBuffer; capitulo+item; old referential; F;
                    ' GMUD-Renomear" to LogEntrega. The old values are taken correctly because
                    ' expressions in a SQL Server SET clause read the row as it was before the
                    ' update.
                    SQL += " LogEntrega = ltrim(rtrim(isnull(LogEntrega,''))) + ' | ' + convert(varchar(20), GETDATE(),120) + '; ' + isnull(Produtos.NaoSincBuffer,'N') + '; ' + isnull(Produtos.Capitulo,'') + isnull(Produtos.Item,'') + '; ' + ltrim(rtrim(isnull(Produtos.ProdutoReferencialSPED,''))) + '; F; ' + " & Funcoes.aspas("GMUD-Renomear") & ","

                    SQL += " ProdutoReferencialSPED	= ajust.ReferencialPara,"
                    SQL += " capitulo = substring(ajust.ReferencialPara,1,4),"
                    SQL += " item = substring(ajust.ReferencialPara,5,4)"
                    SQL += " from  [BRANCO].MYGASGER.dbo.AjustaReferenciais000DePara ajust (NOLOCK)"
                    SQL += " where Produtos.ProdutoReferencialSPED = ajust.Produto"
                    SQL += " and   isnull(ajust.Produto,'') <> ''"
                    SQL += " and isnull(Produtos.NaoSincBuffer,'N') <> 'S'"
                    cmdClient_Emitente.CommandText = SQL
                    cmdClient_Emitente.ExecuteNonQuery()

                Catch ex As Exception
                    ' A failure in one base is recorded without stopping the loop, so the other
                    ' bases are still updated.
                    Resultado += vbCrLf + " -> " & Base_Cliente & " - Erro: " & ex.Message
                End Try

Next_I:
            Next

            'AJUSTANDO MATRIZES NO DB ESTADUAL
            Try

                lblMensagem.Text = "Status: Alterando as Matrizes..."
                Application.DoEvents()

                ' Builds one batch of UPDATE statements separated by line breaks and runs it in a
                ' single call. EFDBufferProdutos and EFDProdutoEmitente are updated in every run.
                ' The matrix tables depend on chkBacalhau.
                SQL = " update	EFDBufferProdutos set "
                SQL += " ProdutoReferencialSPED	= AjustaReferenciais000DePara.ReferencialPara,"
                SQL += " capitulo = substring(AjustaReferenciais000DePara.ReferencialPara,1,4),"
                SQL += " item = substring(AjustaReferenciais000DePara.ReferencialPara,5,4)"
                SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                SQL += " where	EFDBufferProdutos.ProdutoReferencialSPED = AjustaReferenciais000DePara.Produto"
                SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"
                SQL += vbCrLf

                SQL += " update	EFDProdutoEmitente set "
                SQL += " ProdutoReferencialSPED	= AjustaReferenciais000DePara.ReferencialPara, "
                ' The NCM column takes the first 8 characters of the new code, for example
                ' "12345678" from "12345678.001".
                SQL += " NCM = left(AjustaReferenciais000DePara.ReferencialPara,8),"
                SQL += " UsuarioAtribuicao = " & Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                SQL += " DataHoraAtribuicao = GETDATE(),"
                SQL += " NecessitaRevisao = 'N',"
                ' Each reassigned row records the logged-in user from My.Settings and the current
                ' time. It is also marked as not needing review, and its DataHoraEntradaColecao is
                ' cleared.
                SQL += " DataHoraEntradaColecao = NULL "
                SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                SQL += " where	EFDProdutoEmitente.ProdutoReferencialSPED = AjustaReferenciais000DePara.Produto"
                SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"

                ' With chkBacalhau unchecked, the Produto key is renamed in the local and RFDCAT
                ' matrix tables. With it checked, only DataHoraAlteracao is touched in the two
                ' local tables. This matches btnConsistir, which then requires the target to exist
                ' already in EFDMatrizProdutos.
                If chkBacalhau.Checked = False Then

                    SQL += vbCrLf
                    SQL += " update	EFDMatrizProdutosFederal set "
                    SQL += " Produto = AjustaReferenciais000DePara.ReferencialPara,"
                    SQL += " DataHoraAlteracao = GETDATE()"
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	EFDMatrizProdutosFederal.Produto = AjustaReferenciais000DePara.Produto"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"
                    SQL += vbCrLf

                    SQL += " update	EFDMatrizProdutosSefaz set "
                    SQL += " Produto = AjustaReferenciais000DePara.ReferencialPara,"
                    SQL += " DataHoraAlteracao = GETDATE()"
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	EFDMatrizProdutosSefaz.Produto = AjustaReferenciais000DePara.Produto"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"
                    SQL += vbCrLf

                    SQL += " update	EFDMatrizProdutos set "
                    SQL += " Produto    = AjustaReferenciais000DePara.ReferencialPara,"
                    SQL += " capitulo   = substring(AjustaReferenciais000DePara.ReferencialPara,1,4),"
                    SQL += " item       = substring(AjustaReferenciais000DePara.ReferencialPara,5,4)"
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	EFDMatrizProdutos.Produto = AjustaReferenciais000DePara.Produto"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"
                    SQL += vbCrLf


                    ' The RFDCAT.dbo tables are reached by three-part names through the same
                    ' central connection, so they must be in another database on the same server.
                    SQL += " update	RFDCAT.dbo.EFDMatrizProdutosFederal"
                    SQL += " set	Produto	= AjustaReferenciais000DePara.ReferencialPara "
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	RFDCAT.dbo.EFDMatrizProdutosFederal.Produto = AjustaReferenciais000DePara.Produto"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"
                    SQL += vbCrLf

                    SQL += " update	RFDCAT.dbo.EFDMatrizProdutosSefaz"
                    SQL += " set	Produto	= AjustaReferenciais000DePara.ReferencialPara "
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	RFDCAT.dbo.EFDMatrizProdutosSefaz.Produto = AjustaReferenciais000DePara.Produto"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"
                    SQL += vbCrLf

                    SQL += " update	RFDCAT.dbo.EFDMatrizProdutos set "
                    SQL += " Produto    = AjustaReferenciais000DePara.ReferencialPara,"
                    SQL += " capitulo   = substring(AjustaReferenciais000DePara.ReferencialPara,1,4),"
                    SQL += " item       = substring(AjustaReferenciais000DePara.ReferencialPara,5,4)"
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	RFDCAT.dbo.EFDMatrizProdutos.Produto = AjustaReferenciais000DePara.Produto"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"

                Else
                    SQL += vbCrLf
                    SQL += " update	EFDMatrizProdutosFederal set "
                    SQL += " DataHoraAlteracao = GETDATE()"
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	EFDMatrizProdutosFederal.Produto = AjustaReferenciais000DePara.Produto"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"
                    SQL += vbCrLf

                    SQL += " update	EFDMatrizProdutosSefaz set "
                    SQL += " DataHoraAlteracao = GETDATE()"
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	EFDMatrizProdutosSefaz.Produto = AjustaReferenciais000DePara.Produto"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"

                End If

                cmd.CommandText = SQL
                ' The whole batch runs in one call. Any error from it goes to the Catch below,
                ' together with the batch text.
                cmd.ExecuteNonQuery()

                If chkMudancaLegalNCM.Checked Then
                    ' Expires the old NCM. The first 8 characters of the source referential are
                    ' matched as capitulo (1–4) and item (5–8) against EFDMatrizNCM, and
                    ' DataExpiracao is set to the start date.
                    SQL = "update EFDMatrizNCM set "
                    SQL += " DataExpiracao = " & Funcoes.aspas(Format(Me.txtDataInicioMudancaLegalNCM.Value, "yyyy/MM/dd"))
                    SQL += " from	AjustaReferenciais000DePara (NOLOCK)"
                    SQL += " where	EFDMatrizNCM.capitulo = substring(AjustaReferenciais000DePara.Produto,1,4)"
                    SQL += " and	EFDMatrizNCM.item = substring(AjustaReferenciais000DePara.Produto,5,4)"
                    SQL += " and	isnull(AjustaReferenciais000DePara.Produto,'') <> ''"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If

            Catch ex As Exception
                ' The SQL text is appended to the message so the saved log shows which batch
                ' failed.
                Resultado += vbCrLf + " ->  - Erro: " & ex.Message & SQL
            End Try

            Msg = ""

            If Resultado.Trim.Length <> 0 Or Resultados.Trim.Length <> 0 Then
                Msg = "Processamento Concluido Porém com Erros, E SERA SOLICITADO QUE VOCE SALVE OS ERROS!"
            Else
                Msg = "Processamento Efetuado com Sucesso!"
            End If
            MsgBox(Msg, vbExclamation, "MENSAGEM")

            If Resultado.Trim.Length <> 0 Or Resultados.Trim.Length <> 0 Then
                MsgBox("A Mudança Continuará Aberta Necessitando que Seja Aplicada Novamente para Estas Bases e deverá ser Salvo Agora o LOG com os Erros!", vbExclamation, "MENSAGEM")
                ' The save dialog reopens until the user chooses a file, so the error log cannot
                ' be skipped.
                Do
                    Dim Arquivo As New SaveFileDialog
                    Arquivo.Filter = "(texto)|*.TXT"
                    Arquivo.DefaultExt = "TXT"
                    If Not Arquivo.ShowDialog = System.Windows.Forms.DialogResult.OK Then Continue Do
                    System.IO.File.WriteAllText(Arquivo.FileName, Resultado & vbCrLf & Resultados)
                    Exit Do
                Loop
            End If

            ' The form closes after a full or partial run. If an exception reaches the outer
            ' Catch, the form stays open.
            Close()

        Catch excDB As OleDbException
            MsgBox("Erro No Banco de Dados: " & excDB.Message, vbCritical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
        Finally

            If DBClient_Emitente.State = ConnectionState.Open Then DBClient_Emitente.Close()
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Any edit of the NCM box disables Save again, so a changed NCM has to be checked again with
    ''' OK.
    ''' </summary>
    Private Sub txtNCM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNCM.GotFocus
        btnSalvar.Enabled = False
    End Sub

    ''' <summary>
    ''' Checks an NCM for Escalar. NCM.001 must not yet exist in EFDMatrizProdutos, and the first
    ''' Produto in order for that capitulo+item must end in ".000". For input "12345678", this means
    ''' "12345678.001" is absent and "12345678.000" is found, so the labels become those two codes
    ''' and Save is enabled.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        lblProdutoReferencialDE.Text = ""
        lblProdutoReferencialATE.Text = ""

        If txtNCM.Text.Trim.Length = 0 Then Exit Sub

        Dim SQL As String = ""

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select  NCM = n.capitulo+n.item from EFDMatrizProdutos n with (NOLOCK)"
            SQL = SQL & " where  n.Produto = " & Funcoes.aspas(txtNCM.Text.Trim + ".001")
            cmd.CommandText = SQL
            Dim readNCM As OleDbDataReader
            readNCM = cmd.ExecuteReader
            If readNCM.Read Then
                ' Throwing here sends the message to the general Catch below, which shows it and
                ' leaves Save disabled.
                Throw New Exception("NCM Ja Possui Referencial com '.001'")
            End If
            readNCM.Close()

            SQL = "select TOP 1 n.Produto from EFDMatrizProdutos n with (NOLOCK)"
            SQL = SQL & " where  n.capitulo+n.item = " & Funcoes.aspas(txtNCM.Text.Trim)
            ' Ordering by Produto puts the ".000" row first when it exists, so TOP 1 is enough for
            ' the suffix check.
            SQL += " order by n.Produto"
            cmd.CommandText = SQL
            readNCM = cmd.ExecuteReader
            If readNCM.Read Then
                If Mid(readNCM("Produto").ToString.Trim, 9, 4) = ".000" Then
                    lblProdutoReferencialDE.Text = txtNCM.Text.Trim + ".000"
                    lblProdutoReferencialATE.Text = txtNCM.Text.Trim + ".001"
                End If
            End If
            readNCM.Close()

            If lblProdutoReferencialDE.Text.Trim.Length = 0 Then
                Throw New Exception("Referencial '.000' para o NCM " & txtNCM.Text.Trim & " informado Não Existe na Matriz de Impostos!")
            End If

            btnSalvar.Enabled = True

        Catch excDB As OleDbException
            MsgBox("Erro No Banco de Dados: " & excDB.Message, vbCritical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            ' The status label is reset after every check, whether it passes or fails.
            lblMensagem.Text = "Mensagem:"
        End Try

    End Sub

    ''' <summary>
    ''' When the option changes, CheckedChanged fires for both radio buttons. Both handlers clear
    ''' the grid, disable Save and uncheck chkBacalhau, but only the newly checked button switches
    ''' the enabled group.
    ''' </summary>
    Private Sub optRenomear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optRenomear.CheckedChanged
        btnSalvar.Enabled = False
        LimpaGrid()
        chkBacalhau.Checked = False
        If optRenomear.Checked Then
            grpRenomear.Enabled = True
            grpEscalar.Enabled = False
        End If
    End Sub

    Private Sub optEscalar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEscalar.CheckedChanged
        btnSalvar.Enabled = False
        LimpaGrid()
        chkBacalhau.Checked = False
        lblProdutoReferencialDE.Text = ""
        lblProdutoReferencialATE.Text = ""
        txtNCM.Text = ""
        If optEscalar.Checked Then
            grpRenomear.Enabled = False
            grpEscalar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Produces a one-row sheet whose column names match what btnConsistir and btnSalvar read.
    ''' Placeholder values show the expected 8-digit dot 3-digit form.
    ''' </summary>
    Private Sub btnGerarTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerarTemplate.Click
        btnSalvar.Enabled = False
        LimpaGrid()
        Dim dt As New DataTable

        dt.Columns.Add("REFERENCIAL_DE")
        dt.Columns.Add("REFERENCIAL_PARA")

        Dim dw As DataRow = dt.NewRow
        dw("REFERENCIAL_DE") = "NNNNNNNN.NNN"
        dw("REFERENCIAL_PARA") = "NNNNNNNN.NNN"
        dt.Rows.Add(dw)

        DataGridView1.DataSource = dt

        FormataGrid()

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' First tries to read sheet [Plan1$] through OleDb. If that throws, it falls back to the
    ''' OpenXml importer. The TextBox only holds the chosen path as a string.
    ''' </summary>
    Private Sub btnCarregarPlanilha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarregarPlanilha.Click
        btnSalvar.Enabled = False
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        LimpaGrid()
        Dim Resultados As String = ""
        Dim txtpathPlanilha As New TextBox

        If openFileDialog.ShowDialog = DialogResult.OK Then
            txtpathPlanilha.Text = openFileDialog.FileName
            Dim Msg As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbCrLf
            Msg += vbCrLf & "Origem: " & txtpathPlanilha.Text
            Msg += vbCrLf & "Dados na Aba: [Plan1$]"
            Msg += vbCrLf & "Excel Versão: 2007"
            Msg += vbCrLf & vbCrLf & "Continua?"

            If MsgBox(Msg, vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

            Try
                ImportarPlanilhaExcelGrid(txtpathPlanilha.Text)
            Catch ex As Exception
                ImportarPlanilhaGrid(txtpathPlanilha.Text)
            End Try


        Else
            txtpathPlanilha.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Validates each grid row and marks it SALVAR or ERRO for btnSalvar. It needs the
    ''' Inconsistencias column, which only the two import methods add.
    ''' </summary>
    Private Sub btnConsistir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsistir.Click
        btnSalvar.Enabled = False
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existe Linhas a Serem Consistidas", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        If Not DataGridView1.Columns.Contains("Inconsistencias") Then
            MsgBox("Grid Não Possui Coluna para Receber as Inconsistencias.", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim SQL As String = ""

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim NCM_De As String = ""
            Dim NCM_Ate As String = ""

            Dim Referencial_DE As String = ""
            Dim Referencial_Ate As String = ""
            Dim Referencial_DE_para_DE As String = ""
            Dim Referencial_DE_para_ATE As String = ""

            Dim Inconsistencias As String = ""

            For lin As Integer = 0 To DataGridView1.Rows.Count - 1

                ' Scrolling to the current row shows progress while the row-by-row queries run.
                DataGridView1.FirstDisplayedScrollingRowIndex = lin
                Inconsistencias = ""

                Referencial_DE = DataGridView1.Rows(lin).Cells("REFERENCIAL_DE").Value.ToString.Trim
                ' "12345678.000" splits into NCM "12345678" and suffix "000". For the target, a
                ' missing dot gives an empty suffix, which the size check then reports.
                NCM_De = Referencial_DE.Split(".")(0)
                Referencial_DE_para_DE = Referencial_DE.Split(".")(1)

                Referencial_Ate = DataGridView1.Rows(lin).Cells("REFERENCIAL_PARA").Value.ToString.Trim
                NCM_Ate = Referencial_Ate.Split(".")(0)
                Dim PartesAte() As String = Referencial_Ate.Split(".")
                Referencial_DE_para_ATE = If(PartesAte.Length > 1, PartesAte(1), "")

                ' A valid code has an 8-character NCM and a 3-character suffix.
                If Referencial_DE_para_DE.Trim.Length <> 3 Or NCM_De.Trim.Length <> 8 Then
                    Inconsistencias = "|REFERENCIAL_DE com Tamanho Invalido"
                End If

                If Referencial_DE_para_ATE.Trim.Length <> 3 Or NCM_Ate.Trim.Length <> 8 Then
                    Inconsistencias = "|REFERENCIAL_PARA com Tamanho Invalido"
                End If

                ' With chkBacalhau unchecked, the source NCM must exist in EFDMatrizNCM and the
                ' source referential must exist in EFDMatrizProdutos.
                If chkBacalhau.Checked = False Then
                    SQL = "select TOP 1 t.capitulo+t.item from EFDMatrizNCM t with (NOLOCK)"
                    SQL = SQL & " where  t.capitulo+t.item = " & Funcoes.aspas(NCM_De)
                    cmd.CommandText = SQL
                    Dim readNCM As OleDbDataReader
                    readNCM = cmd.ExecuteReader
                    If Not readNCM.Read Then
                        Inconsistencias = "|NCM do REFERENCIAL_DE Inexistente"
                    End If
                    readNCM.Close()

                    SQL = "select  NCM = n.capitulo+n.item from EFDMatrizProdutos n with (NOLOCK)"
                    SQL = SQL & " where  n.Produto = " & Funcoes.aspas(Referencial_DE)
                    cmd.CommandText = SQL
                    readNCM = cmd.ExecuteReader
                    If Not readNCM.Read Then
                        Inconsistencias = "|REFERENCIAL_DE Inexistente"
                    End If
                    readNCM.Close()
                End If

                ' In both modes, the target NCM must exist in EFDMatrizNCM.
                SQL = "select TOP 1 t.capitulo+t.item from EFDMatrizNCM t with (NOLOCK)"
                SQL = SQL & " where  t.capitulo+t.item = " & Funcoes.aspas(NCM_Ate)
                cmd.CommandText = SQL
                Dim readNCM_2 As OleDbDataReader
                readNCM_2 = cmd.ExecuteReader
                If Not readNCM_2.Read Then
                    Inconsistencias = "|NCM do REFERENCIAL_ATE Inexistente"
                End If
                readNCM_2.Close()

                ' Unchecked: the target must not exist yet, because the central batch renames keys
                ' to it. Checked: the target must already exist, because no matrix key is renamed.
                If chkBacalhau.Checked = False Then
                    SQL = "select  NCM = n.capitulo+n.item from EFDMatrizProdutos n with (NOLOCK)"
                    SQL = SQL & " where  n.Produto = " & Funcoes.aspas(Referencial_Ate)
                    cmd.CommandText = SQL
                    readNCM_2 = cmd.ExecuteReader
                    If readNCM_2.Read Then
                        Inconsistencias = "|REFERENCIAL_PARA Já Existe"
                    End If
                    readNCM_2.Close()

                Else
                    SQL = "select  NCM = n.capitulo+n.item from EFDMatrizProdutos n with (NOLOCK)"
                    SQL = SQL & " where  n.Produto = " & Funcoes.aspas(Referencial_Ate)
                    cmd.CommandText = SQL
                    readNCM_2 = cmd.ExecuteReader
                    If Not readNCM_2.Read Then
                        Inconsistencias = "|REFERENCIAL_PARA NÃO Existe"
                    End If
                    readNCM_2.Close()

                End If

                ' Each failing check replaces the text, so a row shows only the last problem
                ' found. The Acao value set here is what btnSalvar filters on.
                If Inconsistencias.Trim.Length <> 0 Then
                    DataGridView1.Rows(lin).Cells("Inconsistencias").Value = Inconsistencias
                    DataGridView1.Rows(lin).Cells("Acao").Value = "ERRO"
                Else
                    DataGridView1.Rows(lin).Cells("Inconsistencias").Value = ""
                    DataGridView1.Rows(lin).Cells("Acao").Value = "SALVAR"
                End If

            Next

            ' Save is enabled even when some rows are marked ERRO, because btnSalvar processes
            ' only SALVAR rows.
            btnSalvar.Enabled = True

        Catch excDB As OleDbException
            MsgBox("Erro No Banco de Dados: " & excDB.Message, vbCritical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            lblMensagem.Text = "Mensagem:"
        End Try

    End Sub

    ''' <summary>
    ''' Unbinding and removing the columns stops the columns of a previous source from mixing with
    ''' the next one.
    ''' </summary>
    Private Sub LimpaGrid()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Shared grid layout for the template and both imports. The last column fills the remaining
    ''' width.
    ''' </summary>
    Private Sub FormataGrid()
        'formating

        DataGridView1.DefaultCellStyle.NullValue = ""

        For intX As Integer = 0 To DataGridView1.ColumnCount - 1
            If intX = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(intX).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(intX).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridView1.ScrollBars = ScrollBars.Both
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True   'wrap columns
        ' Without the blank new-row line, Rows.Count equals the number of data rows. The loops in
        ' btnConsistir and btnSalvar rely on this when they read every cell's Value.
        DataGridView1.AllowUserToAddRows = False 'removing emty new rows
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim dgvCellStyle As New DataGridViewCellStyle
        dgvCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle

        DataGridView1.MultiSelect = False
        ' ReadOnly blocks user edits only. btnConsistir still writes Acao and Inconsistencias from
        ' code.
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Exports the grid with its Acao and Inconsistencias results, so it is refused until the grid
    ''' has that column.
    ''' </summary>
    Private Sub btnExpotar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpotar.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existe Linhas a Serem Exportadas", vbExclamation, "MENSAGEM")
            Exit Sub
        End If
        If Not DataGridView1.Columns.Contains("Inconsistencias") Then
            MsgBox("Grid Não Possui Coluna de Inconsistencias.", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar?", vbQuestion + vbYesNo + vbCritical, "MENSAGEM") = vbNo Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Funcoes.ExportToExcel(DataGridView1, "", False, False)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The start date is used only when the legal-change flag is set, so it is editable only then.
    ''' </summary>
    Private Sub MudancaLegalNCM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMudancaLegalNCM.CheckedChanged
        If chkMudancaLegalNCM.Checked Then
            txtDataInicioMudancaLegalNCM.Enabled = True
        Else
            txtDataInicioMudancaLegalNCM.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads sheet Plan1 and appends two computed columns, Acao and Inconsistencias, filled with
    ''' 1024 spaces. Until btnConsistir runs, Acao is blank rather than "SALVAR", so no row can be
    ''' saved. Errors are rethrown so btnCarregarPlanilha can fall back.
    ''' </summary>
    Private Sub ImportarPlanilhaExcelGrid(ByVal txtPathPlanilha As String)

        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()

        Dim conS As String = Funcoes.RetornaProviderExcel(txtPathPlanilha)

        Dim da As New OleDbDataAdapter("SELECT plan.*, space(1024) AS Acao, space(1024) AS Inconsistencias FROM [Plan1$] as plan", conS)
        Dim dt As New DataTable

        Try
            da.Fill(dt)
            DataGridView1.DataSource = dt

            FormataGrid()

        Catch ex As Exception
            Throw New Exception("Erro Na Leitura do XLS: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fallback import through the OpenXml helper, which updates the progress bar and label while
    ''' it reads. Acao and Inconsistencias are then added as empty columns, so the grid has the same
    ''' shape as the OleDb path.
    ''' </summary>
    Private Sub ImportarPlanilhaGrid(ByVal txtPathPlanilha As String)

        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()

        Dim dt As New DataTable

        Dim ExcelImporter As New TORROREXFuncoes.ExportarExcelUsingOpenXml

        ExcelImporter.ImportExcel(dt, txtPathPlanilha, ProgressBar1, lblUltimoRegistro)

        dt.Columns.Add("Acao")
        dt.Columns.Add("Inconsistencias")

        DataGridView1.DataSource = dt

        FormataGrid()


    End Sub


End Class
