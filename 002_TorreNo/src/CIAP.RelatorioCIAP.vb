' Checks CIAP asset records in the database and builds the data set for the CIAP report. The check
' methods share the class's DB connection, cmd command, SQL text and RS reader. Each opens DB when
' it is closed and closes it in Finally, so a connection the caller had open is closed after every
' call. Every query uses positional ? markers, filled through AdicionaParametro in the order the
' markers appear. RelatorioCIAP instead uses its own connection and runs one batch that stages
' assets in temp tables, computes the monthly credit, adds details to the rows and returns them in
' table Tabela.
Imports System.IO.StreamReader
Imports System.Drawing.Color
Imports TORROREXFuncoes.TORROREXMonitorFuncoes

Partial Public Class CIAP
    ''' <summary>
    ''' Returns True when G125 holds at least one row for the current CaixaEntrada and the given
    ''' asset code. Errors are shown in a message box and not rethrown. A failure while opening DB
    ''' returns the default False, but an error after the result is preset returns True.
    ''' </summary>
    Public Function VerificaUsoG125(ByVal CodBem As Integer) As Boolean
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            VerificaUsoG125 = True
            SQL = "SELECT count(*) FROM G125 (nolock)"
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND COD_IND_BEM = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(cmd, CaixaEntrada)
            AdicionaParametro(cmd, CodBem.ToString())
            If cmd.ExecuteScalar > 0 Then
                VerificaUsoG125 = True
            Else
                VerificaUsoG125 = False
            End If
            ' Exit Function still runs Finally, which clears the parameters and closes DB.
            Exit Function
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' OleDb binds ? markers by position, not by name, so callers must add values in the same order
    ''' as the markers. A Nothing value is sent as an empty string, so that column is compared with
    ''' '' rather than with NULL.
    ''' </summary>
    Private Sub AdicionaParametro(ByVal Comando As OleDb.OleDbCommand, ByVal Valor As String)
        Comando.Parameters.AddWithValue("?", If(Valor, String.Empty))
    End Sub
    ''' <summary>
    ''' Returns True when the item cannot be linked, with Mensagem saying why. False means the item
    ''' exists on the note and no other asset already uses it. When the item is found, its number,
    ''' quantity and unit are copied into NUM_ITEM, QTDE and UNID.
    ''' </summary>
    Public Function VerificaCodItemG130(ByRef Mensagem As String) As Boolean
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            VerificaCodItemG130 = False
            SQL = "SELECT C170_NUM_ITEM,"
            SQL += " C170_QTD,"
            ' The R200 inventory unit is used when it is not NULL; otherwise the item's own C170
            ' unit is used.
            SQL += " C170_UNID = isnull(R200_UNID_INV,C170_UNID)"
            SQL += " FROM Buffer_C100 (nolock)"
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND IND_EMIT=?"
            SQL += " AND COD_PART=?"
            SQL += " AND COD_MOD=?"
            SQL += " AND SER=?"
            SQL += " AND NUM_DOC=?"
            SQL += " AND CHV_NFE=?"
            SQL += " AND C170_COD_ITEM=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(cmd, CaixaEntrada)
            AdicionaParametro(cmd, IND_EMIT)
            AdicionaParametro(cmd, COD_PART)
            AdicionaParametro(cmd, COD_MOD)
            AdicionaParametro(cmd, SERIE)
            AdicionaParametro(cmd, NUM_DOC)
            AdicionaParametro(cmd, CHV_NFE_CTE)
            AdicionaParametro(cmd, COD_ITEM)
            RS = cmd.ExecuteReader
            ' Only the first matching row is read, so any other rows with the same item code are
            ' ignored.
            If RS.Read() Then
                VerificaCodItemG130 = False
                NUM_ITEM = RS("C170_NUM_ITEM").ToString
                QTDE = RS("C170_QTD").ToString.Trim
                UNID = RS("C170_UNID").ToString.Trim
            Else
                VerificaCodItemG130 = True
                Mensagem = "Produto Selecionado não existente na Nota "
            End If
            RS.Close()

            ' This check runs even when the item was missing; if it finds a match, its message
            ' replaces the first one.
            SQL = "SELECT count(*) FROM G130 (nolock)"
            SQL += " WHERE CaixaEntrada = ?"
            ' Rows of the current COD_IND_BEM are excluded, so saving the same asset again does
            ' not count as a duplicate.
            SQL += " AND COD_IND_BEM <> ?"
            SQL += " AND TIPO_MOV=?"
            SQL += " AND IND_EMIT=?"
            SQL += " AND COD_PART=?"
            SQL += " AND COD_MOD=?"
            SQL += " AND SERIE=?"
            SQL += " AND NUM_DOC=?"
            SQL += " AND CHV_NFE_CTE=?"
            SQL += " AND COD_ITEM=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(cmd, CaixaEntrada)
            AdicionaParametro(cmd, COD_IND_BEM)
            AdicionaParametro(cmd, TIPO_MOV)
            AdicionaParametro(cmd, IND_EMIT)
            AdicionaParametro(cmd, COD_PART)
            AdicionaParametro(cmd, COD_MOD)
            AdicionaParametro(cmd, SERIE)
            AdicionaParametro(cmd, NUM_DOC)
            AdicionaParametro(cmd, CHV_NFE_CTE)
            AdicionaParametro(cmd, COD_ITEM)
            If cmd.ExecuteScalar > 0 Then
                VerificaCodItemG130 = True
                Mensagem = "Produto ja existe Cadastrado em Outro Código de Bem!"
            End If
            Exit Function
        Catch ex As OleDb.OleDbException
            ' Errors return True, put the error text in Mensagem and also show a message box.
            VerificaCodItemG130 = True
            Mensagem = "Erro No Banco de Dados: " + ex.Message
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            VerificaCodItemG130 = True
            Mensagem = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the account code exists in PlanoContasReferencial. A missing code or any
    ''' error returns False, and an error also shows a message box.
    ''' </summary>
    Public Function PesquisaContaContabil(ByVal COD_CTA As String) As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT * FROM PlanoContasReferencial (nolock)"
            SQL += " WHERE CodigoConta=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(cmd, COD_CTA)
            RS = cmd.ExecuteReader
            If RS.Read Then
                Retorno = True
            End If
            RS.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Fills DataSet table Tabela with one row per G125 installment of each asset that moved in the
    ''' current ANO/MES, along with its monthly credit value. Errors are rethrown as a plain
    ''' Exception whose message starts with the database error prefix.
    ''' </summary>
    Public Sub RelatorioCIAP(ByRef DataSet As System.Data.DataSet)
        ' This local connection and command shadow the class's cmd and SQL. They keep the temp
        ' tables #u and #t on one session for the whole batch.
        Dim Conn As New OleDb.OleDbConnection
        Dim da As New OleDb.OleDbDataAdapter
        Dim cmd As New OleDb.OleDbCommand
        Dim SQLA As String = ""
        Dim SQLB As String = ""
        Dim SQLC As String = ""
        Dim SQLD As String = ""
        Dim SQLE As String = ""
        Dim SQLF As String = ""
        Dim SQLG As String = ""
        Dim SQLH As String = ""
        Dim SQL As String = ""
        cmd.Connection = Conn
        Try
            Conn.ConnectionString = ConnectionStringSPED
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            ' The assets with a G130 movement in this period, except type IM, form the set that
            ' the report covers.
            SQLA = "SELECT DISTINCT COD_IND_BEM" + Space(1)
            SQLA += "INTO #u" + Space(1)
            SQLA += "FROM G130" + Space(1)
            SQLA += "WHERE CaixaEntrada = ?" + Space(1)
            SQLA += "AND Ano = ?" + Space(1)
            SQLA += "AND Mes = ?" + Space(1)
            SQLA += "AND TIPO_MOV <> 'IM'" + Space(1)
            SQLA += "ORDER BY COD_IND_BEM" + Space(1)

            SQLB = "CREATE TABLE #t (" + Space(1)
            SQLB += "COD_IND_BEM varchar(60) NULL," + Space(1)
            SQLB += "ANO char(4) NULL," + Space(1)
            SQLB += "MES char(2) NULL," + Space(1)
            SQLB += "Contribuinte varchar(100) NULL," + Space(1)
            SQLB += "DESCR_ITEM varchar(60) NULL," + Space(1)
            SQLB += "COD_PART varchar(100) NULL," + Space(1)
            SQLB += "NUM_DOC varchar(10) NULL," + Space(1)
            SQLB += "NroLRE tinyint NULL," + Space(1)
            SQLB += "FolhaLRE tinyint NULL," + Space(1)
            SQLB += "NUM_DA Char(20) NULL," + Space(1)
            SQLB += "DT_DOC smalldatetime NULL," + Space(1)
            SQLB += "VL_ICMS decimal(12,2) NULL," + Space(1)
            SQLB += "TIPO_MOV char(2) NULL," + Space(1)
            SQLB += "DT_MOV smalldatetime NULL," + Space(1)
            SQLB += "NUM_PARC smallint NULL," + Space(1)
            SQLB += "FATOR decimal(5,4) NULL," + Space(1)
            SQLB += "VALOR decimal(12,5) NULL" + Space(1)
            SQLB += ")" + Space(1)

            ' Adds one row per G125 installment of each selected asset. Example: OP 3000, ST 1000,
            ' FRT 500 and DIF 300 give VL_ICMS 3300 (OP + DIF) and VALOR 4800.
            SQLC = "INSERT #t ( COD_IND_BEM, ANO, MES, NUM_PARC, VL_ICMS, TIPO_MOV, DT_MOV, VALOR, FATOR )" + Space(1)
            SQLC += "SELECT" + Space(1)
            SQLC += "a.COD_IND_BEM," + Space(1)
            SQLC += "a.ANO," + Space(1)
            SQLC += "a.MES," + Space(1)
            SQLC += "a.NUM_PARC," + Space(1)
            SQLC += "VL_ICMS = a.VL_IMOB_ICMS_OP + a.VL_IMOB_ICMS_DIF," + Space(1)
            SQLC += "TIPO_MOV," + Space(1)
            SQLC += "DT_MOV," + Space(1)
            SQLC += "VALOR = (a.VL_IMOB_ICMS_OP + a.VL_IMOB_ICMS_ST + a.VL_IMOB_ICMS_FRT + a.VL_IMOB_ICMS_DIF), " + Space(1)
            SQLC += "FATOR" + Chr(9) + "= '0'"
            SQLC += "FROM G125 a" + Space(1)
            SQLC += "WHERE a.CaixaEntrada = ?" + Space(1)
            SQLC += "AND a.COD_IND_BEM IN (SELECT COD_IND_BEM FROM #u)" + Space(1)
            SQLC += "ORDER BY a.COD_IND_BEM, a.NUM_PARC" + Space(1)

            SQLD = "UPDATE #t SET" + Space(1)
            ' This is the month's share of taxed and export output, in percent, spread over 48
            ' installments. Example: VL_TRIB_EXP 60000 and VL_TOTAL 100000 give 60 / 48 = 1.25.
            ' The two > 0 filters keep the division off zero, and rows with no match keep FATOR 0.
            SQLD += "FATOR = (ISNULL(VL_TRIB_EXP,0) / ISNULL(VL_TOTAL,0) * 100) / 48" + Space(1)
            ' Each installment row takes the factor of its own Ano and Mes, not the factor of the
            ' report period.
            SQLD += "FROM G110 g" + Space(1)
            SQLD += "WHERE CaixaEntrada = ?" + Space(1)
            SQLD += "AND g.Ano=#t.Ano" + Space(1)
            SQLD += "AND g.Mes=#t.Mes" + Space(1)
            SQLD += "AND ISNULL(g.VL_TRIB_EXP,0) > 0" + Space(1)
            SQLD += "AND ISNULL(g.VL_TOTAL,0) > 0" + Space(1)

            SQLE = "UPDATE #t SET" + Space(1)
            ' Dividing by 100 undoes the percent scale of FATOR, so VALOR 4800 with FATOR 1.25
            ' gives 60. A row left at FATOR 0 (no G110 share of taxed output that month) credits 0.
            SQLE += "VALOR = VALOR * FATOR / 100" + Space(1)

            ' Copies document fields onto every installment row of the asset, taken from its G130
            ' movement in the report period.
            SQLF = "UPDATE #t SET" + Space(1)
            SQLF += "NUM_DOC = g.NUM_DOC," + Space(1)
            SQLF += "NroLRE" + Chr(9) + "= ISNULL(g.NroLRE,'')," + Space(1)
            SQLF += "FolhaLRE = ISNULL(g.FolhaLRE,'')," + Space(1)
            SQLF += "COD_PART = g.COD_PART," + Space(1)
            SQLF += "DT_DOC = g.DT_DOC" + Space(1)
            SQLF += "FROM G130 g" + Space(1)
            SQLF += "WHERE #t.COD_IND_BEM=g.COD_IND_BEM" + Space(1)
            SQLF += "AND g.Ano = ?" + Space(1)
            SQLF += "AND g.Mes = ?" + Space(1)
            SQLF += "AND g.CaixaEntrada = ?" + Space(1)

            ' Runs after SQLF, while COD_PART still holds the participant's document number to
            ' match cnpjcpf. Afterwards a matched row reads "code - company name", and codes with
            ' no Participante match keep the bare code.
            SQLG = "UPDATE #t SET" + Space(1)
            SQLG += "COD_PART = COD_PART + ' - ' + p.RazaoSocial" + Space(1)
            SQLG += "FROM Participante p" + Space(1)
            SQLG += "WHERE #t.COD_PART=p.cnpjcpf" + Space(1)

            ' Descriptions are looked up per CaixaEntrada, and assets missing from
            ' CadastroAtivoImobilizado keep a NULL DESCR_ITEM.
            SQLH = "UPDATE #t SET" + Space(1)
            SQLH += "DESCR_ITEM = c.Descricao" + Space(1)
            SQLH += "FROM CadastroAtivoImobilizado c" + Space(1)
            SQLH += "WHERE #t.COD_IND_BEM=c.CodigoBem" + Space(1)
            SQLH += "AND c.CaixaEntrada = ?" + Space(1)

            SQL += "SELECT" + Space(1)
            ' Left-pads the code to three characters, so '7' gives '007' and '45' gives '045'.
            SQL += "COD_IND_BEM = RIGHT('000' + COD_IND_BEM,3)," + Space(1)
            SQL += "ANO," + Space(1)
            SQL += "MES," + Space(1)
            SQL += "Contribuinte," + Space(1)
            SQL += "DESCR_ITEM," + Space(1)
            SQL += "COD_PART," + Space(1)
            SQL += "NUM_DOC," + Space(1)
            SQL += "NroLRE," + Space(1)
            SQL += "FolhaLRE," + Space(1)
            SQL += "DT_DOC," + Space(1)
            SQL += "VL_ICMS," + Space(1)
            SQL += "TIPO_MOV," + Space(1)
            SQL += "DT_MOV," + Space(1)
            SQL += "NUM_PARC," + Space(1)
            ' A NULL FATOR or VALOR is reported as 0.
            SQL += "FATOR=ISNULL(FATOR,0)," + Space(1)
            SQL += "VALOR=ISNULL(VALOR,0)" + Space(1)
            ' Within each asset, TIPO_MOV is sorted descending, then rows go by year and month.
            SQL += "FROM #t ORDER BY COD_IND_BEM, TIPO_MOV desc, Ano, Mes" + Space(1)

            ' All nine statements run as one batch in this order. Each step reads what earlier
            ' steps wrote to #u and #t, and only the final SELECT returns rows.
            cmd.CommandText = SQLA + SQLB + SQLC + SQLD + SQLE + SQLF + SQLG + SQLH + SQL
            ' The nine values follow marker order: CaixaEntrada, ANO and MES for SQLA;
            ' CaixaEntrada for SQLC and for SQLD; ANO, MES and CaixaEntrada for SQLF; CaixaEntrada
            ' for SQLH.
            AdicionaParametro(cmd, CaixaEntrada)
            AdicionaParametro(cmd, ANO)
            AdicionaParametro(cmd, MES)
            AdicionaParametro(cmd, CaixaEntrada)
            AdicionaParametro(cmd, CaixaEntrada)
            AdicionaParametro(cmd, ANO)
            AdicionaParametro(cmd, MES)
            AdicionaParametro(cmd, CaixaEntrada)
            AdicionaParametro(cmd, CaixaEntrada)
            da.SelectCommand = cmd
            ' Conn is already open, so Fill leaves it open and loads the final result set into
            ' table Tabela.
            da.Fill(DataSet, "Tabela")
            Exit Sub
        Catch e As OleDb.OleDbException
            ' The original exception type is lost, and callers see only a generic Exception
            ' carrying the message.
            Throw New Exception("Erro No Banco de Dados: " + e.Message)
        Catch e2 As Exception
            Throw New Exception("Erro No Banco de Dados: " + e2.Message)
        Finally
            ' Closing the connection ends the session that owned #u and #t.
            If Conn.State = ConnectionState.Open Then Conn.Close()
        End Try
    End Sub

End Class
