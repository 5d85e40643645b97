' Runs the CIAP database queries and deletes through class-level connection objects (DB, cmd, SQL,
' RS, dtAdapter, DataSet) and class-level fields such as CaixaEntrada, NUM_DOC, SERIE and
' COD_PART. Each method opens DB if it is closed, builds SQL text with "?" placeholders, binds
' values in order through DefineParametros, runs the command, and copies the result into fields, a
' grid or its return value. DB is closed in Finally. Errors are shown in a message box and not
' rethrown, so callers only see the default return value. Because cmd, SQL and RS are shared, one
' call must finish before the next begins.
Imports System.Data.OleDb

Partial Public Class CIAP

    ''' <summary>
    ''' OLE DB binds "?" by position, not by name, so values must be passed in the order their
    ''' placeholders appear in SQL. Clearing first drops parameters left over from the previous
    ''' command.
    ''' </summary>
    Private Sub DefineParametros(ParamArray valores() As String)
        cmd.Parameters.Clear()
        For Each valor As String In valores
            ' A Nothing value is sent as an empty string instead.
            cmd.Parameters.AddWithValue("?", If(valor, String.Empty))
        Next
    End Sub

    ''' <summary>
    ''' Filters on the _Ano and _Mes arguments. CInt throws on an empty or non-numeric value, which ends
    ''' in the message box after the columns were already cleared.
    ''' </summary>
    Sub PopulaGridG125(ByRef dgv As DataGridView, _Mes As String, _Ano As String)

        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' COD_IND_BEM_ORD and the ORDER BY convert the code to int, so "10" sorts after "9"
            ' instead of after "1".
            SQL = "SELECT COD_IND_BEM, COD_IND_BEM_ORD = convert(int, COD_IND_BEM), DESCRICAO = rtrim(isnull(a.Descricao,'')),"
            SQL &= "DT_MOV, TIPO_MOV, VL_IMOB_ICMS_OP, VL_IMOB_ICMS_ST, VL_IMOB_ICMS_FRT, VL_IMOB_ICMS_DIF, NUM_PARC, VL_PARC_PASS"
            SQL &= " FROM G125 (nolock)"
            SQL &= " LEFT JOIN CadastroAtivoImobilizado (nolock) a "
            SQL &= " ON ( a.CodigoBem = G125.COD_IND_BEM "
            SQL &= " AND a.CaixaEntrada = G125.CaixaEntrada ) "
            SQL &= " WHERE G125.CaixaEntrada = ?"
            ' Year and month are concatenated as integers, not bound. For example, _Ano "2023"
            ' becomes 2023. Only CaixaEntrada goes through a placeholder.
            SQL &= " AND G125.ANO=" & CInt(_Ano)
            SQL &= " AND G125.MES=" & CInt(_Mes)
            SQL &= " ORDER BY convert(int, COD_IND_BEM)"

            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada)

            'os Adapters que gerencian as tabelas do DataSet precisam receber o comando SQL
            'que vai ser executado no banco de dados. Isso é feito preenchendo a propriedade .SelectCommand
            dtAdapter.SelectCommand = cmd

            ' A fresh DataSet on each call replaces whatever the grid was bound to before.
            DataSet = New DataSet
            ' Fill leaves the connection in the state it found it, which is open here, so it is
            ' closed explicitly afterwards.
            dtAdapter.Fill(DataSet, "Tabela")
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()

            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a header row is found. It then overwrites the document fields with
    ''' the stored values and, when NUM_ITEM is set, loads that item's code, quantity and unit.
    ''' </summary>
    Function PesquisaNFPorDados() As Boolean
        PesquisaNFPorDados = False

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = " SELECT DISTINCT "
            SQL &= " IND_EMIT,"
            SQL &= " COD_PART,"
            SQL &= " COD_MOD,"
            SQL &= " SER,"
            SQL &= " NUM_DOC,"
            SQL &= " DT_DOC, "
            SQL &= " DT_E_S, "
            SQL &= " CHV_NFE, "
            '--ICMS próprio
            SQL &= " ValorICMS_G125 = convert(decimal(12,2),C170_VL_ICMS),"
            '--ICMS-ST
            SQL &= " ValorICMS_ST_G125 =  convert(decimal(12,2),C170_VL_ICMS_ST),"
            '--ICMS do frete
            SQL &= " ValorFrete_G125 =  convert(decimal(12,2),C170_VL_FRT),"
            '--ICMS Diferencial de alíquotas
            SQL &= " DiferencialAliquotas_G125 = convert(decimal(12,2),0)"
            SQL &= " FROM  Buffer_C100 with (NOLOCK)"
            SQL &= " WHERE CaixaEntrada= ?"
            SQL &= " AND   NUM_DOC= ?"
            SQL &= " AND    SER = ?"
            SQL &= " AND    COD_PART = ?"
            ' SQL AND binds tighter than OR, so a row matches either on all four keys or on the
            ' access key alone. CaixaEntrada is repeated in the OR branch so the key match stays
            ' within the same CaixaEntrada.
            If CHV_NFE_CTE.Trim.Length > 0 Then
                SQL &= " OR (CHV_NFE = ? AND CaixaEntrada = ?)"
                cmd.CommandText = SQL
                ' Six values for six placeholders, with CaixaEntrada passed twice for the two
                ' branches.
                DefineParametros(CaixaEntrada, NUM_DOC, SERIE, COD_PART, CHV_NFE_CTE, CaixaEntrada)
            Else
                cmd.CommandText = SQL
                DefineParametros(CaixaEntrada, NUM_DOC, SERIE, COD_PART)
            End If

            RS = cmd.ExecuteReader
            cmd.Parameters.Clear()
            ' Only the first row is read. DISTINCT can still return several rows that differ in
            ' the C170 values, and with no ORDER BY the row taken is not fixed.
            If RS.Read Then
                PesquisaNFPorDados = True
                ' These assignments replace the search fields. When the match came through
                ' CHV_NFE, the item query below uses the NUM_DOC, SERIE and COD_PART of the row
                ' that was found.
                IND_EMIT = RS("IND_EMIT").ToString.Trim
                COD_PART = RS("COD_PART").ToString.Trim
                COD_MOD = RS("COD_MOD").ToString.Trim
                SERIE = RS("SER").ToString.Trim
                NUM_DOC = RS("NUM_DOC").ToString.Trim
                DT_DOC = RS("DT_DOC").ToString.Trim
                CHV_NFE_CTE = RS("CHV_NFE").ToString.Trim
                DT_E_S = RS("DT_E_S").ToString.Trim

                VL_IMOB_ICMS_OP = RS("ValorICMS_G125").ToString.Trim
                VL_IMOB_ICMS_ST = RS("ValorICMS_ST_G125").ToString.Trim
                VL_IMOB_ICMS_FRT = RS("ValorFrete_G125").ToString.Trim
                VL_IMOB_ICMS_DIF = RS("DiferencialAliquotas_G125").ToString.Trim

            End If
            RS.Close()

            ' The item lookup runs even when the header search found nothing, using the fields as
            ' they were.
            If Not NUM_ITEM.Trim.Length = 0 Then
                SQL = "SELECT C170_COD_ITEM,"
                SQL &= " C170_QTD,"
                SQL &= " C170_UNID = isnull(C170_UNID,'UN')"
                SQL &= " FROM  Buffer_C100 with (NOLOCK)"
                SQL &= " WHERE CaixaEntrada= ?"
                SQL &= " AND   NUM_DOC= ?"
                SQL &= " AND    SER = ?"
                SQL &= " AND    COD_PART = ?"
                ' NUM_ITEM is concatenated as an integer: "3" gives 3. A non-numeric value throws
                ' into the generic Catch, and by then the return value may already be True.
                SQL &= " AND  C170_NUM_ITEM = " & CInt(NUM_ITEM)

                cmd.CommandText = SQL
                DefineParametros(CaixaEntrada, NUM_DOC, SERIE, COD_PART)
                RS = cmd.ExecuteReader
                cmd.Parameters.Clear()

                ' When no item row exists, COD_ITEM, QTDE and UNID keep their previous values.
                If RS.Read Then
                    COD_ITEM = RS("C170_COD_ITEM").ToString.Trim
                    QTDE = RS("C170_QTD").ToString.Trim
                    UNID = RS("C170_UNID").ToString.Trim
                End If

            End If

            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' The item reader is never closed inside Try, so it is closed here.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the next asset code as a string: the numeric maximum of CodigoBem for this
    ''' CaixaEntrada plus one, or "1" when there are none. On error it returns "".
    ''' </summary>
    Function SelectUltimoCodigoBem() As String

        ' This local RS hides the class-level reader, so other methods' readers are not touched.
        Dim RS As OleDbDataReader

        SelectUltimoCodigoBem = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT CodigoBem = Max(convert(int,CodigoBem)) from Buffer_Bem with (nolock)"
            SQL &= " WHERE CaixaEntrada = ?"

            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada)
            RS = cmd.ExecuteReader
            cmd.Parameters.Clear()
            ' MAX over no rows still returns one row holding NULL, and NULL's ToString is empty,
            ' which leads to the "1" branch.
            If RS.Read() Then SelectUltimoCodigoBem = RS("CodigoBem").ToString.Trim
            RS.Close()

            If SelectUltimoCodigoBem.Trim.Length = 0 Then
                SelectUltimoCodigoBem = 1
            Else
                ' Adding an Integer to a String converts the text to a number, so "41" becomes
                ' "42".
                SelectUltimoCodigoBem += 1
            End If
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads VigenciaInicioCIAP and VigenciaFimCIAP for the current CaixaEntrada. When the lookup
    ''' fails, both fields keep their previous values.
    ''' </summary>
    Public Sub VerificaVigencia()
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select VigenciaInicioCIAP, VigenciaFimCIAP from RFDCaixaEntrada (nolock)"
            SQL &= " where Identificacao = ?"

            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada)
            RS = cmd.ExecuteReader
            cmd.Parameters.Clear()
            ' A missing row is turned into an exception so it reaches the same message box as
            ' other errors.
            If Not RS.Read() Then Throw New Exception("Registro Não Encontrado")

            VigenciaInicioCIAP = RS("VigenciaInicioCIAP").ToString.Trim
            VigenciaFimCIAP = RS("VigenciaFimCIAP").ToString.Trim

            RS.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Sub inside Catch still runs Finally, so the connection is closed.
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns a one-line description of the first matching asset whose last movement type is not
    ''' BA, AT, PE or OT, or "" when there is none. CodigoItem is bound to the NUM_DOC placeholder
    ''' and Chave to CHV_NFE_CTE.
    ''' </summary>
    Function VerificaBemUsoCIAP(CodigoItem As String, Chave As String) As String

        VerificaBemUsoCIAP = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' STR(x, n) right-aligns a number in n characters, and REPLACE turns the padding
            ' spaces into zeros: NUM_DOC 123 gives "0000000123" and Tipo 5 gives "05". CONCAT
            ' treats NULL parts as empty.
            SQL = "SELECT BEM = (CONCAT(REPLACE(STR(NUM_DOC, 10), SPACE(1), '0'), ' - ', CHV_NFE_CTE, ' - ', REPLACE(STR(COD_ITEM, 10), SPACE(1), '0'), ' - ', REPLACE(STR(CodigoBem, 10), SPACE(1), '0'),' - ',REPLACE(STR(Tipo, 2), SPACE(1), '0'),' - ', FORMAT(DataImobilizacaoBem,'d','pt-br'), ' - ', Descricao)) "
            SQL &= "from Buffer_Bem with (nolock)"
            SQL &= " WHERE CaixaEntrada= ?"
            SQL &= " AND NUM_DOC = ?"
            SQL &= " AND CHV_NFE_CTE = ?"
            SQL &= " AND Ultimo_TIPO_MOV not in ('BA','AT','PE','OT') "

            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada, CodigoItem, Chave)
            RS = cmd.ExecuteReader
            cmd.Parameters.Clear()

            If RS.Read() Then VerificaBemUsoCIAP = RS("BEM").ToString.Trim
            RS.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the G125, G126, G130 and G140 rows of one asset in this CaixaEntrada whose period is
    ''' later than ANO/MES. It returns True only when no exception occurs.
    ''' </summary>
    Function ExcluirRegistrosBaixa() As Boolean

        ExcluirRegistrosBaixa = False

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE G125"
            SQL &= " WHERE CaixaEntrada = ?"
            ' The left side builds YYYYMM with a zero-padded month, and SQL Server converts it to
            ' int to compare with the right side. So MES must carry two digits: "2023" & "05"
            ' gives 202305.
            SQL &= " and convert(varchar(4),ANO) + right('00'+convert(varchar(2),MES),2) > " & CInt(ANO & MES)
            SQL &= " AND COD_IND_BEM = ?"
            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada, COD_IND_BEM)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            ' Each delete is a separate command with no transaction. If a later one fails, the
            ' rows already deleted from earlier tables stay deleted and the function returns
            ' False.
            SQL = "DELETE G126"
            SQL &= " WHERE CaixaEntrada = ?"
            SQL &= " and convert(varchar(4),ANO) + right('00'+convert(varchar(2),MES),2) > " & CInt(ANO & MES)
            SQL &= " AND COD_IND_BEM = ?"
            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada, COD_IND_BEM)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            SQL = "DELETE G130"
            SQL &= " WHERE CaixaEntrada = ?"
            SQL &= " and convert(varchar(4),ANO) + right('00'+convert(varchar(2),MES),2) > " & CInt(ANO & MES)
            SQL &= " AND COD_IND_BEM = ?"
            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada, COD_IND_BEM)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            SQL = "DELETE G140"
            SQL &= " WHERE CaixaEntrada = ?"
            SQL &= " and convert(varchar(4),ANO) + right('00'+convert(varchar(2),MES),2) > " & CInt(ANO & MES)
            SQL &= " AND COD_IND_BEM = ?"
            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada, COD_IND_BEM)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Function skips the final assignment, so the result stays False, though Finally
            ' still runs.
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ExcluirRegistrosBaixa = True
    End Function

    ''' <summary>
    ''' Returns the earliest period not closed in CIAP as "01-M-YYYY", for example Mes 3 and Ano
    ''' 2024 give "01-3-2024" with no month padding. It returns "N" when every period is closed and
    ''' "" on error.
    ''' </summary>
    Function RetornaPrimeiraCompetenciaAberta() As String

        RetornaPrimeiraCompetenciaAberta = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select top 1 Data = CONCAT('01-',Mes,'-',ANO) "
            SQL &= " from RFDGadGetCompetencia with (nolock)"
            SQL &= " where CaixaEntrada = ?"
            ' A NULL statusciap counts as 'A', so periods with no status are treated as open. Zero
            ' year or month rows are skipped.
            SQL &= " and isnull(statusciap,'A') <> 'F' and Ano <> 0 and Mes <> 0 "
            ' Numeric ordering by Ano and then Mes makes top 1 the oldest open period.
            SQL &= " order by Ano asc, Mes asc"
            cmd.CommandText = SQL
            DefineParametros(CaixaEntrada)
            RS = cmd.ExecuteReader
            cmd.Parameters.Clear()
            If Not RS.Read() Then
                RetornaPrimeiraCompetenciaAberta = "N"
            Else
                RetornaPrimeiraCompetenciaAberta = RS("Data").ToString.Trim
            End If
            RS.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
End Class
