' Rebuilds monthly revenue for a tax period and fetches computed tax rows, all on the shared DB
' connection and cmd command. RecuperaDataInclusao reads an active inbox record to set a date
' picker. RecuperaFaturamentoAnteriores runs one batch over the buffer tables, then deletes and
' re-inserts one TORROREXFaturamentoSN row per month. CalculaImposto can first run a stored
' procedure chosen by year, then fills the caller's dataset from TORROREXImpostoSN. Each method
' opens the connection if it is closed and closes it in Finally, so calls can come in any order,
' but never from two threads at once.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Partial Public Class CalculoSimplesNacional
    ''' <summary>
    ''' Reader shared by the methods of this class; each method closes it before running another
    ''' command on the same cmd and connection.
    ''' </summary>
    Dim RS As OleDb.OleDbDataReader
    ''' <summary>
    ''' Sets dtp from the DataInclusao column of the first active ('A') row whose Identificacao
    ''' equals CaixaEntrada, using ConnectionStringDB2 rather than ConnectionStringDB. Returns True
    ''' only when such a row exists; on no row, or on any exception, the picker is left unchanged
    ''' and it returns False.
    ''' </summary>
    Function RecuperaDataInclusao(ByRef dtp As DateTimePicker, ByVal CaixaEntrada As String) As Boolean
        RecuperaDataInclusao = False
        DB.ConnectionString = ConnectionStringDB2
        cmd.Connection = DB
        Try
            ' The connection may already be open from an earlier call, so it is opened only when
            ' closed.
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " Select *"
            SQL += " from TORROREXCaixaEntrada"
            SQL += " Where Identificacao = ?"
            SQL += " And Status = 'A'"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", CaixaEntrada)
            RS = cmd.ExecuteReader
            ' Only the first matching row is used; any further rows are ignored.
            If RS.Read Then
                dtp.Value = Format(CDate(RS("DataInclusao").ToString), "MM/yyyy")
                RecuperaDataInclusao = True
            End If
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDb.OleDbException
            ' OleDb errors get a database-specific prefix; every other exception shows its bare
            ' message. Both leave the result False.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' Totals revenue per month for the period from five buffer tables. It writes one row per month
    ''' to TORROREXFaturamentoSN and returns True on success. Errors are shown in a message box and
    ''' return False.
    ''' </summary>
    Function RecuperaFaturamentoAnteriores(ByRef dtg As DataGridView, ByVal CaixaEntrada As String, _
                                           ByVal PeriodoDe As String, ByVal PeriodoAte As String, ByVal Consolidado As Boolean) As Boolean
        ' False stays the result unless every step, including every per-month delete and insert,
        ' completes.
        RecuperaFaturamentoAnteriores = False
        Dim dsFaturamento As New DataSet
        Try
            DB.ConnectionString = ConnectionStringDB
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim param As String = ""
            Dim Identificacoes As New System.Collections.Generic.List(Of String)
            cmd.Parameters.Clear()
            ' In consolidated mode every inbox whose Identificacao shares the first eight
            ' characters of CaixaEntrada is included, and each one adds one "?," to the
            ' placeholder list. If none match, param stays empty and Mid with length -1 throws,
            ' which ends in the error message and False.
            If Consolidado Then
                SQL = " SELECT Identificacao "
                SQL += " FROM rfdcaixaentrada "
                SQL += " WHERE LEFT(Identificacao,8) = ?"
                cmd.CommandText = SQL
                cmd.Parameters.AddWithValue("?", Mid(CaixaEntrada, 1, 8))
                RS = cmd.ExecuteReader
                While RS.Read
                    param += "?,"
                    Identificacoes.Add(RS("Identificacao").ToString.Trim)
                End While
                RS.Close()
            Else
                ' Without consolidation the list holds just CaixaEntrada, so param is "?,".
                param += "?,"
                Identificacoes.Add(CaixaEntrada)
            End If
            cmd.Parameters.Clear()
            ' #CFOP is a session temporary table built in its own command. The connection stays
            ' open until Da.Fill, so the later batch on the same session can still see it.
            SQL = "  Create Table #CFOP("
            SQL += " CFOP char(4))"
            SQL += " Insert #CFOP (CFOP)"
            SQL += " Values	('5101'),('5102'),('5105'),('5106'),('5109'),('5114'),('5401'),('5405'),('5922'),"
            SQL += " 		('6101'),('6102'),('6105'),('6106'),('6108'),('6109'),('6114'),('6401'),('6403'),('6404'),('6922'),"
            SQL += " 		('7101'),('7102'),('7105'),('7106'),('7127'),"
            SQL += "        ('1201'),('1202'),('1203'),('1204'),('1410'),('1411'),('1660'),('1661'),('1662'),"
            SQL += "		('2201'),('2202'),('2410'),('2411'),('2660'),('2661'),('2662')"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ' #t gathers per-month partial sums from each source. The final SELECT merges them, so
            ' a month that appears in several sources becomes one row.
            SQL = " Create Table #t(Ano				char(4),"
            SQL += " 				Mes				    char(2),"
            SQL += " 				Vl_Receita		    Decimal(12,2),"
            SQL += " 				Vl_Servico		    Decimal(12,2),"
            SQL += " 				Vl_Faturamento	    Decimal(12,2))"
            SQL += " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico ,Vl_Faturamento)"
            SQL += " Select	Ano =	Year(ISNULL(DT_E_S,DT_DOC)),"
            SQL += " 		Mes =	Month(ISNULL(DT_E_S,DT_DOC)),"
            SQL += " 		VL_Receita = SUM(isnull(C170_VL_ITEM,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0) + isnull(C170_ValorII,0) - isnull(C170_VL_DESC,0) - isnull(C170_VL_ICMS_ST,0) - isnull(C170_VL_IPI,0)),"
            SQL += " 		Vl_Servico = 0,"
            SQL += " 		Vl_Faturamento = 0"
            SQL += " From Buffer_C100 (NOLOCK)"
            ' The trailing comma is cut from param: with three inboxes "?,?,?," becomes "?,?,?".
            SQL += " Where  CaixaEntrada in (" + Mid(param, 1, Len(param) - 1) + ")"
            SQL += " 	    and	COD_SIT in ('00','01','06','07','08')"
            SQL += " 	    and C170_CFOP in (Select CFOP from #CFOP)"
            SQL += " 		and IND_OPER = '1' "
            SQL += " 	    and ISNULL(DT_E_S,DT_DOC) Between " + Funcoes.SQLDate(PeriodoDe, "S", "SmallDateTime") + " and " + Funcoes.SQLDate(PeriodoAte, "S", "SmallDateTime")
            SQL += " Group By Month(ISNULL(DT_E_S,DT_DOC)),Year(ISNULL(DT_E_S,DT_DOC))"
            SQL += " Order By Year(ISNULL(DT_E_S,DT_DOC)),Month(ISNULL(DT_E_S,DT_DOC))"
            ' Same query as the one above but for IND_OPER '0', multiplied by -1 so those values
            ' are subtracted from the month's revenue.
            SQL += " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico ,Vl_Faturamento)"
            SQL += " Select	Ano =	Year(ISNULL(DT_E_S,DT_DOC)),"
            SQL += " 		Mes =	Month(ISNULL(DT_E_S,DT_DOC)),"
            SQL += " 		VL_Receita = SUM(isnull(C170_VL_ITEM,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0) + isnull(C170_ValorII,0) - isnull(C170_VL_DESC,0) - isnull(C170_VL_ICMS_ST,0) - isnull(C170_VL_IPI,0)) * - 1 ,"
            SQL += " 		Vl_Servico = 0,"
            SQL += " 		Vl_Faturamento = 0"
            SQL += " From Buffer_C100 (NOLOCK)"
            SQL += " Where  CaixaEntrada in (" + Mid(param, 1, Len(param) - 1) + ")"
            SQL += " 	    and	COD_SIT in ('00','01','06','07','08')"
            SQL += " 	    and C170_CFOP in (Select CFOP from #CFOP)"
            SQL += " 		and IND_OPER = '0' "
            SQL += " 	    and ISNULL(DT_E_S,DT_DOC) Between " + Funcoes.SQLDate(PeriodoDe, "S", "SmallDateTime") + " and " + Funcoes.SQLDate(PeriodoAte, "S", "SmallDateTime")
            SQL += " Group By Month(ISNULL(DT_E_S,DT_DOC)),Year(ISNULL(DT_E_S,DT_DOC))"
            SQL += " Order By Year(ISNULL(DT_E_S,DT_DOC)),Month(ISNULL(DT_E_S,DT_DOC))"
            SQL += " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico ,Vl_Faturamento)"
            SQL += " Select	Ano =	Year(DT_DOC),"
            SQL += " 		Mes =	Month(DT_DOC),"
            SQL += " 		VL_Receita = 0,"
            SQL += " 		Vl_Servico = SUM(isnull(VL_DOC,0)),"
            SQL += " 		Vl_Faturamento = 0"
            SQL += " From Buffer_A100 (NOLOCK)"
            SQL += " Where  CaixaEntrada in (" + Mid(param, 1, Len(param) - 1) + ")"
            SQL += " 	    and IND_OPER = '1'"
            SQL += " 	    and	COD_SIT in ('00')"
            SQL += " 	    and DT_DOC Between " + Funcoes.SQLDate(PeriodoDe, "S", "SmallDateTime") + " and " + Funcoes.SQLDate(PeriodoAte, "S", "SmallDateTime")
            SQL += " Group By Month(DT_DOC),year(DT_DOC)"
            SQL += " Order By year(DT_DOC),Month(DT_DOC)"
            SQL += " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico	,Vl_Faturamento)"
            SQL += " Select	Ano =	Year(C405_DT_DOC),"
            SQL += " 		Mes =	Month(C405_DT_DOC),"
            SQL += " 		VL_Receita = SUM(isnull(C470_VL_ITEM,0)),"
            SQL += " 		Vl_Servico = 0,"
            SQL += " 		Vl_Faturamento = 0"
            SQL += " From Buffer_c400 (NOLOCK)"
            SQL += " Where  CaixaEntrada in (" + Mid(param, 1, Len(param) - 1) + ")"
            SQL += " 	    and	C460_COD_SIT Not in ('02')"
            SQL += " 	    and C405_DT_DOC Between " + Funcoes.SQLDate(PeriodoDe, "S", "SmallDateTime") + " and " + Funcoes.SQLDate(PeriodoAte, "S", "SmallDateTime")
            SQL += " Group by Month(C405_DT_DOC),year(C405_DT_DOC)"
            SQL += " Order by year(C405_DT_DOC),Month(C405_DT_DOC)"
            SQL += " Insert #t (Ano, Mes, Vl_Receita, Vl_Servico	,Vl_Faturamento)"
            SQL += " Select	Ano =	Year(DT_DOC),"
            SQL += " 		Mes =	Month(DT_DOC),"
            SQL += " 		VL_Receita = SUM(isnull(VL_ITEM,0)),"
            SQL += " 		Vl_Servico = 0,"
            SQL += " 		Vl_Faturamento = 0"
            SQL += " From Buffer_c800 (NOLOCK)"
            SQL += " Where  CaixaEntrada in (" + Mid(param, 1, Len(param) - 1) + ")"
            SQL += " 	    and	COD_SIT Not in ('02')"
            SQL += " 	    and DT_DOC Between " + Funcoes.SQLDate(PeriodoDe, "S", "SmallDateTime") + " and " + Funcoes.SQLDate(PeriodoAte, "S", "SmallDateTime")
            SQL += " Group by Month(DT_DOC),year(DT_DOC)"
            SQL += " Order by year(DT_DOC),Month(DT_DOC)"
            ' Each output row carries Data as month and year text, for example "03/2019", and
            ' Valor as the sum of revenue and service across all sources for that month.
            SQL += " Select	Format(convert(smalldatetime ,convert(varchar(4),Ano) +  '-' + convert(varchar(2),Mes) + '-01'),'MM/yyyy') Data,"
            SQL += " 		Valor = SUM(isnull(VL_Receita,0) + isnull(Vl_Servico,0))"
            SQL += " From #t"
            SQL += " Group By Ano,Mes"
            ' Ordering by convert(int,Mes) keeps months in numeric order; as text, month 10 would
            ' sort before month 2.
            SQL += " Order by Ano,convert(int,Mes)"
            ' A timeout of 0 removes the time limit. It stays in force for the later delete and
            ' insert commands on the same cmd.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' The batch contains five IN lists, each with one placeholder per identification.
            ' OleDb binds "?" by position, so the full identification list is added five times in
            ' the same order.
            For i As Integer = 1 To 5
                For Each Identificacao As String In Identificacoes
                    cmd.Parameters.AddWithValue("?", Identificacao)
                Next
            Next
            dsFaturamento.Clear()
            Dim Da As New OleDbDataAdapter
            Da.SelectCommand = cmd
            ' Da.Fill runs the whole batch and keeps only the final SELECT's rows, in table
            ' "Tabela".
            Da.Fill(dsFaturamento, "Tabela")
            ' For each month, the existing row is deleted before the new one is inserted.
            ' Recalculating a period therefore replaces earlier values instead of duplicating
            ' them. Rows are always stored under CaixaEntrada, even when consolidated.
            For Each row In dsFaturamento.Tables("Tabela").Rows
                SQL = "delete TORROREXFaturamentoSN "
                SQL += " where CaixaEntrada = ?"
                SQL += " and Ano = ?"
                SQL += " and Mes = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", CaixaEntrada)
                ' Data "03/2019" splits into "03" and "2019". Index 1 gives Ano "2019". Index 0
                ' passes through Convert.ToInt16, so Mes is stored as "3" without the leading
                ' zero.
                cmd.Parameters.AddWithValue("?", row("Data").ToString.Split("/")(1))
                cmd.Parameters.AddWithValue("?", CType(Convert.ToInt16(row("Data").ToString.Split("/")(0)), String))
                cmd.ExecuteNonQuery()
                SQL = "insert into TORROREXFaturamentoSN ("
                SQL += " CaixaEntrada,"
                SQL += " Ano,"
                SQL += " Mes,"
                SQL += " ValorFaturamento,"
                SQL += " DataHoraCalculo,"
                SQL += " Usuario,"
                SQL += " Origem) values ( "
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                ' Value, timestamp and Origem "C" are written as literals through the Funcoes
                ' helpers. Only CaixaEntrada, Ano, Mes and Usuario are bound parameters, in that
                ' order.
                SQL += Funcoes.SQLDecimal(row("Valor")) + ","
                SQL += Funcoes.SQLDate(Now, "S", "datetime") + ","
                SQL += "?,"
                SQL += Funcoes.aspas("C")
                SQL += " )"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", CaixaEntrada)
                cmd.Parameters.AddWithValue("?", row("Data").ToString.Split("/")(1))
                cmd.Parameters.AddWithValue("?", CType(Convert.ToInt16(row("Data").ToString.Split("/")(0)), String))
                cmd.Parameters.AddWithValue("?", My.Settings.UsuarioLogin)
                cmd.ExecuteNonQuery()
            Next row
            RecuperaFaturamentoAnteriores = True
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As Exception
            MsgBox("Ocorreu um erro ao recuperar o faturamento dos meses anteriores: " + ex.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
        Finally
            ' Clearing parameters and closing here means the next call starts with an empty
            ' parameter list and a closed connection, even after an exception.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' When Calcula is True, runs the calculation procedure for the month first. It then always
    ''' reloads the matching TORROREXImpostoSN rows into dataset. Returns True only if both steps
    ''' finish; errors are shown and return False.
    ''' </summary>
    Function CalculaImposto(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal MySettingsUsuarioLogin As String, ByRef dataset As DataSet, _
                            ByVal Anexo As String, ByVal Aba As String, ByVal Calcula As Boolean) As Boolean
        CalculaImposto = False
        Try
            DB.ConnectionString = ConnectionStringDB
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then DB.Open()
            If Calcula Then
                ' The procedure depends on the year: Ano "2017" runs PrRFCalcSN, and "2018" or
                ' later runs PrRFCalcSN2018. A non-numeric Ano throws here and ends in the error
                ' message.
                If Convert.ToInt16(Ano) <= 2017 Then
                    SQL = "Exec PrRFCalcSN "
                Else
                    SQL = "Exec PrRFCalcSN2018 "
                End If
                SQL += " @Funcao = 'C',"
                SQL += " @CaixaEntrada = ?,"
                SQL += " @Ano = ?,"
                SQL += " @Mes = ?,"
                SQL += " @Usuario = ?"
                cmd.CommandTimeout = 0
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", CaixaEntrada)
                cmd.Parameters.AddWithValue("?", Ano)
                cmd.Parameters.AddWithValue("?", Mes)
                cmd.Parameters.AddWithValue("?", MySettingsUsuarioLogin)
                cmd.ExecuteNonQuery()
            End If
            ' The read happens even when Calcula is False, so callers can reload stored results
            ' without recalculating.
            SQL = "select * from TORROREXImpostoSN"
            SQL += " where Mes = ?"
            SQL += " and Ano = ?"
            SQL += " and Anexo = ?"
            SQL += " and Aba = ?"
            SQL += " and CaixaEntrada = ?"
            SQL += " order by BaseCalculo"
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' Parameters are added in the order of the "?" marks: Mes, Ano, Anexo, Aba,
            ' CaixaEntrada. Reordering either side would silently swap filters.
            cmd.Parameters.AddWithValue("?", Mes)
            cmd.Parameters.AddWithValue("?", Ano)
            cmd.Parameters.AddWithValue("?", Anexo)
            cmd.Parameters.AddWithValue("?", Aba)
            cmd.Parameters.AddWithValue("?", CaixaEntrada)
            ' Rows from a previous call are cleared so that Fill does not add to them; the results
            ' land in the table named "TORROREXImpostoSN", ordered by BaseCalculo.
            dataset.Clear()
            Dim Da2 As New OleDbDataAdapter
            Da2.SelectCommand = cmd
            Da2.Fill(dataset, "TORROREXImpostoSN")
            CalculaImposto = True
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
End Class
