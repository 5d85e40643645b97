' Holds the database lookups and form helpers for service invoices: reading a product's
' description, account and PIS/COFINS CST and rate, validating the item grid, filling combo boxes
' with fixed code lists, loading invoice headers into a DataSet, and reading buffered item and
' participant data. Every query method works through the class's shared DB connection and shared
' cmd, RS and SQL members. Each one opens the connection only if it is closed and closes it again
' in its Finally block, so no call leaves the connection open for the next one.
Partial Public Class NFServico


    ''' <summary>
    ''' Returns True only when the product row exists. Only when the product has a non-blank
    ''' description does it run the tax stored procedure and derive the PIS and COFINS CST and rate
    ''' from _IND_OPER ("0" versus anything else) and RegimeTributario ("R" or "P"). Errors are
    ''' shown in a message box rather than thrown, and the result is then False.
    ''' </summary>
    Public Function BuscaDescricaoProdutos(ByVal IndAtiv As String, ByVal RegimeTributario As String, ByVal _IND_OPER As String, ByVal _COD_ITEM As String, ByRef _DESCR_COMPL As String, ByRef _CST_PIS As String, ByRef _ALIQ_PIS As String, ByRef _CST_COFINS As String, ByRef _ALIQ_COFINS As String, ByRef _COD_CTA As String, ByVal BaseSPED As Boolean, ByVal DataReferencia As String) As Boolean

        Dim RetornaCFOP As Boolean = False

        Dim _CodigoServico As String

        Try


            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' A timeout of zero lets the command run without a time limit.
            cmd.CommandTimeout = 0

            ' Clearing the description first lets the blank check below tell a missing product
            ' from a found one.
            _DESCR_COMPL = ""
            _CodigoServico = ""

            SQL = "SELECT Produto, CB, Apelido, Descricao,"
            ' ISNULL turns a missing service code into 0, so the code read below is never an empty
            ' value from a null column.
            SQL += "NCM = (capitulo + item), CodigoServico = ISNULL(CodigoServico,0),"
            ' "1" reads the outbound account. Any other value reads ContaContabilEntradas under
            ' the same alias, so the reader can fetch ContaContabil by name either way.
            If _IND_OPER = "1" Then
                SQL += "ContaContabil"
            Else
                SQL += "ContaContabilEntradas as ContaContabil"
            End If
            SQL += " FROM Produtos WITH (NOLOCK)"
            SQL += " WHERE Produto = " & Funcoes.aspas(_COD_ITEM)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read = True Then
                _DESCR_COMPL = RS.Item("Descricao").ToString.Trim
                _COD_CTA = RS.Item("ContaContabil").ToString.Trim
                _CodigoServico = RS.Item("CodigoServico").ToString.Trim
                ' The service code is also kept on the instance, besides the local copy.
                Me.Cod_Servico = RS.Item("CodigoServico").ToString.Trim
                RetornaCFOP = True
            End If
            RS.Close()

            ' A missing product or blank description ends the call here. The CST, rate and account
            ' outputs then keep whatever the caller passed in.
            If _DESCR_COMPL.Trim.Length = 0 Then
                Return RetornaCFOP
            End If

            ' A text that is not a date is replaced by the current moment before it is formatted
            ' for SQL.
            If Not IsDate(DataReferencia) Then DataReferencia = Now()

            SQL = "EXEC PrTORROREXRecuperaImpostos2 "
            SQL += "@Tipo = 'F',"
            SQL += "@Produto = " & Funcoes.aspas(_COD_ITEM) & ","
            SQL += "@DataReferencia = " & Funcoes.SQLDate(DataReferencia, "S", "") & ","
            SQL += "@IndAtivProd = " & Funcoes.aspas(IndAtiv)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read = True Then

                ' Operation "0" uses the entry CST columns, and every other value uses the exit
                ' ones.
                _CST_PIS = IIf(_IND_OPER = "0", RS.Item("CSTPis").ToString.Trim, RS.Item("CSTPisSaida").ToString.Trim)

                ' Under "R", CST "03" takes its rate from the value column. Under "P", CST "03" is
                ' rewritten to "70" with rate "0.00". Under any other regime the rate is left
                ' untouched.
                If _CST_PIS = "03" Then

                    If RegimeTributario = "R" Then
                        ' Commas become dots because Val stops at a comma. "1,65" would read as 1,
                        ' but after the replacement it reads as 1.65, which Format then pads to
                        ' two decimals.
                        _ALIQ_PIS = Format(Val(RS.Item("LRealPISValor").ToString.Trim.Replace(",", ".")), "#0.00")
                    ElseIf RegimeTributario = "P" Then
                        _ALIQ_PIS = "0.00"
                        _CST_PIS = "70"
                    End If
                Else
                    ' Under "R" a nonzero single-phase rate wins over the exit rate. If both are
                    ' zero, _ALIQ_PIS keeps its incoming value.
                    If RegimeTributario = "R" Then
                        If Val(RS.Item("LRealPISMonofasico").ToString.Replace(",", ".")) <> 0 Then
                            _ALIQ_PIS = Format(Val(RS.Item("LRealPISMonofasico").ToString.Trim.Replace(",", ".")), "#0.00")
                        ElseIf Val(RS.Item("LRealPISAliqSaida").ToString.Replace(",", ".")) <> 0 Then
                            _ALIQ_PIS = Format(Val(RS.Item("LRealPISAliqSaida").ToString.Trim.Replace(",", ".")), "#0.00")
                        End If
                    ElseIf RegimeTributario = "P" Then
                        ' Under "P", entries always get CST "70" and, when either rate column is
                        ' nonzero, rate "0.00". Exits keep the exit CST and the raw column text,
                        ' which is not reformatted.
                        _CST_PIS = IIf(_IND_OPER = "0", "70", RS.Item("CSTPisSaida").ToString.Trim)
                        If Val(RS.Item("LPresPISMonofasico").ToString.Replace(",", ".")) <> 0 Then
                            _ALIQ_PIS = IIf(_IND_OPER = "0", "0.00", RS.Item("LPresPISMonofasico").ToString.Trim)
                        ElseIf Val(RS.Item("LPresPISAliq").ToString.Replace(",", ".")) <> 0 Then
                            _ALIQ_PIS = IIf(_IND_OPER = "0", "0.00", RS.Item("LPresPISAliq").ToString.Trim)
                        End If
                    End If
                End If
                ' An empty rate is stored as the text "0".
                If _ALIQ_PIS = "" Then _ALIQ_PIS = 0
                ' COFINS follows exactly the same branches as PIS, reading the COFINS columns.
                _CST_COFINS = IIf(_IND_OPER = "0", RS.Item("CSTCofins").ToString.Trim, RS.Item("CSTCofinsSaida").ToString.Trim)
                If _CST_COFINS = "03" Then
                    If RegimeTributario = "R" Then
                        _ALIQ_COFINS = Format(Val(RS.Item("LRealCOFINSValor").ToString.Trim.Replace(",", ".")), "#0.00")
                    ElseIf RegimeTributario = "P" Then
                        _ALIQ_COFINS = "0.00"
                        _CST_COFINS = "70"
                    End If
                Else
                    If RegimeTributario = "R" Then
                        If Val(RS.Item("LRealCOFINSMonofasico").ToString.Replace(",", ".")) <> 0 Then
                            _ALIQ_COFINS = Format(Val(RS.Item("LRealCOFINSMonofasico").ToString.Trim.Replace(",", ".")), "#0.00")
                        ElseIf Val(RS.Item("LRealCOFINSAliqSaida").ToString.Replace(",", ".")) <> 0 Then
                            _ALIQ_COFINS = Format(Val(RS.Item("LRealCOFINSAliqSaida").ToString.Trim.Replace(",", ".")), "#0.00")
                        End If
                    ElseIf RegimeTributario = "P" Then
                        _CST_COFINS = IIf(_IND_OPER = "0", "70", RS.Item("CSTCofinsSaida").ToString.Trim)
                        If Val(RS.Item("LPresCOFINSMonofasico").ToString.Replace(",", ".")) <> 0 Then
                            _ALIQ_COFINS = IIf(_IND_OPER = "0", "0.00", RS.Item("LPresCOFINSMonofasico").ToString.Trim)
                        ElseIf Val(RS.Item("LPresCOFINSAliq").ToString.Replace(",", ".")) <> 0 Then
                            _ALIQ_COFINS = IIf(_IND_OPER = "0", "0.00", RS.Item("LPresCOFINSAliq").ToString.Trim)
                        End If
                    End If

                End If

                ' An empty COFINS rate is likewise stored as "0".
                If _ALIQ_COFINS = "" Then _ALIQ_COFINS = 0

            End If
            ' If the procedure returns no row, all tax outputs stay as passed in, but the function
            ' still returns True.
            RS.Close()

        Catch e As OleDb.OleDbException
            RetornaCFOP = False
            MsgBox("Mensagem do Banco de Dados: " & e.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception
            RetornaCFOP = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try


        Return RetornaCFOP

    End Function

    ''' <summary>
    ''' Returns error messages, each ending in "|". An empty string means the grid passed. Rows
    ''' whose DESCR_COMPL is DBNull or Nothing are skipped in both passes.
    ''' </summary>
    Public Function ConsistenciasItensGeral(ByRef DataGridItens As DataGridView) As String

        Dim Retorn As String = ""

        If DataGridItens.Rows.Count = 0 Then
            Retorn += "Nenhum Item da Nota Informado|"
        Else

            ' The first pass blanks every cell whose trimmed text is "<DIGITE>" in any letter
            ' case, so the checks below treat these placeholders as missing values.
            For Linha As Integer = 0 To DataGridItens.Rows.Count - 1
                If Not IsDBNull(DataGridItens.Rows(Linha).Cells("DESCR_COMPL").Value) And Not DataGridItens.Rows(Linha).Cells("DESCR_COMPL").Value Is Nothing Then
                    For Coluna As Integer = 0 To DataGridItens.Columns.Count - 1
                        If Not DataGridItens.Rows(Linha).Cells(Coluna).Value Is Nothing Then
                            If DataGridItens.Rows(Linha).Cells(Coluna).Value.ToString.Trim.ToUpper = "<DIGITE>" Then
                                DataGridItens.Rows(Linha).Cells(Coluna).Value = ""
                            End If
                        End If
                    Next
                End If
            Next

            ' Checks run in order: code, PIS CST, COFINS CST, value. Only the first failing row is
            ' reported, numbered from one with two digits, so the third row appears as "03".
            For Linha As Integer = 0 To DataGridItens.Rows.Count - 1
                If Not IsDBNull(DataGridItens.Rows(Linha).Cells("DESCR_COMPL").Value) And Not DataGridItens.Rows(Linha).Cells("DESCR_COMPL").Value Is Nothing Then
                    If DataGridItens.Rows(Linha).Cells("COD_ITEM").Value.ToString.Trim.Length = 0 Then
                        Retorn += " Código do Produto no Item: " & Format(Linha + 1, "00") & " Não Informado|"
                        Exit For
                    ElseIf DataGridItens.Rows(Linha).Cells("CST_PIS").Value.ToString.Trim.Length = 0 Then
                        Retorn += "Tributação PIS do Item: " & Format(Linha + 1, "00") & " Não Informada|"
                        Exit For
                    ElseIf DataGridItens.Rows(Linha).Cells("CST_COFINS").Value.ToString.Trim.Length = 0 Then
                        Retorn += "Tributação COFINS do Item: " & Format(Linha + 1, "00") & " Não Informada|"
                        Exit For
                    ElseIf Val(DataGridItens.Rows(Linha).Cells("VL_ITEM").Value.ToString.Replace(",", ".")) = 0 Then
                        Retorn += "Valor Unitário do Item: " & Format(Linha + 1, "00") & " Não Informado|"
                        Exit For
                    End If
                End If
            Next

        End If

        Return Retorn

    End Function

    ''' <summary>
    ''' Each combo filler clears its combo before adding entries, so repeated calls never duplicate
    ''' items. Each entry starts with its code, then a hyphen.
    ''' </summary>
    Public Sub CriaTabelaIndicadorTipoOperacaoA100(ByRef combo As ComboBox)

        combo.Items.Clear()
        combo.Items.Add("0-Serviço Contratado pelo Estabelecimento")
        combo.Items.Add("1-Serviço Prestado pelo Estabelecimento")

    End Sub

    Public Sub CriaTabelaIndicadorEmitenteDocFiscalA100(ByRef combo As ComboBox)

        combo.Items.Clear()
        combo.Items.Add("0-Emissão Própria")
        combo.Items.Add("1-Emissão de Terceiros")

    End Sub

    ''' <summary>
    ''' Only "00" regular and "02" cancelled are offered as document situations.
    ''' </summary>
    Public Sub CriaTabelaCodigoSituacaoDocFiscalA100(ByRef combo As ComboBox)

        combo.Items.Clear()
        combo.Items.Add("00-Documento regular")
        combo.Items.Add("02-Documento Cancelado")

    End Sub

    Public Sub CriaTabelaIndicadorTipoPagamentoA100(ByRef combo As ComboBox)

        combo.Items.Clear()
        combo.Items.Add("0-À vista")
        combo.Items.Add("1-A prazo")
        combo.Items.Add("9-Sem pagamento")

    End Sub

    ''' <summary>
    ''' Fills table "Tabela" of the given dataset with the invoice headers for the instance's
    ''' CaixaEntrada, ANO and MES and the given operation. Fill adds rows to an existing "Tabela"
    ''' table. On failure the exception is rethrown with a prefix, so any call that returns gives
    ''' True.
    ''' </summary>
    Public Function MontaDataSet(ByVal TipoOperacao As String, ByVal BaseSPED As Boolean, ByRef dataset As DataSet)

        MontaDataSet = True

        Dim strtemp() As String
        Dim stringtemp As String
        Dim Contador As Integer

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT"
            SQL += " IND_OPER,"
            SQL += " IND_EMIT,"
            SQL += " COD_PART,"
            SQL += " p.RazaoSocial,"
            SQL += " p.cnpjcpf,"
            SQL += " p.IE,"
            SQL += " p.endereco,"
            SQL += " p.complemento,"
            SQL += " p.Nro,"
            SQL += " p.CEP,"
            SQL += " p.bairro,"
            SQL += " p.cidade,"
            SQL += " p.CodigoCidade,"
            SQL += " p.CodigoPais,"
            SQL += " [Cod. Servico] = Cod_Servico,"
            SQL += " COD_SIT,"
            SQL += " SER,"
            SQL += " SUB,"
            ' The number comes back converted to bigint, and its stored form is kept as
            ' NUM_DOC_EXCLUIR.
            SQL += " NUM_DOC = convert(bigint, NUM_DOC),"
            SQL += " NUM_DOC_EXCLUIR = NUM_DOC,"
            SQL += " DT_DOC,"
            SQL += " VL_DOC,"
            ' With BaseSPED the query reads A100, and PLU is the largest COD_ITEM among A170 rows
            ' matching the document's ten key columns. Otherwise it reads Buffer_A100, where the
            ' item fields sit on the header row with an A170_ prefix.
            If BaseSPED Then
                SQL += " PLU = ( SELECT MAX(COD_ITEM) FROM A170 b WHERE"
                SQL += "                a.Ano           = b.Ano"
                SQL += "            AND a.Mes           = b.Mes"
                SQL += "            AND a.CaixaEntrada  = b.CaixaEntrada"
                SQL += "            AND a.IND_OPER      = b.IND_OPER"
                SQL += "            AND a.IND_EMIT      = b.IND_EMIT"
                SQL += "            AND a.COD_PART      = b.COD_PART"
                SQL += "            AND a.COD_SIT       = b.COD_SIT"
                SQL += "            AND a.SER           = b.SER"
                SQL += "            AND a.SUB           = b.SUB"
                SQL += "            AND a.NUM_DOC       = b.NUM_DOC),"
                SQL += "             a.VL_BC_PIS,"
                SQL += "             a.VL_PIS,"
                SQL += "             a.VL_BC_COFINS,"
                SQL += "             a.VL_COFINS,"
                SQL += "             a.VL_PIS_RET,"
                SQL += "             a.VL_COFINS_RET,"
                SQL += "             a.VL_ISS,"
                SQL += "             a.VL_IRRF_RET,"
                SQL += "             a.VL_INSS_RET,"
                SQL += "             a.VL_CSLL_RET,"
                SQL += "             a.Aliq_ISS,"
                SQL += "             a.ISS_RET, "
                SQL += "             a.Usuario, "
                SQL += "             u.Nome as [Nome Usuario], "
                SQL += "             a.DataInclusao "
                SQL += " FROM A100 a WITH (NOLOCK)"
            Else
                SQL += " PLU = A170_COD_ITEM,"
                SQL += "       a.A170_VL_BC_PIS,"
                SQL += "       a.A170_VL_PIS,"
                SQL += "       a.A170_VL_BC_COFINS,"
                SQL += "       a.A170_VL_COFINS,"
                SQL += "       a.VL_PIS_RET,"
                SQL += "       a.VL_COFINS_RET,"
                SQL += "       a.VL_ISS,"
                SQL += "       a.VL_IRRF_RET,"
                SQL += "       a.VL_INSS_RET,"
                SQL += "       a.VL_CSLL_RET,"
                SQL += "       a.Aliq_ISS,"
                SQL += "       a.ISS_RET, "
                SQL += "       a.Usuario, "
                SQL += "       u.Nome as [Nome Usuario], "
                SQL += "       a.DataInclusao "

                SQL += " FROM Buffer_A100 a (nolock)"
            End If

            ' Left joins keep headers that have no participant or user, with those columns
            ' returned as null.
            SQL += " left join Participante p on (a.COD_PART = p.CnpjCPF)"
            SQL += " left join [branco].mygasger.dbo.TORROREXUsuariosAdmin u on (u.cpf=a.Usuario)"

            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(Me.CaixaEntrada)
            SQL += " AND ANO  = " & Funcoes.aspas(Me.ANO)
            SQL += " AND MES = " & Funcoes.aspas(Me.MES)
            SQL += " AND IND_OPER = " & Funcoes.aspas(TipoOperacao)

            ' The origin filter applies only when OrigemInformacao is set, and a null origin
            ' counts as 'D'.
            If OrigemInformacao.Length > 0 Then
                SQL += " AND ISNULL(OrigemInformacao,'D') = " & Funcoes.aspas(OrigemInformacao)
            End If

            ' A single number is compared numerically, so "0012" becomes 12. A comma list keeps
            ' only its nonzero values, so "5, x, 7" becomes IN (5,7). If no value is left, no
            ' number filter is added at all.
            If Not Me.NUM_DOC.Trim.Length = 0 Then
                strtemp = Me.NUM_DOC.Trim.Split(",")
                If strtemp.Count = 1 Then
                    SQL += " and a.NUM_DOC  = " & CStr(Val(Me.NUM_DOC.Trim))
                Else
                    stringtemp = ""
                    For Contador = 0 To strtemp.Count - 1
                        If Not Val(strtemp(Contador).Trim) = 0 Then
                            stringtemp += CStr(Val(strtemp(Contador).Trim)) & ","
                        End If
                    Next
                    If Not stringtemp.Trim.Length = 0 Then
                        ' The trailing comma left by the loop is removed before the IN list is
                        ' closed.
                        stringtemp = Mid(stringtemp, 1, Len(stringtemp) - 1)
                        SQL += " and a.NUM_DOC IN (" & stringtemp & ")"
                    End If
                End If
            End If

            SQL += " ORDER BY SER, NUM_DOC"

            cmd.CommandText = SQL

            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(dataset, "Tabela")

        Catch e As OleDb.OleDbException
            MontaDataSet = False

            Throw New Exception("Aviso do Banco de Dados: " & e.Message)

        Catch ex As Exception

            MontaDataSet = False
            Throw New Exception("Mensagem do Processamento: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns True and fills Produto and DescricaoProduto from the first buffered row of the
    ''' identified invoice whose product code is not empty. Ano, Mes, IND_OPER, COD_PART and NUM_DOC
    ''' are only read. Errors show a message box and return False.
    ''' </summary>
    Public Function VerificaItemNFServico(ByVal CaixaEntrada As String, ByRef Ano As String, ByRef Mes As String, ByRef IND_OPER As String, ByRef COD_PART As String, ByRef NUM_DOC As String, ByRef Produto As String, ByRef DescricaoProduto As String) As Boolean

        Dim Resultado As Boolean = False

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT 1,A170_COD_ITEM,A170_DESCR_COMPL FROM Buffer_A100 (NOLOCK)"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND Ano = " & Funcoes.aspas(Ano)
            SQL += " AND Mes = " & Funcoes.aspas(Mes)
            SQL += " AND IND_OPER = " & Funcoes.aspas(IND_OPER)
            SQL += " AND COD_PART = " & Funcoes.aspas(COD_PART)
            SQL += " AND NUM_DOC = " & Funcoes.aspas(NUM_DOC)
            SQL += " AND ISNULL(A170_COD_ITEM,'') <> ''"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            If RS.Read = True Then
                Produto = RS.Item("A170_COD_ITEM").ToString.Trim
                DescricaoProduto = RS.Item("A170_DESCR_COMPL").ToString.Trim
                Resultado = True
                RS.Close()
                ' Exit Try still runs the Finally block, so the connection is closed on this path
                ' too.
                Exit Try
            End If
            RS.Close()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return Resultado

    End Function

    ''' <summary>
    ''' Returns the service code of the participant with this CNPJ/CPF. The result is "" when the
    ''' participant is not found, the code is null, or an error occurs after its message box.
    ''' </summary>
    Public Function Cod_Servico_Participante(ByVal COD_PART As String) As String

        Dim Resultado As String = ""

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "select CodigoServico = isnull(CodigoServico, '') from Participante (nolock)"
            SQL += " WHERE CNPJCPF = " & Funcoes.aspas(COD_PART)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            If RS.Read = True Then
                Resultado = RS.Item("CodigoServico").ToString.Trim
            End If

            RS.Close()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return Resultado

    End Function

End Class
