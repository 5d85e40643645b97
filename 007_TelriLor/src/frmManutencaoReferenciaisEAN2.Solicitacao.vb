' Lets the user filter the product grid by text, copy an NCM code from the details grid into the
' selected product, and move the selected products into the product request table. The filter
' handler builds a DataView row-filter expression from two comma-separated text boxes and applies
' it to dgvEAN. The move handler works row by row over the dgvEAN selection. For each row it looks
' up the product's emitter entry, then the client's buffer name and manager through a second
' connection. It then inserts a request and deletes the emitter entry in a transaction that is
' committed per row.
Imports System.Data.OleDb

Partial Public Class frmManutencaoReferenciaisEAN2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a "contains" group and a "does not contain" group, then joins them with the E/OU
    ''' choice. For "ab, c'd" in txtContendo with a filter other than Medicamentos, the first group
    ''' is "( [Descricao] like '%ab%' OR [Descricao] like '%c''d%')". The exclusion group joins its
    ''' terms with AND instead.
    ''' </summary>
    Private Sub btnAplicar_Click(sender As System.Object, e As System.EventArgs) Handles btnAplicar.Click

        Dim indicadorNOT As String
        Dim filtro As String
        Dim filtroNaoContendo As String

        ' Both groups are filled but no connector was chosen, so the two expressions could not be
        ' joined and the handler stops before changing the grid filter.
        If (txtContendo.Text.Trim.Length <> 0) And (txtNaoContendo.Text.Trim.Length <> 0) And (cmbAndOr.Text.Trim.Length = 0) Then
            MsgBox("Para Combinar Filtro Contendo e Não Contendo Especifica a relação Lógica E/OU", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' A connector is only meaningful when both boxes have text, so otherwise the combo is
        ' reset to its first item.
        If (cmbAndOr.Text.Trim.Length <> 0) And ((txtContendo.Text.Trim.Length = 0) Or (txtNaoContendo.Text.Trim.Length = 0)) Then
            cmbAndOr.SelectedIndex = 0
        End If

        filtro = ""
        indicadorNOT = ""
        filtroNaoContendo = ""

        ' indicadorNOT holds the positive "like" terms despite its name; only filtroNaoContendo
        ' holds the NOT terms.
        If txtContendo.Text.Trim.Length <> 0 Then
            ' With a comma present, each trimmed piece becomes its own term, wrapped in
            ' parentheses so the OR chain stays grouped when combined with the other group.
            If txtContendo.Text.Trim.IndexOf(",") >= 0 Then

                indicadorNOT = indicadorNOT & "("
                For i As Integer = 0 To txtContendo.Text.Trim.Split(","c).Length - 1
                    ' The Medicamentos filter searches LISTA_CONCESSAO_PISCOFINS instead of
                    ' Descricao; every other filter uses Descricao.
                    If cmbFiltroDetalhes.Text <> "Medicamentos" Then
                        If i = 0 Then
                            ' Single quotes are doubled so a quote typed by the user stays inside
                            ' the string literal of the filter expression.
                            indicadorNOT = indicadorNOT & " [Descricao] like '%" & txtContendo.Text.Trim.Split(","c)(i).Trim.Replace("'", "''") & "%'"
                        Else
                            indicadorNOT = indicadorNOT & " OR [Descricao] like '%" & txtContendo.Text.Trim.Split(","c)(i).Trim.Replace("'", "''") & "%'"
                        End If
                    Else
                        If i = 0 Then
                            indicadorNOT = indicadorNOT & " [LISTA_CONCESSAO_PISCOFINS] like '%" & txtContendo.Text.Trim.Split(","c)(i).Trim.Replace("'", "''") & "%'"
                        Else
                            indicadorNOT = indicadorNOT & " OR [LISTA_CONCESSAO_PISCOFINS] like '%" & txtContendo.Text.Trim.Split(","c)(i).Trim.Replace("'", "''") & "%'"
                        End If
                    End If
                Next
                indicadorNOT = indicadorNOT & ")"

            Else
                If cmbFiltroDetalhes.Text <> "Medicamentos" Then
                    indicadorNOT = indicadorNOT & " [Descricao] like '%" & txtContendo.Text.Trim.Replace("'", "''") & "%'"
                Else
                    indicadorNOT = indicadorNOT & " [LISTA_CONCESSAO_PISCOFINS] like '%" & txtContendo.Text.Trim.Replace("'", "''") & "%'"
                End If
            End If
        End If

        If txtNaoContendo.Text.Trim.Length <> 0 Then
            ' Exclusions are joined with AND so that a row must avoid every listed word, the
            ' mirror of the OR chain used for inclusions.
            If txtNaoContendo.Text.Trim.IndexOf(",") >= 0 Then
                filtroNaoContendo = filtroNaoContendo & "("
                For i As Integer = 0 To txtNaoContendo.Text.Trim.Split(","c).Length - 1
                    If cmbFiltroDetalhes.Text <> "Medicamentos" Then
                        If i = 0 Then
                            filtroNaoContendo = filtroNaoContendo & " [Descricao] NOT like '%" & txtNaoContendo.Text.Trim.Split(","c)(i).Trim.Replace("'", "''") & "%'"
                        Else
                            filtroNaoContendo = filtroNaoContendo & " AND [Descricao] NOT like '%" & txtNaoContendo.Text.Trim.Split(","c)(i).Trim.Replace("'", "''") & "%'"
                        End If
                    Else
                        If i = 0 Then
                            filtroNaoContendo = filtroNaoContendo & " [LISTA_CONCESSAO_PISCOFINS] NOT like '%" & txtNaoContendo.Text.Trim.Split(","c)(i).Trim.Replace("'", "''") & "%'"
                        Else
                            filtroNaoContendo = filtroNaoContendo & " AND [LISTA_CONCESSAO_PISCOFINS] NOT like '%" & txtNaoContendo.Text.Trim.Split(","c)(i).Trim.Replace("'", "''") & "%'"
                        End If
                    End If
                Next
                filtroNaoContendo = filtroNaoContendo & ")"
            Else
                If cmbFiltroDetalhes.Text <> "Medicamentos" Then
                    filtroNaoContendo = filtroNaoContendo & " [Descricao] NOT like '%" & txtNaoContendo.Text.Trim.Replace("'", "''") & "%'"
                Else
                    filtroNaoContendo = filtroNaoContendo & " [LISTA_CONCESSAO_PISCOFINS] NOT like '%" & txtNaoContendo.Text.Trim.Replace("'", "''") & "%'"
                End If
            End If
        End If

        ' "E" requires both groups, "OU" accepts either, and with no connector the groups are
        ' simply concatenated, which works because at most one of them is non-empty after the
        ' earlier checks.
        If cmbAndOr.Text.Trim = "E" Then
            filtro = indicadorNOT & " AND " & filtroNaoContendo
        ElseIf cmbAndOr.Text.Trim = "OU" Then
            filtro = filtro & indicadorNOT & " OR " & filtroNaoContendo
        Else
            filtro = filtro & indicadorNOT & filtroNaoContendo
        End If

        ' The filter only applies when the grid is bound to a DataView; the cast fails if
        ' DataSource is bound to some other type.
        If Not dgvEAN.DataSource Is Nothing Then
            Dim dt As New DataView
            dt = CType(dgvEAN.DataSource, DataView)
            If Not dt Is Nothing Then
                dt.RowFilter = filtro.Trim
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the NCM of the double-clicked details row into the product currently selected in
    ''' dgvEAN. It marks that row with Salvar = "SIM", and it only does so when the product's NCM
    ''' cell is blank, so an existing code is never overwritten.
    ''' </summary>
    Private Sub dgvDetalhes_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetalhes.CellDoubleClick

        If dgvDetalhes.SelectedRows.Count = 1 Then
            If dgvEAN.CurrentRow Is Nothing Then
                MsgBox("Selecione um Produto na Grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            ' The guard compares the trimmed text, so a cell holding only spaces counts as empty
            ' and gets filled.
            If dgvEAN.CurrentRow.Cells("NCM").Value.ToString.Trim.Length <> 0 Then
                MsgBox("Célula do NCM Não Está Vazia!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Else
                dgvEAN.CurrentRow.Cells("NCM").Value = dgvDetalhes.CurrentRow.Cells("NCM").Value.ToString
                dgvEAN.CurrentRow.Cells("Salvar").Value = "SIM"
            End If
        Else
            MsgBox("Duplo Click em Apenas uma Linha na Grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Moves every selected dgvEAN row from EFDProdutoEmitente into EFDProdutoSolicitacao as a
    ''' pending request. A row is only moved when a buffer name is found for its client. Each row
    ''' gets its own transaction, so rows committed before a failure stay committed.
    ''' </summary>
    Private Sub btnMoverParaSolicitacao_Click(sender As System.Object, e As System.EventArgs) Handles btnMoverParaSolicitacao.Click

        Dim CNPJ_CPF_Emitente As String
        Dim BaseCAT As String

        Dim SQL As String = ""
        Dim objCOMANDO As OleDbCommand
        Dim objDATAREADER As OleDbDataReader
        Dim Existe As Boolean
        Dim DBCAT As OleDbConnection
        Dim CxEntradaContribuinte As String
        Dim Produto As String
        Dim NCM As String
        Dim EAN As String
        Dim Descricao As String
        Dim Um As String
        Dim cnpjGestor As String
        Dim nomeBuffer As String
        Dim produtoAux As String
        Dim contIndice As Integer

        ' Only these five detail filters expose rows with the columns this handler reads.
        If cmbFiltroDetalhes.Text <> "Imposto Certo" And cmbFiltroDetalhes.Text <> "EAN" And cmbFiltroDetalhes.Text <> "Cx Entrada Origem =" And cmbFiltroDetalhes.Text <> "Cx Entrada Origem <>" And cmbFiltroDetalhes.Text <> "Medicamentos" Then
            MsgBox("Funcionalidade Disponível Apenas para Filtros:" & vbCrLf & Chr(34) & "Imposto Certo" & Chr(34) & vbCrLf & Chr(34) & "EAN" & Chr(34) & vbCrLf & Chr(34) & "Cx Entrada Origem =" & Chr(34) & vbCrLf & Chr(34) & "Cx Entrada Origem <>" & Chr(34) & vbCrLf & Chr(34) & "Medicamentos" & Chr(34), MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If

        ' The permission check comes before any selection or database work.
        If Not Diversos.RevisarColecaoIndustria Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If dgvEAN.SelectedRows.Count = 0 Then
            MsgBox("Selecione uma Linha na Grid de Detalhes dos Emitentes!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        ' The origin filter text must start with "4"; only its first character is compared.
        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            MsgBox("Atribuição somente no Status " & Chr(39) & "4-Indústria + Status Indústria" & Chr(39), MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        ' Declining the confirmation leaves the database untouched, because no connection has been
        ' opened yet.
        If MsgBox("Deseseja Mover TODAS as LINHAS SELECIONADAS ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub


        SQL = ""

        DBCAT = New OleDb.OleDbConnection()
        objCOMANDO = New OleDb.OleDbCommand
        ' The CAT connection string is resolved from the logged-in user. This connection serves
        ' only the vClienteAtivos lookup, while the other queries run through cmd.
        BaseCAT = Funcoes.RetornaProviderDatabaseCAT("", My.Settings.UsuarioLogin)
        DBCAT.ConnectionString = BaseCAT

        If DBCAT.State = ConnectionState.Closed Then
            DBCAT.Open()
        End If
        objCOMANDO.Connection = DBCAT
        objCOMANDO.CommandTimeout = 60

        Try

            ' The connection is opened here so that BeginTransaction below can use it. The Finally
            ' block closes it again.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            For contIndice = 0 To dgvEAN.SelectedRows.Count - 1

                ' Values are taken from the grid cells, not the database, so unsaved grid edits
                ' such as an NCM pasted by double-click go into the request.
                EAN = dgvEAN.SelectedRows(contIndice).Cells("EAN").Value.ToString.Trim()
                Descricao = dgvEAN.SelectedRows(contIndice).Cells("Descricao").Value.ToString.Trim()
                Um = dgvEAN.SelectedRows(contIndice).Cells("Unidade").Value.ToString.Trim()
                NCM = dgvEAN.SelectedRows(contIndice).Cells("NCM").Value.ToString.Trim()

                ' Reset per row so a row whose EAN is not found does not reuse the previous row's
                ' emitter, caixa and product.
                CNPJ_CPF_Emitente = ""
                CxEntradaContribuinte = ""
                Produto = ""

                SQL = "SELECT CNPJCPFEmitente, CaixaEntrada, ProdutoEmitente"
                SQL = SQL & " FROM EFDProdutoEmitente WITH (NOLOCK)"

                SQL = SQL & " WHERE  EAN =" & Funcoes.aspas(EAN)
                SQL = SQL & " and (Versao IS NULL OR Versao in (90,99))"

                ' Atribuindo ao Command
                cmd.CommandText = SQL

                ' Executando DataReader
                objDATAREADER = cmd.ExecuteReader()

                ' Only the first matching emitter row is read. When several emitters share the
                ' EAN, the rest are neither copied nor targeted by the delete's emitter condition.
                If objDATAREADER.Read() Then
                    CNPJ_CPF_Emitente = objDATAREADER.Item("CNPJCPFEmitente").ToString.Trim()
                    CxEntradaContribuinte = objDATAREADER.Item("CaixaEntrada").ToString.Trim()
                    Produto = objDATAREADER.Item("ProdutoEmitente").ToString.Trim()
                End If

                objDATAREADER.Close()

                cnpjGestor = ""
                nomeBuffer = ""

                ' The client is located by the caixa value read above. If the EAN lookup found
                ' nothing, the caixa is empty and so the buffer name usually stays empty, which
                ' skips both the insert and the delete.
                SQL = "select CNPJ_Gestor, CNPJ_ContribuinteMaeCadProd"
                SQL = SQL & " from CAT.dbo.vClienteAtivos with (NOLOCK)"
                SQL = SQL & " where CNPJ_Contribuinte = " & Funcoes.aspas(CxEntradaContribuinte)

                objCOMANDO.CommandText = SQL
                objDATAREADER = objCOMANDO.ExecuteReader()
                If objDATAREADER.Read() Then
                    cnpjGestor = objDATAREADER.Item("CNPJ_Gestor").ToString.Trim()
                    nomeBuffer = objDATAREADER.Item("CNPJ_ContribuinteMaeCadProd").ToString.Trim()
                End If
                objDATAREADER.Close()

                ' Request buffer names carry an "IC_" prefix, e.g. a buffer "X" is stored as
                ' "IC_X", and the duplicate check below uses the same prefixed value.
                produtoAux = "IC_" & nomeBuffer

                ' A request with the same buffer name and product blocks a second insert. The
                ' emitter row is still deleted below.
                Existe = False
                SQL = "select 1 from EFDProdutoSolicitacao with (NOLOCK)"
                SQL = SQL & " where NomeBuffer = " & Funcoes.aspas(produtoAux)
                SQL = SQL & " And Produto = " & Funcoes.aspas(Produto)

                cmd.CommandText = SQL
                objDATAREADER = cmd.ExecuteReader()
                If objDATAREADER.Read() Then
                    Existe = True
                End If
                objDATAREADER.Close()

                ' The transaction starts only after the reads, so the lookups run outside it and
                ' only the insert and delete are atomic for this row.
                objTran = DB.BeginTransaction()
                cmd.Transaction = objTran

                If Not Existe And nomeBuffer.Trim.Length <> 0 Then

                    SQL = "insert into EFDProdutoSolicitacao ("
                    SQL = SQL & "NomeBuffer,"
                    SQL = SQL & "DataHoraSolicitacao,"
                    SQL = SQL & "Produto,"
                    SQL = SQL & "TipoItem,"
                    SQL = SQL & "CB,"
                    SQL = SQL & "Descricao,"
                    SQL = SQL & "Apelido,"
                    SQL = SQL & "Unidade,"
                    SQL = SQL & "NCM,"
                    SQL = SQL & "Status,"
                    SQL = SQL & "UsuarioSolicitante,"
                    SQL = SQL & "UsuarioAtendimento )"
                    SQL = SQL & " Select "
                    SQL = SQL & "NomeBuffer          = " & Funcoes.aspas(produtoAux) & ","
                    SQL = SQL & "DataHoraSolicitacao = Getdate(),"
                    SQL = SQL & "Produto             = " & Funcoes.aspas(Produto) & ","
                    ' New requests are always created as type '00' with status 'P', an empty
                    ' barcode and an empty attending user. The manager CNPJ is recorded as the
                    ' requester.
                    SQL = SQL & "TipoItem            = '00',"
                    SQL = SQL & "CB                  = " & Funcoes.aspas("") & ","
                    SQL = SQL & "Descricao           = " & Funcoes.aspas(Descricao) & ","
                    ' Apelido is the first 30 characters of the description; Mid returns the whole
                    ' string when it is shorter.
                    SQL = SQL & "Apelido             = " & Funcoes.aspas(Mid(Descricao, 1, 30)) & ","
                    SQL = SQL & "UnidadeEstoque      = " & Funcoes.aspas(Um) & ","
                    SQL = SQL & "NCM                 = " & Funcoes.aspas(NCM) & ","
                    SQL = SQL & "Status              = 'P',"
                    SQL = SQL & "UsuarioSolicitante = " & Funcoes.aspas(cnpjGestor) & ","
                    SQL = SQL & "UsuarioAtendimento = " & Funcoes.aspas("")
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                End If

                ' The delete runs only when a buffer name was found, even if the request already
                ' existed. It uses the same EAN and Versao conditions as the lookup, and also
                ' matches the emitter and product that were read.
                If nomeBuffer.Trim.Length <> 0 Then
                    SQL = "DELETE EFDProdutoEmitente"
                    SQL = SQL & " WHERE  CNPJCPFEmitente = " & Funcoes.aspas(CNPJ_CPF_Emitente)
                    SQL = SQL & " AND  EAN = " & Funcoes.aspas(EAN)
                    SQL = SQL & " AND  ProdutoEmitente = " & Funcoes.aspas(Produto)
                    SQL = SQL & " and (Versao IS NULL OR Versao in (90,99))"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If

                ' Committing inside the loop makes each selected row independent of the others.
                objTran.Commit()

            Next

            ' The grid is not reloaded here, so moved rows remain visible until the user refreshes
            ' it.
            MsgBox("Registro(s) Atualizado(s) no Banco de Dados. Faça um Refresh da GRID!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex4 As OleDbException
            ' Only the transaction of the row that failed can be rolled back; earlier rows are
            ' already committed.
            If Not objTran Is Nothing AndAlso Not objTran.Connection Is Nothing Then
                objTran.Rollback()
            End If

            MsgBox("Erro No Banco de Dados: " & ex4.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Finally runs even after the Exit Sub in the catch blocks, so both connections are
            ' closed on every path.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If DBCAT.State = ConnectionState.Open Then
                DBCAT.Close()
            End If
        End Try

    End Sub

End Class
