' Two button handlers of a tax-document import form, both sharing the form's DB connection, cmd
' command, SQL string and RS reader. Each handler opens the connection only when it is closed, and
' its Finally block clears cmd's parameters and closes the connection again. The first handler
' resets the status of documents whose error list contains the invalid-CFOP-for-participant-UF
' message, then re-runs a validation stored procedure for each pending document, then refreshes
' the status views. The second handler confirms that a PIS/COFINS conversion rule is configured
' for the inbox, then builds a product code for each selected grid row from the participant's CNPJ
' or CPF plus a numeric form of the supplier's code. It marks those rows to be saved later. SQL
' uses positional "?" placeholders, so parameters must be added in the same order the placeholders
' appear.
Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    Private Sub btnIgnorarUFParticipanteCTE_Click(sender As System.Object, e As System.EventArgs) Handles btnIgnorarUFParticipanteCTE.Click
        ' Refuses any change when the selected period is flagged as closed, before the cursor
        ' changes or any database work starts.
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim DS As New DataSet
        Dim DA As New System.Data.OleDb.OleDbDataAdapter

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.CommandTimeout = 1200

            lblStatus.Text = "Inicializando os Registros ..."
            lblStatus.Visible = True
            Application.DoEvents()

            ' cmd is shared, so leftover parameters are cleared first. The three text parameters
            ' added below bind, by position, to CaixaEntrada, IND_OPER and COD_MOD in that order.
            cmd.Parameters.Clear()
            ' Sets Status to N on documents of this inbox, year, month, operation and model that
            ' have an error row with the same full key (including IND_EMIT, COD_PART, SER and
            ' NUM_DOC) whose error collection contains the CFOP/UF message.
            SQL = "update Buffer_C100 with (rowlock) set "
            SQL = SQL & "Status = " & Funcoes.aspas("N")
            SQL = SQL & " where CaixaEntrada = ?"
            SQL = SQL & " and Ano = " & Val(Ano)
            SQL = SQL & " and Mes = " & Val(Mes)
            SQL = SQL & " and IND_OPER = ?"
            SQL = SQL & " and COD_MOD = ?"
            AdicionarParametroTexto(CaixaEntrada)
            AdicionarParametroTexto(IND_OPER)
            AdicionarParametroTexto(TipoDocumento)
            ' The EXISTS clause is appended after the parameters are added, but it holds no
            ' placeholders, so the binding order is unchanged.
            SQL = SQL & " and exists (select 1 from Buffer_C100_Erros with (NOLOCK)"
            SQL = SQL & " where	Buffer_C100.CaixaEntrada = Buffer_C100_Erros.CaixaEntrada"
            SQL = SQL & " and    Buffer_C100.Ano			= Buffer_C100_Erros.Ano"
            SQL = SQL & " and    Buffer_C100.Mes			= Buffer_C100_Erros.Mes"
            SQL = SQL & " and    Buffer_C100.IND_OPER    = Buffer_C100_Erros.IND_OPER"
            SQL = SQL & " and    Buffer_C100.IND_EMIT    = Buffer_C100_Erros.IND_EMIT"
            SQL = SQL & " and    Buffer_C100.COD_PART    = Buffer_C100_Erros.COD_PART"
            SQL = SQL & " and    Buffer_C100.COD_MOD		= Buffer_C100_Erros.COD_MOD"
            SQL = SQL & " and    Buffer_C100.SER			= Buffer_C100_Erros.SER"
            SQL = SQL & " and    Buffer_C100.NUM_DOC		= Buffer_C100_Erros.NUM_DOC"
            SQL = SQL & " and    Buffer_C100_Erros.ColecaoErros like '%CFOP invalido para UF do participante%'"
            SQL = SQL & " )"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Reads every distinct document key with Status N for the filter. This includes
            ' documents that were already N before the update, not only the ones just reset.
            cmd.Parameters.Clear()
            SQL = " select distinct IND_EMIT, COD_PART, SER, NUM_DOC "
            SQL = SQL & " from Buffer_C100"
            SQL = SQL & " where CaixaEntrada = ?"
            SQL = SQL & " and Ano = " & Val(Ano)
            SQL = SQL & " and Mes = " & Val(Mes)
            SQL = SQL & " and Status = " & Funcoes.aspas("N")
            SQL = SQL & " and IND_OPER = ?"
            SQL = SQL & " and COD_MOD = ?"
            AdicionarParametroTexto(CaixaEntrada)
            AdicionarParametroTexto(IND_OPER)
            AdicionarParametroTexto(TipoDocumento)
            cmd.CommandText = SQL
            ' A timeout of 0 lets this fill wait with no time limit.
            cmd.CommandTimeout = 0
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")
            ' Maximum is count-1 because Value takes the loop index 0..count-1. With no rows the
            ' bar stays hidden and the loop body never runs.
            If DS.Tables("Tabela").Rows.Count > 0 Then
                ProgressBar1.Visible = True
                ProgressBar1.Maximum = DS.Tables("Tabela").Rows.Count - 1
            End If
            Application.DoEvents()
            Dim I As Integer
            For I = 0 To DS.Tables("Tabela").Rows.Count - 1
                ProgressBar1.Value = I
                lblStatus.Text = "Validando o Registro: NF: " & DS.Tables("Tabela").Rows(I).Item("NUM_DOC") & "/" & DS.Tables("Tabela").Rows(I).Item("SER")
                Application.DoEvents()

                ' Parameters bind in the order CaixaEntrada, IND_OPER, COD_MOD, IND_EMIT,
                ' COD_PART, SER. Ano, Mes and NUM_DOC are inlined through Val, and Origem is fixed
                ' to 'U'.
                cmd.Parameters.Clear()
                SQL = "Exec PrTurboSPEDValidarDOC "
                SQL = SQL & "@CaixaEntrada = ?,"
                SQL = SQL & "@Ano = " & Val(Ano) & ","
                SQL = SQL & "@Mes = " & Val(Mes) & ","
                SQL = SQL & "@IND_OPER = ?,"
                SQL = SQL & "@COD_MOD = ?,"
                SQL = SQL & "@IND_EMIT = ?,"
                SQL = SQL & "@COD_PART = ?,"
                SQL = SQL & "@SER = ?,"
                AdicionarParametroTexto(CaixaEntrada)
                AdicionarParametroTexto(IND_OPER)
                AdicionarParametroTexto(TipoDocumento)
                AdicionarParametroTexto(CStr(DS.Tables("Tabela").Rows(I).Item("IND_EMIT")))
                AdicionarParametroTexto(CStr(DS.Tables("Tabela").Rows(I).Item("COD_PART")))
                AdicionarParametroTexto(CStr(DS.Tables("Tabela").Rows(I).Item("SER")))
                SQL = SQL & "@NUM_DOC = " & Val(DS.Tables("Tabela").Rows(I).Item("NUM_DOC")) & ","
                SQL = SQL & "@Origem  = 'U'"
                cmd.CommandTimeout = 600
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next

            Me.Cursor = Cursors.Default
            MsgBox("Fim do Processamento", MsgBoxStyle.Information, "MENSAGEM")

            ' After validation the form's own handlers redraw the status counts. The grid is
            ' reloaded only while the status filter shows "Intervenção".
            btnStatusTipoDocumento_Click(sender, e)

            If cmbStatus.Text = "Intervenção" Then
                btnRefresh_Click(sender, e)
            End If

        Catch ex As System.Data.OleDb.OleDbException
            ' Exit Sub inside Catch still runs Finally, so the UI and connection are reset on
            ' errors too.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
            lblStatus.Text = ""
            lblStatus.Visible = False
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Appends one positional VarChar parameter to the shared cmd, turning Nothing into an empty
    ''' string. Call order must match placeholder order in SQL.
    ''' </summary>
    Private Sub AdicionarParametroTexto(valor As String)
        cmd.Parameters.Add("?", System.Data.OleDb.OleDbType.VarChar).Value = If(valor, "")
    End Sub


    Private Sub btnAssumirPLUCodigoProduto_Click(sender As System.Object, e As System.EventArgs) Handles btnAssumirPLUCodigoProduto.Click
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existe Nenhuma Linha na Grid e/ou Selecionada Para Edição", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        'Checa Regra De Para PISCONFINS Parametrizada, Mandatoria Hoje
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' One batch: it assigns the inbox's rule name to a variable (ISNULL gives empty), then
            ' selects 1 if a PIS/COFINS rule with that name exists. Only the second select returns
            ' rows. If the inbox row is missing, the variable stays NULL and nothing matches.
            cmd.Parameters.Clear()
            SQL = " declare @NomeRegraConversaoPISCOFINS	char(30)"
            SQL = SQL & " Select @NomeRegraConversaoPISCOFINS	= ISNULL(NomeRegraConversaoPISCOFINS,'')"
            SQL = SQL & " from RfdCaixaEntrada"
            SQL = SQL & " Where identificacao = ?"
            AdicionarParametroTexto(CaixaEntrada)
            SQL = SQL & " select distinct 1"
            SQL = SQL & " from	RFDRegrasConvCFOP AS ric (nolock)"
            SQL = SQL & " where	ric.TipoImposto = 'PIS/COFINS'"
            SQL = SQL & " and		ric.NomeRegra	= @NomeRegraConversaoPISCOFINS"
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' No row means no matching rule, so the handler stops before asking for confirmation.
            ' The reader is closed on both paths before Finally closes the connection.
            If Not RS.Read Then
                MsgBox("A Regra De/Para de Pis/Cofins não foi parametrizada na Caixa de Entrada. Impossível Prosseguir!", MsgBoxStyle.Exclamation, "MENSAGEM")
                RS.Close()
                Exit Sub
            End If
            RS.Close()

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        ' From here on only grid cells change, and no database call is made.
        If MsgBox("Deseja Assumir o CNPJ + PLU como Código de Produtos dos Itens Selecionados ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim R150_PART_CNPJ As String = ""
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = DataGridView1.SelectedRows.Count - 1
        Dim OK As Boolean = False

        Dim I As Integer
        For I = 0 To DataGridView1.SelectedRows.Count - 1
            R150_PART_CNPJ = ""
            ' A CNPJ contributes its first 8 characters plus characters 13–14, for example
            ' 11222333000144 gives 1122233344. A CPF is used whole. With neither, the prefix stays
            ' empty.
            If DataGridView1.SelectedRows(I).Cells("R150_PART_CNPJ").Value.ToString.Trim.Length <> 0 Then
                R150_PART_CNPJ = DataGridView1.SelectedRows(I).Cells("R150_PART_CNPJ").Value.ToString.Trim
                R150_PART_CNPJ = Mid(R150_PART_CNPJ, 1, 8) & Mid(R150_PART_CNPJ, 13, 2)
            ElseIf DataGridView1.SelectedRows(I).Cells("R150_PART_CPF").Value.ToString.Trim.Length <> 0 Then
                R150_PART_CNPJ = DataGridView1.SelectedRows(I).Cells("R150_PART_CPF").Value.ToString.Trim
            End If

            Dim CodigoProdutoXML As String = ""
            Dim NOVO_COD_ITEM_REF_SPED As String = ""
            ' Removes - / * + and spaces before the code is judged numeric.
            CodigoProdutoXML = DataGridView1.SelectedRows(I).Cells("CodigoProdutoXML").Value.ToString.Trim.Replace("-", "").Replace("/", "").Replace("*", "").Replace(" ", "").Replace("+", "")

            If IsNumeric(CodigoProdutoXML) Then 'Se o Codigo do Produto do Fornecedor já for Numerico, então será o PLU
                NOVO_COD_ITEM_REF_SPED = CodigoProdutoXML
            Else
                ' Digits are kept as they are, and each other character becomes its character code
                ' minus 64, so A→1 and Z→26. For example "AB12" becomes "1212".
                For II = 1 To CodigoProdutoXML.Length
                    If IsNumeric(Mid(CodigoProdutoXML, II, 1)) Then
                        NOVO_COD_ITEM_REF_SPED = NOVO_COD_ITEM_REF_SPED & Mid(CodigoProdutoXML, II, 1)
                    Else
                        NOVO_COD_ITEM_REF_SPED = NOVO_COD_ITEM_REF_SPED & Format(Asc(Mid(CodigoProdutoXML, II, 1)) - 64, "#0")
                    End If
                Next
            End If

            ' Rows whose code yields nothing are left untouched. The Funcoes.MyRight result with
            ' 12 goes through Val and is padded to 12 digits. For example, prefix 1122233344 with
            ' code 1212 gives 1122233344000000001212, and Mid then caps it at 25 characters.
            If NOVO_COD_ITEM_REF_SPED.Length <> 0 Then
                R150_PART_CNPJ = R150_PART_CNPJ & Format(Val(Funcoes.MyRight(NOVO_COD_ITEM_REF_SPED, 12)), "000000000000")
                DataGridView1.SelectedRows(I).Cells("C170_COD_ITEM").Value = Mid(R150_PART_CNPJ, 1, 25)
                DataGridView1.SelectedRows(I).Cells("C170_COD_ITEM_REF_SPED").Value = Mid(R150_PART_CNPJ, 1, 25)
                ' Stores the reduction as the text "0,00" and sets FlagSalvar to S, so the later
                ' save picks these rows up.
                DataGridView1.SelectedRows(I).Cells("CADPROD_ICMSReducOpeInt").Value = "0,00"
                DataGridView1.SelectedRows(I).Cells("FlagSalvar").Value = "S"
                OK = True
            End If

            ProgressBar1.Value = I
            Application.DoEvents()
        Next
        ProgressBar1.Visible = False
        lblStatus.Visible = False
        ' OK is true if at least one selected row received a new code.
        If OK Then
            MsgBox("Alteração Confirmada! Salve ao Final das Correções", MsgBoxStyle.Information, "MENSAGEM")
        Else
            MsgBox("Nenhum Item Selecionado Teve Associação!", MsgBoxStyle.Information, "MENSAGEM")
        End If

    End Sub

End Class
