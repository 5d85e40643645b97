Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing
Imports TORROREXFuncoes

Partial Public Class frmSolicitacao3
    Inherits Form

    ''' <summary>
    ''' Runs the request search for this form: it checks the period and filter choices, then sends a
    ''' chain of SQL statements through the shared cmd on DB that stage data in temp tables. #cx
    ''' holds the databases in scope, #t the matching request rows, and #dica and #uf the states for
    ''' each mailbox root; the final select from #t fills DataGridView1. The statements depend on
    ''' one another and must run in order on the same open connection, because each temp table is
    ''' read by the later steps. For status R the grid rows are then checked state by state against
    ''' EFDMatrizProdutosSefaz. Any error is shown in a message box and ends the handler.
    ''' </summary>
    Private Sub btnConsultar2_Click(sender As Object, e As EventArgs) Handles btnConsultar2.Click
        ' LimpaGrids is called before any validation, so it runs even when the request is rejected
        ' below.
        Call LimpaGrids()

        If cmbData.Text.Trim <> "<sem filtro>" Then
            ' The period is checked only when a date filter is chosen. Equal dates pass, and
            ' because 23:59:59 is added to the upper bound later, the whole day is covered.
            If txtAte.Value < txtDe.Value Then
                MsgBox("Data Final do Período Informado Deve ser Igual ou Maior a Data Inicio!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' Statuses N and X are only accepted together with the "Produtos Não EANs" filter.
        If cmbStatus.Text = "N-Não Localizados" Or cmbStatus.Text = "X-Reclassificar" Then
            If cmbFiltro.Text <> "Produtos Não EANs" Then
                MsgBox("Produtos Não Localizados Permitido Apenas com a Opção 'Produtos Não EANs'", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' A status starting with "A" needs some narrowing: either a date filter, or a detail
        ' filter that also has text typed in.
        If Mid(cmbStatus.Text.Trim, 1, 1) = "A" Then
            If cmbData.Text = "<sem filtro>" Then
                If cmbFiltroDetalhes.Text = "<sem filtro>" Or txtOpcoesFiltro.Text.Trim.Length = 0 Then
                    MsgBox("Para o Status A-Atedidos, Selecione Pelo Um Filtro.", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
            End If
        End If

        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        Dim sql As String = ""

        Try
            ' The 900-second timeout applies to every statement sent through cmd below, including
            ' the per-state reader queries in the R loop.
            cmd.CommandTimeout = 900

            ' Temp tables belong to the connection session, so every later statement must use this
            ' same open DB for #cx, #t, #dica and #uf to stay visible.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' For "<IMPOSTOCERTO>", #cx is built from the request table itself, with a fixed
            ' server and centralizer name and no mailbox. In LIKE the underscore matches any
            ' single character, so 'IC_%' takes any buffer name that starts with "IC" and has at
            ' least one more character.
            If cmbCentralizador.Text = "<IMPOSTOCERTO>" Then

                sql = "select "
                sql += " NomeDatabaseSPED = s.NomeBuffer,"
                sql += " IPServidorSPED = 'sqlserver.example,21433',"
                sql += " Centralizador = s.UsuarioSolicitante,"
                sql += " NomeCentralizador = 'CAT',"
                sql += " CaixaEntrada = '',"
                sql += " NomeCaixaEntrada = ''"
                sql += " into #cx"
                sql += " from EFDProdutoSolicitacao s (NOLOCK) "
                sql += " where s.NomeBuffer like 'IC_%'"
                ' Only the first character of the status text is used, so "C-..." becomes s.Status
                ' = 'C'.
                If cmbStatus.Text.Trim <> "<todos>" Then sql += " and s.Status = " & Funcoes.aspas(Mid(cmbStatus.Text.Trim, 1, 1))

            Else

                ' Otherwise #cx gets one row per database, server and centralizer. When several
                ' mailboxes share a database, min(Identificacao) and max(Nome) pick a single
                ' representative.
                sql = "select "
                sql += " e.NomeDatabaseSPED,"
                sql += " e.IPServidorSPED,"
                sql += " e.Centralizador,"
                sql += " NomeCentralizador = c.Nome,"
                sql += " CaixaEntrada = min(e.Identificacao),"
                sql += " NomeCaixaEntrada = max(e.Nome)"
                sql += " into #cx"
                sql += " from TORROREXCaixaEntrada e (NOLOCK), TORROREXCentralizador c (NOLOCK)"
                sql += " where e.Centralizador = c.Identificacao"

                ' Unless the checkbox is ticked, only mailboxes with status 'A' are kept.
                If chkClientesDesativados.Checked = False Then
                    sql += " and e.Status = 'A'"
                End If

                If cmbCentralizador.Text.Trim <> "<todos>" And cmbCentralizador.Text.Trim.Length <> 0 Then
                    ' Only the text after the last "|" is used as the key, e.g. "Loja|123" gives
                    ' 123. Text without a pipe is used whole.
                    sql += " and e.Centralizador = " & Funcoes.aspas(cmbCentralizador.Text.Trim.Split("|")(cmbCentralizador.Text.Trim.Split("|").Length - 1))
                    ' The mailbox filter is applied only when a specific centralizer has been
                    ' chosen.
                    If cmbCaixaEntrada.Text.Trim.Length <> 0 Then
                        sql += " and e.Identificacao = " & Funcoes.aspas(cmbCaixaEntrada.Text.Trim.Split("|")(cmbCaixaEntrada.Text.Trim.Split("|").Length - 1))
                    End If
                End If

                ' For any login other than USRADMIN (compared in upper case), rows are limited to
                ' centralizers linked to that login's CPF.
                If My.Settings.UsuarioLogin.ToUpper.Trim <> "USRADMIN".ToUpper Then
                    sql += " and exists (select 1 from TORROREXUsuariosAdminCentralizadores a (nolock)"
                    sql += " where a.centralizador = e.centralizador"
                    sql += " and a.CPF = " & Funcoes.aspas(My.Settings.UsuarioLogin.Trim) & ")"

                    ' The clause from Funcoes.ExcluiCaixasElsariaResponsavelRevisao is added when
                    ' no specific centralizer is chosen or when a mailbox is selected.
                    If cmbCentralizador.Text.Trim = "<todos>" Or cmbCentralizador.Text.Trim.Length = 0 Or cmbCaixaEntrada.Text.Trim.Length <> 0 Then
                        sql += Funcoes.ExcluiCaixasElsariaResponsavelRevisao(My.Settings.UsuarioLogin.ToUpper.Trim, False, chkExclusivoPrilaVo.Checked)
                    End If

                End If

                ' This grouping is what collapses mailboxes that share a database into the single
                ' #cx row described above.
                sql += " group by e.NomeDatabaseSPED, e.IPServidorSPED, e.Centralizador, c.Nome"

            End If

            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            ' This value is compared later with the last "|" part of the centralizer text and with
            ' NomeBuffer in the R loop.
            Dim ipImpostoCerto As String = "33871088000176"

            ' Starts empty and is passed to Funcoes.FalsoEAN before its text is inserted into the
            ' TrazerColecao update.
            Dim inCaixasFiltradas As String = ""
            sql = "SELECT distinct"
            sql += " s.Produto,"
            ' try_convert returns NULL for barcodes that are not numeric instead of failing the
            ' SELECT INTO.
            sql += " CB = try_convert(bigint,s.CB), "
            sql += " s.TipoItem,"
            sql += " s.Apelido,"
            sql += " Descricao = rtrim(s.descricao),"
            sql += " s.NCM,"
            sql += " s.ProdutoReferencialSPED,"
            sql += " s.PrilaVoEAN,"
            ' DescColecao, UFCaixaEntrada, TrazerColecao and SALVAR are placeholders that later
            ' updates fill in. The fixed varchar sizes set how much text those updates can store.
            sql += " DescColecao = convert(varchar(120),''),"
            sql += " s.Unidade,"
            ' UFInexistentes exists only for status R. The final select and the grid loop test the
            ' same condition, so all three must stay in step.
            If Mid(cmbStatus.Text.Trim, 1, 1) = "R" Then
                sql += " UFInexistentes = convert(varchar(100),''),"
            End If
            sql += " UFCaixaEntrada = convert(varchar(250),''),"
            sql += " TrazerColecao = 'NAO',"
            sql += " s.NomeBuffer,"
            sql += " #cx.IPServidorSPED,"
            sql += " #cx.CaixaEntrada,"
            sql += " #cx.NomeCaixaEntrada,"
            sql += " #cx.NomeCentralizador,"
            sql += " s.Status,"
            sql += " DataHoraSolicitacao = convert(varchar(30),s.DataHoraSolicitacao,121),"
            sql += " s.UsuarioSolicitante,"
            sql += " s.UsuarioAtendimento,"
            sql += " s.DataHoraAtendimento,"
            sql += " flagCombustivel = isnull(s.flagCombustivel,'N'),"
            sql += " s.cProdANP,"
            sql += " s.Recadinho,"
            sql += " SALVAR = 'NAO'"
            sql += " into #t"
            ' The join on NomeBuffer keeps only requests whose buffer database is in #cx.
            sql += " from	EFDProdutoSolicitacao s (NOLOCK), #cx (NOLOCK)"
            sql += " where #cx.NomeDatabaseSPED = s.NomeBuffer"

            If cmbStatus.Text.Trim <> "<todos>" Then sql += " and s.Status = " & Funcoes.aspas(Mid(cmbStatus.Text.Trim, 1, 1))
            ' Compares the first two characters of the item-type text; a NULL TipoItem is treated
            ' as empty and so never matches.
            If cmbTipoItem.Text.Trim <> "<todos>" Then sql += " and isnull(s.TipoItem,'') = " & Funcoes.aspas(Mid(cmbTipoItem.Text.Trim, 1, 2))
            If cmbData.Text.Trim <> "<sem filtro>" Then
                If cmbData.Text.Trim = "Data de Solicitação" Then
                    ' Both bounds are sent as yyyy/MM/dd strings. The upper bound adds 23:59:59,
                    ' so a De and Até on the same day cover that whole day.
                    sql += " and s.DataHoraSolicitacao >= " & Funcoes.aspas(Format(txtDe.Value, "yyyy/MM/dd"))
                    sql += " and s.DataHoraSolicitacao <= " & Funcoes.aspas(Format(txtAte.Value, "yyyy/MM/dd") & " 23:59:59")
                Else
                    sql += " and s.DataHoraAtendimento >= " & Funcoes.aspas(Format(txtDe.Value, "yyyy/MM/dd"))
                    sql += " and s.DataHoraAtendimento <= " & Funcoes.aspas(Format(txtAte.Value, "yyyy/MM/dd") & " 23:59:59")
                End If
            End If

            ' The detail filter is applied only when a field is chosen and text has been typed.
            If txtOpcoesFiltro.Text.Trim.Length > 0 And cmbFiltroDetalhes.Text <> "<sem filtro>" Then
                If cmbFiltroDetalhes.Text = "EAN" Then
                    ' Double quotes are stripped and the cleaned text is written back into the
                    ' textbox.
                    txtOpcoesFiltro.Text = txtOpcoesFiltro.Text.Replace("""", "").Trim

                    Dim eans() As String = txtOpcoesFiltro.Text.Trim.Split(",")

                    ' A single value is compared whole. In a list, entries whose Val is 0 (blank
                    ' or not starting with a digit) are dropped, e.g. "789, ,123" gives IN
                    ' ('789','123'). If every entry is dropped, no barcode condition is added.
                    If eans.Count = 1 Then
                        sql += " AND s.CB = " & Funcoes.aspas(txtOpcoesFiltro.Text.Trim)
                    Else
                        Dim condEANs As String = ""
                        For i As Integer = 0 To eans.Count - 1
                            If Val(eans(i).Trim) <> 0 Then
                                condEANs += Funcoes.aspas(eans(i).Trim) & ","
                            End If
                        Next

                        If condEANs.Trim.Length <> 0 Then
                            ' Removes the trailing comma left by the loop.
                            condEANs = Mid(condEANs, 1, Len(condEANs) - 1)
                            sql += " AND s.CB IN (" & condEANs & ")"
                        End If
                    End If

                ElseIf cmbFiltroDetalhes.Text = "PrilaVoEAN" Then
                    sql += " AND s.PrilaVoEAN = " & Funcoes.aspas(txtOpcoesFiltro.Text.Trim)
                ElseIf cmbFiltroDetalhes.Text = "Usuario Atendimento" Then
                    sql += " AND s.UsuarioAtendimento = " & Funcoes.aspas(txtOpcoesFiltro.Text.Trim)
                ElseIf cmbFiltroDetalhes.Text = "Usuario Solicitante" Then
                    sql += " AND s.UsuarioSolicitante = " & Funcoes.aspas(txtOpcoesFiltro.Text.Trim)
                ElseIf cmbFiltroDetalhes.Text = "NCM" Then
                    ' A % is appended unless the user typed one, so "2203" becomes a prefix match
                    ' on "2203%".
                    sql += " AND s.NCM LIKE " & Funcoes.aspas(txtOpcoesFiltro.Text.Trim & IIf((txtOpcoesFiltro.Text.Trim.IndexOf("%") >= 0), "", "%"))
                ElseIf cmbFiltroDetalhes.Text = "Descricao" Then
                    ' No wildcard is added here, so a partial description match needs the user to
                    ' type % themselves.
                    sql += " AND s.Descricao LIKE " & Funcoes.aspas(txtOpcoesFiltro.Text.Trim)
                ElseIf cmbFiltroDetalhes.Text = "PLU" Then
                    ' PLU follows the same single-or-list rules as EAN, but matches on s.Produto.
                    txtOpcoesFiltro.Text = txtOpcoesFiltro.Text.Replace("""", "").Trim

                    Dim plus() As String = txtOpcoesFiltro.Text.Trim.Split(",")

                    If plus.Count = 1 Then
                        sql += " AND s.Produto= " & Funcoes.aspas(txtOpcoesFiltro.Text.Trim)
                    Else
                        Dim condPlus As String = ""
                        For p As Integer = 0 To plus.Count - 1
                            If Val(plus(p).Trim) <> 0 Then
                                condPlus += Funcoes.aspas(plus(p).Trim) & ","
                            End If
                        Next

                        If condPlus.Trim.Length <> 0 Then
                            condPlus = Mid(condPlus, 1, Len(condPlus) - 1)
                            sql += " AND s.Produto IN (" & condPlus & ")"
                        End If
                    End If
                End If
            End If


            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            ' "EANs Existentes Coleção" keeps rows whose CB is in EFDCOLECAO, and "EANs Não
            ' Existentes Coleção" keeps those that are not. "Produtos Não EANs" removes rows with
            ' a non-blank CB that matches a collection EAN not starting with 7890000.
            If cmbFiltro.Text <> "<sem filtro>" Then
                sql = "delete #t"
                If cmbFiltro.Text = "EANs Existentes Coleção" Then
                    sql += " where not exists"
                    sql += " (select 1 from EFDCOLECAO pe WITH (NOLOCK)"
                    sql += " WHERE pe.EAN = #t.CB )"
                ElseIf cmbFiltro.Text = "EANs Não Existentes Coleção" Then
                    sql += " where  exists"
                    sql += " (select 1 from EFDCOLECAO pe WITH (NOLOCK)"
                    sql += " WHERE pe.EAN = #t.CB )"
                ElseIf cmbFiltro.Text = "Produtos Não EANs" Then
                    sql += " where  exists"
                    sql += " (select 1 from EFDCOLECAO pe WITH (NOLOCK)"
                    sql += " WHERE pe.EAN = #t.CB "
                    sql += " and left(rtrim(convert(varchar(14),pe.EAN)),7) <> '7890000')"
                    sql += " AND ISNULL(#t.CB,'') <> ''"
                End If
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()

                If cmbFiltro.Text = "EANs Existentes Coleção" Then
                    ' CB is bigint, so the '' compares as 0 and this removes rows whose code is
                    ' NULL or zero.
                    sql = " delete #t where ISNULL(#t.CB,'') = ''"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()
                End If
            End If

            ' Status A skips collection marking and state lookup, so for A rows UFCaixaEntrada
            ' stays empty and TrazerColecao stays 'NAO'.
            If Mid(cmbStatus.Text.Trim, 1, 1) <> "A" Then

                Funcoes.FalsoEAN("", "S", inCaixasFiltradas)

                sql = "update #t set"
                sql += " TrazerColecao =  'SIM'"
                sql += " where len(CB) <> 0"
                ' TrazerColecao becomes 'SIM' when CB is present, its last digit equals
                ' dbo.NovoCalculaDigitoEAN(CB), and it does not match the FalsoEAN condition with
                ' the EAN column renamed to CB.
                sql += " and dbo.NovoCalculaDigitoEAN(CB) = right(rtrim(convert(varchar(14),CB)),1) "
                sql += " and not ("
                sql += inCaixasFiltradas.Replace("EAN", "CB")
                sql += ")"
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()

                ' For existing EANs, collection data is copied only when the collection row has a
                ' reference code, CB has at least 8 digits and the row was marked 'SIM'. Those
                ' rows get SALVAR = 'SIM'.
                If cmbFiltro.Text = "EANs Existentes Coleção" Then
                    sql = "update #t set"
                    sql += " ProdutoReferencialSPED = pe.ProdutoReferencialSPED,"
                    sql += " NCM = pe.NCM,"
                    sql += " DescColecao = pe.Descricao,"
                    sql += " flagCombustivel = isnull(pe.flagCombustivel,'N'),"
                    sql += " cProdANP = pe.cProdANP,"
                    sql += " SALVAR = 'SIM'"
                    sql += " from EFDCOLECAO pe (NOLOCK)"
                    sql += " where pe.EAN = #t.CB"
                    sql += " and isnull(pe.ProdutoReferencialSPED,'') <> ''"
                    sql += " and len(convert(varchar(50),#t.CB)) >= 8"
                    sql += " and TrazerColecao = 'SIM'"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()

                ElseIf cmbFiltro.Text = "EANs Não Existentes Coleção" Then
                    ' For EANs not in the collection, only rows marked 'SIM' by the check-digit
                    ' update are kept.
                    sql = "delete #t"
                    sql += " where TrazerColecao <> 'SIM'"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()
                ElseIf cmbFiltro.Text = "Produtos Não EANs" Then
                    ' For "Produtos Não EANs", rows with a valid check digit are removed unless
                    ' they start with 7890000.
                    sql = "delete #t"
                    sql += " where TrazerColecao = 'SIM'"
                    sql += " and left(rtrim(convert(varchar(14),CB)),7) <> '7890000'"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()
                End If

                If Mid(cmbStatus.Text.Trim, 1, 1) = "C" Then
                    ' Under status C a row is marked for saving when it has both a reference code
                    ' and an NCM. A NULL in either makes the comparison unknown, so the row stays
                    ' 'NAO'.
                    sql = "update #t set"
                    sql += " SALVAR = 'SIM'"
                    sql += " where #t.ProdutoReferencialSPED <> ''"
                    sql += " and #t.NCM <> ''"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()
                ElseIf Mid(cmbStatus.Text.Trim, 1, 1) = "R" Then
                    ' Under status R, item type 07 is never brought from the collection or saved.
                    sql = "update #t set"
                    sql += " TrazerColecao = 'NAO',"
                    sql += " SALVAR = 'NAO'"
                    sql += " WHERE TipoItem = '07'"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()
                End If

                'CAIXAS DE ENTRDA TORROREX
                sql = "select distinct CaixaEntradaMatriz = left(e.Identificacao,8), UF"
                ' A mailbox root is the first 8 characters of Identificacao. #dica pairs each root
                ' found in #t with the states of every mailbox under that root.
                sql += " into	#dica"
                sql += " from	TORROREXCaixaEntrada e (NOLOCK)"
                sql += " where exists (select 1 from #t (NOLOCK) where left(#t.CaixaEntrada,8) = left(e.Identificacao,8) )"
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()

                'ESTADOS POR CAIXA DE ENTRADA
                sql = " ;WITH CTE AS"
                ' The CTE lists each root once. FOR XML PATH joins its states in alphabetical
                ' order, each with a leading comma, and STUFF removes the first comma, e.g. SP and
                ' RJ give "RJ,SP".
                sql += "             ("
                sql += "              SELECT	DISTINCT "
                sql += "             		CaixaEntradaMatriz, UF "
                sql += "              FROM	#dica"
                sql += "              )"
                sql += "              SELECT	CaixaEntradaMatriz,"
                sql += "             		Estados = STUFF(("
                sql += "             					SELECT	',' + UF"
                sql += "                                 FROM	#dica"
                sql += "                                 WHERE	CaixaEntradaMatriz		= CTE.CaixaEntradaMatriz "
                sql += "                                 ORDER BY UF"
                sql += "             						FOR XML PATH(''), "
                sql += "             								TYPE).value('.','varchar(max)'),1,1,'')"
                sql += " 			 into #uf"
                sql += "             FROM	CTE"
                sql += "             ORDER BY CaixaEntradaMatriz, UF;"
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()

                ' This check runs first: when the last "|" part equals ipImpostoCerto, all 27
                ' state codes are assigned. "<IMPOSTOCERTO>" gets only SP. Other rows take the
                ' list from #uf by the 8-character root, and rows without a match keep the empty
                ' placeholder.
                If cmbCentralizador.Text.Trim.Split("|")(cmbCentralizador.Text.Trim.Split("|").Length - 1) = ipImpostoCerto Then
                    sql = "update #t set "
                    sql += " UFCaixaEntrada = 'AC,AL,AM,AP,BA,CE,DF,ES,GO,MA,MG,MS,MT,PA,PB,PE,PI,PR,RJ,RN,RO,RR,RS,SC,SE,SP,TO'"
                ElseIf cmbCentralizador.Text = "<IMPOSTOCERTO>" Then
                    sql = "update #t set "
                    sql += " UFCaixaEntrada = 'SP'"
                Else
                    sql = "update #t set "
                    sql += " UFCaixaEntrada = #uf.Estados"
                    sql += " from	#uf"
                    sql += " where	#uf.CaixaEntradaMatriz = left(#t.CaixaEntrada,8)"
                End If
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End If

            'EAN INVALIDOS
            If cmbCentralizador.Text = "EANsINVALIDOS" Then
                ' Only buffers whose name contains EANs_INVALIDOS are kept; the underscore in the
                ' pattern matches any single character.
                sql = "DELETE #t where nomebuffer NOT LIKE '%EANs_INVALIDOS%'"
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End If


            sql = "select "
            sql += " Produto,"
            sql += " CB,"
            sql += " TipoItem,"
            sql += " Apelido,"
            sql += " Descricao,"
            sql += " NCM,"
            sql += " ProdutoReferencialSPED,"

            ' Under status C, the first OBS in force today is added from EFDMatrizProdutosSefaz.
            ' TOP 1 has no ORDER BY, so when several rows qualify, which one is returned is not
            ' fixed.
            If Mid(cmbStatus.Text.Trim, 1, 1) = "C" Then
                sql += " DescricaoReferencialSefaz = "
                sql += "        (   SELECT TOP 1 OBS FROM EFDMatrizProdutosSefaz s with (NOLOCK) "
                sql += " 	        WHERE   #t.ProdutoReferencialSPED = s.Produto  "
                sql += " 		    and		GETDATE() between s.VigenciaInicio AND s.VigenciaFinal "
                sql += " 		    and		isnull(#t.ProdutoReferencialSPED,'') <> ''),"
            End If

            sql += " PrilaVoEAN,"
            sql += " DescColecao,"
            sql += " Unidade,"
            sql += " UFCaixaEntrada,"

            If Mid(cmbStatus.Text.Trim, 1, 1) = "R" Then
                sql += " UFInexistentes,"
            End If

            sql += " TrazerColecao,"
            sql += " NomeBuffer,"
            sql += " IPServidorSPED,"
            sql += " CaixaEntrada,"
            sql += " NomeCaixaEntrada,"
            sql += " NomeCentralizador,"

            sql += " Status,"
            sql += " DataHoraSolicitacao,"
            sql += " UsuarioSolicitante,"
            sql += " UsuarioAtendimento,"
            sql += " DataHoraAtendimento,"

            sql += " flagCombustivel,"
            sql += " cProdANP,"
            sql += " Recadinho,"
            sql += " SALVAR"
            sql += " from #t (NOLOCK)"

            cmd.CommandText = sql
            da.SelectCommand = cmd
            ' The adapter reuses cmd, which still runs on the open connection that holds #t.
            da.Fill(ds, "Tabela")

            Dim dv As DataView = New DataView(ds.Tables("Tabela"))

            DataGridView1.DataSource = dv

            ' Formatting is skipped when the result produced no columns.
            If DataGridView1.Columns.Count <> 0 Then Call FormataDataGridView(DataGridView1)

            lblQtdeLinhasGrid.Text = DataGridView1.Rows.Count

            ' For each row with a reference code, every state in UFCaixaEntrada is considered. Two
            ' specific NomeBuffer values have their own state sets, ipImpostoCerto checks every
            ' state, and all others check SP, RJ, MG, PE and PA. Each checked state with no
            ' product row in force today is appended, e.g. "MG,SP" with only SP found gives "MG,
            ' ".
            If Mid(cmbStatus.Text.Trim, 1, 1) = "R" Then
                Dim S As String
                Dim UF As String
                For linha As Integer = 0 To DataGridView1.Rows.Count - 1
                    S = ""
                    UF = ""
                    For par As Integer = 0 To DataGridView1.Rows(linha).Cells("UFCaixaEntrada").Value.ToString.Trim.Split(",").Length - 1
                        If DataGridView1.Rows(linha).Cells("ProdutoReferencialSPED").Value.ToString.Trim.Length <> 0 Then
                            UF = DataGridView1.Rows(linha).Cells("UFCaixaEntrada").Value.ToString.Trim.Split(",")(par)

                            Dim saiInexistentes As Boolean = False
                            If DataGridView1.Rows(linha).Cells("NomeBuffer").Value.ToString.Trim = "05027195000187" Then 'Caxa de Entrada Inexistentes 05027195000187
                                If UF = "SP" Or UF = "RJ" Or UF = "MG" Or UF = "PE" Or UF = "DF" Or UF = "PA" Then
                                    saiInexistentes = True
                                End If

                            ElseIf DataGridView1.Rows(linha).Cells("NomeBuffer").Value.ToString.Trim = "71788319000171" Then 'Caxa de Entrada Inexistentes 71788319000171
                                If UF = "SP" Or UF = "RJ" Or UF = "MG" Or UF = "PE" Or UF = "ES" Or UF = "PA" Then
                                    saiInexistentes = True
                                End If

                            ElseIf DataGridView1.Rows(linha).Cells("NomeBuffer").Value.ToString.Trim = ipImpostoCerto Then
                                saiInexistentes = True

                            Else
                                If UF = "SP" Or UF = "RJ" Or UF = "MG" Or UF = "PE" Or UF = "PA" Then
                                    saiInexistentes = True
                                End If
                            End If

                            If saiInexistentes = True Then
                                sql = "select distinct Produto from EFDMatrizProdutosSefaz with (NOLOCK)"
                                sql += " where Produto = " & Funcoes.aspas(DataGridView1.Rows(linha).Cells("ProdutoReferencialSPED").Value.ToString.Trim)

                                Dim dr As OleDbDataReader
                                sql += " and UF = " & Funcoes.aspas(DataGridView1.Rows(linha).Cells("UFCaixaEntrada").Value.ToString.Trim.Split(",")(par))
                                sql += " and cast(getdate() as date) between VigenciaInicio AND VigenciaFinal "
                                cmd.CommandText = sql
                                ' The reader must be closed before the next command runs on the
                                ' same connection, which is why dr.Close follows every read.
                                dr = cmd.ExecuteReader
                                If dr.Read() = False Then
                                    S = S + UF & ", "
                                End If
                                dr.Close()
                            End If
                        End If
                    Next
                    ' The value is written through the grid into the bound DataView. The database
                    ' is not updated.
                    DataGridView1.Rows(linha).Cells("UFInexistentes").Value = S
                Next
            End If

        Catch ex As OleDbException
            ' Database errors get their own prefix. Both Catch blocks exit before the btnInteli
            ' step below.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Closing here ends the session that held the temp tables, so the next search builds
            ' them again from scratch.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' This is reached only when no exception was caught, so btnInteli is enabled only after a
        ' successful "Produtos Não EANs" search.
        If cmbFiltro.Text = "Produtos Não EANs" Then
            btnInteli.Enabled = True
        End If
    End Sub

End Class
