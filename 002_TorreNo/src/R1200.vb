' Reads and rebuilds, through OleDb, a per-period credit summary in table R1200 and per-document
' credit-use rows in table R1210, each keyed by CaixaEntrada, Ano and Mes. Every method shares one
' connection, bound to the CENTRALIZADOR string, and one command; each opens the connection if it
' is closed and closes it in Finally. SelectR1200 loads the summary into the public string fields,
' and AtualizaR1200 later writes those fields back. PopulaGridR1210 fills a grid with candidate
' documents and a "Sel." checkbox column. CalculaR1200R1210 reads that grid back, so the grid must
' be populated first; it then replaces the period's R1210 rows and recomputes the R1200 totals.
Imports TORROREXFuncoes
Imports System.Data.OleDb


Public Class R1200

    ''' <summary>
    ''' Supplies the aspas and SQLDecimal helpers that wrap every value spliced into the SQL text
    ''' below.
    ''' </summary>
    Private Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by all methods; the command text is overwritten for each statement, so calls on one
    ''' instance must not overlap.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private objTran As OleDb.OleDbTransaction
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Set by the constructor, but every method takes its own CaixaEntrada parameter, which hides
    ''' this field inside the method.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' These summary values are held as trimmed text. SelectR1200 fills them and AtualizaR1200
    ''' sends them back through SQLDecimal. When no row matches, they keep their earlier contents.
    ''' </summary>
    Public SLD_CRED As String = ""
    Public CRED_APR As String = ""
    Public CRED_RECEB As String = ""
    Public CRED_UTIL As String = ""
    Public SLD_CRED_FIM As String = ""
    Public VL_DEVOLUCAO As String = ""

    ''' <summary>
    ''' Only the CENTRALIZADOR string is given to the connection; the MYGASGER string is just
    ''' stored.
    ''' </summary>
    Public Sub New(_ConnectionStringMYGASGER As String, _ConnectionStringCENTRALIZADOR As String, _CaixaEntrada As String)
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Errors appear in a message box and are not rethrown, so the caller cannot tell a failed read
    ''' from a period that has no row.
    ''' </summary>
    Public Sub SelectR1200(CaixaEntrada As String, Ano As String, Mes As String)
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' Each key value goes through Funcoes.aspas, so Ano and Mes are compared as quoted
            ' literals rather than bare numbers.
            SQL = "Select * from R1200"
            SQL += " Where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " And Ano = " & Funcoes.aspas(Ano)
            SQL += " And Mes = " & Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first matching row is read; any further rows for the same period are
            ' ignored.
            If RS.Read Then
                SLD_CRED = RS("SLD_CRED").ToString.Trim
                CRED_APR = RS("CRED_APR").ToString.Trim
                CRED_RECEB = RS("CRED_RECEB").ToString.Trim
                CRED_UTIL = RS("CRED_UTIL").ToString.Trim
                SLD_CRED_FIM = RS("SLD_CRED_FIM").ToString.Trim
                VL_DEVOLUCAO = RS("VL_DEVOLUCAO").ToString.Trim
            End If
            ' The reader must be closed before the shared command can run another statement on
            ' this connection.
            RS.Close()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when at least one R1210 row exists for the period. Both "no row" and an
    ''' error (after its message box) give False.
    ''' </summary>
    Public Function SelectR1210(CaixaEntrada As String, Ano As String, Mes As String) As Boolean
        Dim Achou As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            SQL = "Select * from R1210"
            SQL += " Where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " And Ano = " & Funcoes.aspas(Ano)
            SQL += " And Mes = " & Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Any row counts as a hit; the row's contents are never read.
            If RS.Read Then
                Achou = True
            End If
            RS.Close()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return Achou
    End Function

    ''' <summary>
    ''' Runs three statements in order: build #t, reduce it to #final, then group #final per
    ''' document for the grid. All three must run on the same open connection, because #t and #final
    ''' are session temporary tables.
    ''' </summary>
    Public Sub PopulaGridR1210(ByRef DataGridView1 As DataGridView, CaixaEntrada As String, Ano As String, Mes As String, IND_OPER As String)
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The output-side b columns come first. The br columns carry the referenced entry
            ' data, and the n1 columns carry values taken from the item table.
            SQL = " Select b.CaixaEntrada"
            SQL += " ,b.Ano"
            SQL += " ,b.Mes"
            SQL += " ,b.IND_OPER"
            SQL += " ,b.IND_EMIT"
            SQL += " ,b.COD_PART"
            SQL += " ,b.R150_PART_NOME"
            SQL += " ,b.Atividade"
            SQL += " ,b.COD_MOD"
            SQL += " ,b.COD_SIT"
            SQL += " ,b.SER"
            SQL += " ,b.NUM_DOC"
            SQL += " ,b.C170_NUM_ITEM"
            SQL += " ,b.C170_COD_ITEM"
            SQL += " ,b.C170_DESCR_COMPL"
            SQL += " ,b.DT_DOC"
            SQL += " ,b.CHV_NFE"
            SQL += " ,b.C170_CFOP"
            SQL += " ,b.C170_QTD"
            SQL += " ,b.C170_UNID"
            SQL += " ,b.FatorConvEstoque"
            SQL += " ,C170_VL_ITEM = b.C170_VL_ITEM "
            SQL += " ,C170_ALIQ_ICMS_CADPROD = b.C170_ALIQ_ICMS_CADPROD"
            SQL += " ,C170_ALIQ_ICMS_ST_CADPROD = b.C170_ALIQ_ICMS_ST_CADPROD "
            ' The unit ICMS equals VL_ICMS / QTD / factor, where a NULL or zero factor becomes 1.
            ' For example, 30 / 4 / 1 = 7.500, or with a factor of 5, 30 / 4 / 5 = 1.500.
            SQL += ",C176_VL_ICMS_UNIT = (round(convert(decimal(12,3),br.C170_VL_ICMS / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end),3)) "
            SQL += ",C176_VL_ICMS_ST_UNIT = (round(convert(decimal(12,3),br.C170_VL_ICMS_ST / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end),3))"
            ' The unit value, rounded to 3 places, is scaled back up by the output quantity
            ' b.C170_QTD and the factor, then rounded to 2 places. For example, 1.500 × 2 × 5 =
            ' 15.00. The ST variant on the next line, summed per document, becomes VL_CRED_UTIL.
            SQL += ",C197_VL_ICMS_UNIT = round((convert(decimal(12,3),round(br.C170_VL_ICMS / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1'else br.R_FatorConvEstoque end,3) * b.C170_QTD * case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end)),2)"
            SQL += ",C197_VL_ICMS_ST_UNIT = round((convert(decimal(12,3),round(br.C170_VL_ICMS_ST / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1'else br.R_FatorConvEstoque end,3) * b.C170_QTD * case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end)),2) "
            SQL += " ,br.PKNotaSaida"
            SQL += " ,b.AnoCred"
            SQL += " ,b.MesCred"
            SQL += " ,br.R_Ano"
            SQL += " ,br.R_Mes"
            SQL += " ,br.R_IND_OPER"
            SQL += " ,br.R_IND_EMIT"
            SQL += " ,br.R_COD_PART"
            SQL += " ,br.R_R150_PART_NOME"
            SQL += " ,R_Atividade = br.Atividade"
            SQL += " ,br.R_COD_MOD"
            SQL += " ,br.R_COD_SIT"
            SQL += " ,br.R_SER"
            SQL += " ,br.R_NUM_DOC"
            SQL += " ,br.R_C170_NUM_ITEM"
            SQL += " ,br.R_C170_COD_ITEM"
            SQL += " ,br.R_C170_DESCR_COMPL"
            SQL += " ,R_DT_E_S			= br.DT_E_S"
            SQL += " ,R_CHV_NFE			= br.CHV_NFE"
            SQL += " ,R_C170_CFOP		= br.C170_CFOP"
            SQL += " ,R_C170_QTD = br.C170_QTD"
            SQL += " ,R_C170_UNID =  br.C170_UNID"
            SQL += " ,br.R_FatorConvEstoque"
            SQL += " ,R_C170_VL_ITEM	= br.C170_VL_ITEM "
            SQL += " ,R_C170_VL_ICMS	= br.C170_VL_ICMS "
            SQL += " ,R_C170_VL_ICMS_ST	= br.C170_VL_ICMS_ST "
            ' These use the same per-unit division as above, but the ICMS and ST results are cut
            ' to 2 decimals instead of 3.
            SQL += " ,R_C170_VL_ITEM_CALC	= br.C170_VL_ITEM / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end"
            SQL += " ,R_C170_VL_ICMS_CALC	= convert(decimal(12,2),br.C170_VL_ICMS / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end )"
            SQL += " ,R_C170_VL_ICMS_ST_CALC	= convert(decimal(12,2),br.C170_VL_ICMS_ST / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end )"
            SQL += " ,R_VL_BC_ICMS_XML = n1.ValorBaseICMS"
            ' When the item's ICMS rate is 0, the calculated rate is used instead, or 0 if that is
            ' NULL. The ST rate below follows the same rule.
            SQL += " ,R_ALIQ_ICMS_XML = case When n1.ICMS = 0 then isnull(n1.ICMSAliqFinalOpeIntUsadoCalculo,0) else n1.ICMS end  "
            SQL += " ,R_ALIQ_REDUC_XML  = n1.ReducaoBaseICMS "
            SQL += " ,R_VL_BC_ICMS_ST_XML = n1.ValorBaseICMSSubs"
            SQL += " ,R_ALIQ_ICMS_ST_XML = case When n1.IcmsSubs = 0 then isnull(n1.ICMSAliqOpeIntUsadoCalculo,0) else n1.IcmsSubs end"
            ' A zero stored base is replaced by the calculated base, and the base is then reduced
            ' to a per-unit value like the ICMS amounts.
            SQL += " ,R_VL_BC_ICMS_CALC =  (case when n1.ValorBaseICMS  = 0  then isnull(n1.ValorBaseICMSCalculado,0) else isnull(n1.ValorBaseICMS,0)  end) / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end"
            SQL += " ,R_VL_BC_ICMS_ST_CALC =  (case when n1.ValorBaseICMSSubs =0  then isnull(n1.ValorBaseICMSSubsCalculado,0) else isnull(n1.ValorBaseICMSSubs,0) end) / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end"
            SQL += " ,R_NUM_DA = br.NUM_DA"
            ' SELECT INTO creates #t, so calling this twice while the session is still open would
            ' fail because #t already exists.
            SQL += " into #t"
            SQL += " From Buffer_Ressarc b"
            ' The RFDNOTA1ITEM join is an inner join on br columns, so b rows with no matching
            ' Buffer_RessarcRef row are dropped despite the left join.
            SQL += " Left Join Buffer_RessarcRef br on (b.PKNotaSaida = br.PKNotaSaida)"
            SQL += " JOIN RFDNOTA1ITEM n1	on (	br.R_NUM_DOC		= n1.Numero"
            SQL += "  						and		br.R_SER			= n1.Serie"
            SQL += "  						and		br.R_COD_PART		= n1.CnpjCpfEmitente"
            SQL += "  						and		br.R_C170_NUM_ITEM	= n1.Sequencial   "
            SQL += "  						and		br.R_C170_COD_ITEM	= n1.CodigoProdutoEfetivado)"
            SQL += " Where b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " And b.Ano = " & Funcoes.aspas(Ano)
            SQL += " And b.Mes = " & Funcoes.aspas(Mes)
            ' Keeps an output only when its reference rows together cover its quantity. For
            ' example, an output of 10 with reference quantities 6 and 3 (total 9) is excluded,
            ' while 6 and 4 (total 10) is kept.
            SQL += " And (select C170_QTD = sum(br.C170_QTD) from Buffer_RessarcRef br where b.PKNotaSaida = br.PKNotaSaida) > = b.C170_QTD"
            cmd.CommandText = SQL
            ' ExecuteNonQuery is used because the statement only fills #t; nothing is returned.
            cmd.ExecuteNonQuery()

            ' Only output columns and unit values are kept, so reference rows that yield identical
            ' values collapse into one row under DISTINCT.
            SQL = " select distinct"
            SQL += "  CaixaEntrada ,Ano ,Mes ,IND_OPER ,IND_EMIT ,COD_PART ,R150_PART_NOME ,Atividade ,COD_MOD ,COD_SIT ,SER ,NUM_DOC ,C170_NUM_ITEM "
            SQL += " ,C170_COD_ITEM ,C170_DESCR_COMPL ,DT_DOC ,CHV_NFE ,C170_CFOP ,C170_QTD "
            SQL += " ,C170_UNID ,FatorConvEstoque ,C170_VL_ITEM = C170_VL_ITEM  ,C170_ALIQ_ICMS_CADPROD = C170_ALIQ_ICMS_CADPROD "
            SQL += " ,C170_ALIQ_ICMS_ST_CADPROD"
            SQL += " ,C176_VL_ICMS_UNIT"
            SQL += " ,C176_VL_ICMS_ST_UNIT "
            SQL += " ,C197_VL_ICMS_UNIT "
            SQL += " ,C197_VL_ICMS_ST_UNIT "
            SQL += " into #final"
            SQL += " from #t"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Sel. is 'True' when R1210 already has a row with this document number for the
            ' period, so saved documents come back pre-checked.
            SQL = " Select [Sel.] = Case When ISNULL(r.NR_DOC,'') = '' then 'False' else 'True' end, "
            SQL += " NUM_DOC, "
            SQL += " IND_OPER, "
            SQL += " COD_MOD, "
            SQL += " SER, "
            SQL += " COD_PART, "
            ' This is the per-document credit that CalculaR1200R1210 later saves from the grid,
            ' after stripping any "R$" text.
            SQL += " VL_CRED_UTIL = sum(C197_VL_ICMS_ST_UNIT), "
            SQL += " CHV_DOCe = CHV_NFE "
            SQL += " From #final "
            ' The R1210 join matches on NUM_DOC alone within the period, so two documents that
            ' share a number but differ in series would both show as selected.
            SQL += " Left Join R1210 r On (#final.caixaEntrada = r.CaixaEntrada And #final.Ano = r.Ano And #final.Mes = r.Mes And #final.NUM_DOC = r.NR_DOC)   "
            SQL += " where #final.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " And #final.Ano = " & Funcoes.aspas(Ano)
            SQL += " And #final.Mes = " & Funcoes.aspas(Mes)
            SQL += " And #final.IND_OPER = " & Funcoes.aspas(IND_OPER)
            SQL += " Group By  r.NR_DOC,#final.NUM_DOC, #final.COD_MOD,#final.SER,#final.CHV_NFE ,#final.COD_PART,#final.IND_OPER  "
            ' In SQL Server, ascending order puts NULL first, so unsaved documents appear first,
            ' each group sorted by NUM_DOC descending.
            SQL += " Order By  r.NR_DOC,#final.NUM_DOC Desc"
            cmd.CommandText = SQL
            ' The checkbox column is added before binding, and its DataPropertyName ties it to the
            ' 'True'/'False' text from the query. Each call adds another such column.
            Dim c As New DataGridViewCheckBoxColumn()
            c.Name = "Sel."
            c.HeaderText = "Sel."
            DataGridView1.Columns.Add(c)
            DataGridView1.Columns("Sel.").DataPropertyName = "Sel."
            ' These locals hide the class fields of the same names, so the fill leaves the fields
            ' untouched.
            Dim DataSet As New DataSet
            Dim dtAdapter As New OleDbDataAdapter
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")
            Dim dv As New DataView(DataSet.Tables("Tabela"))
            ' Documents with zero or negative credit are hidden. CalculaR1200R1210 walks the grid
            ' rows, so hidden documents are never written to R1210.
            dv.RowFilter = "VL_CRED_UTIL > 0"
            DataGridView1.DataSource = dv
        Catch oleEx As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & oleEx.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each statement takes effect on its own. A failure partway leaves the earlier deletes and
    ''' inserts in place, shows a message box and returns False.
    ''' </summary>
    Public Function CalculaR1200R1210(CaixaEntrada As String, Ano As String, Mes As String, UF As String, COD_AJ_APUR As String, ByRef DataGridView1 As DataGridView, Tipo_Util As String) As Boolean
        Dim Atualizou As Boolean = False
        Try
            ' Resetting the connection string is allowed here because every method closes the
            ' connection in Finally.
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' The period's R1210 and R1200 rows are cleared first, so rerunning for the same
            ' period replaces the rows instead of adding to them.
            SQL = " Delete R1210"
            SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = " Delete R1200"
            SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Goes by the grid's visible rows, which reflect the RowFilter set in PopulaGridR1210.
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Rows whose Sel. is DBNull or False are skipped, so only checked documents become
                ' R1210 rows.
                If IsDBNull(DataGridView1.Rows(i).Cells("Sel.").Value) Then
                    Continue For
                End If
                If DataGridView1.Rows(i).Cells("Sel.").Value = False Then
                    Continue For
                End If
                SQL = " Insert R1210 ("
                SQL += " Ano,"
                SQL += " Mes,"
                SQL += " CaixaEntrada,"
                SQL += " COD_AJ_APUR,"
                SQL += " TIPO_UTIL,"
                SQL += " NR_DOC,"
                SQL += " VL_CRED_UTIL,"
                SQL += " CHV_DOC "
                SQL += " ) Values ("
                SQL += Funcoes.aspas(Ano) & ","
                SQL += Funcoes.aspas(Mes) & ","
                SQL += Funcoes.aspas(CaixaEntrada) & ","
                SQL += Funcoes.aspas(COD_AJ_APUR) & ","
                ' TIPO_UTIL is stored as the UF text followed directly by Tipo_Util.
                SQL += Funcoes.aspas(UF & Tipo_Util) & ","
                SQL += Funcoes.aspas(DataGridView1.Rows(i).Cells("NUM_DOC").Value.ToString) & ","
                ' The grid value may display with an "R$" prefix, which is removed before the text
                ' reaches SQLDecimal.
                SQL += Funcoes.SQLDecimal(DataGridView1.Rows(i).Cells("VL_CRED_UTIL").Value.ToString.Replace("R$", "")) & ","
                SQL += Funcoes.aspas(DataGridView1.Rows(i).Cells("CHV_DOCe").Value.ToString) & ")"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next

            ' Clears this period and every later one, comparing year+month text. The stored month
            ' is padded to two digits, so Mes must be passed as two digits (for example "03") for
            ' the keys to line up.
            SQL = " delete	R1200 with (rowlock)"
            SQL += " where	convert(varchar(4),Ano) + right('00'+convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Ano & Mes)
            SQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Inserts a zeroed summary row that the following updates fill in. They must run in
            ' this order because SLD_CRED_FIM depends on the others.
            SQL = " insert	R1200 ("
            SQL += " Ano,"
            SQL += " Mes,"
            SQL += " CaixaEntrada,"
            SQL += " COD_AJ_APUR,"
            SQL += " SLD_CRED,"
            SQL += " CRED_APR,"
            SQL += " CRED_RECEB,"
            SQL += " CRED_UTIL,"
            SQL += " SLD_CRED_FIM )"
            SQL += " select	Ano			= " & Funcoes.aspas(Ano) & ","
            SQL += " Mes				= " & Funcoes.aspas(Mes) & ","
            SQL += " CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += " COD_AJ_APUR		= " & Funcoes.aspas(COD_AJ_APUR) & ","
            SQL += " SLD_CRED			= 0,"
            SQL += " CRED_APR			= 0,"
            SQL += " CRED_RECEB			= 0,"
            SQL += " CRED_UTIL			= 0,"
            SQL += " SLD_CRED_FIM		= 0"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Computes the previous month in SQL. A Mes of 1 first yields '00', which is changed
            ' to '12' with the year reduced by one; for example, 2022/01 looks up 2021/12.
            SQL = " declare	@AnoAnt	char(4),"
            SQL += " @MesAnt	char(2)"
            SQL += " select	@AnoAnt	= " & CInt(Ano) & ","
            SQL += " @MesAnt	= right ('0' + convert(varchar(2), convert(tinyint," & CInt(Mes) & ") - 1), 2) "
            SQL += " if @MesAnt = '00'"
            SQL += " begin"
            SQL += " select	@MesAnt = '12',"
            SQL += " @AnoAnt	=  convert(varchar(4), convert(int,@AnoAnt) - 1) "
            SQL += " end "
            ' The opening balance is the previous period's SLD_CRED_FIM, or 0 when that row is
            ' missing. The delete above removed only this and later periods, so the previous row
            ' is still there.
            SQL += " Update R1200 "
            SQL += " Set SLD_CRED = ISNULL((select SLD_CRED_FIM"
            SQL += " from	R1200 r (nolock)"
            SQL += " where r.Ano		= convert(int,@AnoAnt)"
            SQL += " and r.Mes			= convert(tinyint,@MesAnt)"
            SQL += " and r.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada) & "),0)"
            SQL += " Where R1200.Ano = " & CInt(Ano)
            SQL += " And R1200.Mes = " & CInt(Mes)
            SQL += " And CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' CRED_APR is the total VL_CRED_UTIL of the R1210 rows just inserted for the period,
            ' or 0 when there are none.
            SQL = " update	R1200 with (rowlock)"
            SQL += " set CRED_APR = ISNULL((select sum(isnull(r.VL_CRED_UTIL,0)) from R1210 r (nolock)"
            SQL += " 										where	r.Ano				= " & Funcoes.aspas(Ano)
            SQL += " 										and		r.Mes				= " & Funcoes.aspas(Mes)
            SQL += " 										and		r.CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada) & "),0)"
            SQL += " where Ano =" & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            SQL += " and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' The return value sums VL_UNIT_RES over the period's C176 rows with IND_OPER '0'.
            SQL = " update	R1200 with (rowlock)"
            SQL += " set VL_DEVOLUCAO =  ISNULL((select sum(isnull(c.VL_UNIT_RES,0)) from C176 c (nolock)"
            SQL += " 										where	c.Ano				= " & Funcoes.aspas(Ano)
            SQL += " 										and		c.Mes				= " & Funcoes.aspas(Mes)
            SQL += " 										and		c.CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada)
            SQL += " 										and		c.IND_OPER		    = '0'),0)"
            SQL += " where Ano = " & CInt(Ano)
            SQL += " and Mes = " & CInt(Mes)
            SQL += " and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' CRED_UTIL uses the same R1210 sum as CRED_APR, so the two are equal after this step.
            SQL = " update	R1200 with (rowlock)"
            SQL += " set CRED_UTIL =  ISNULL((select sum(isnull(r.VL_CRED_UTIL,0)) from R1210 r (nolock)"
            SQL += " 										where	r.Ano				= " & Funcoes.aspas(Ano)
            SQL += " 										and		r.Mes				= " & Funcoes.aspas(Mes)
            SQL += " 										and		r.CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada) & "),0)"
            SQL += " where Ano =" & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            SQL += " and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Final balance = opening + approved + received − used. Since CRED_RECEB is 0 and
            ' approved equals used, this equals the opening balance; for example, 100 + 40 + 0 −
            ' 40 = 100.
            SQL = " update	R1200 with (rowlock)"
            SQL += " set  SLD_CRED_FIM = (ISNULL(R1200.SLD_CRED,0) + ISNULL(R1200.CRED_APR,0) + ISNULL(R1200.CRED_RECEB,0)) - ISNULL(R1200.CRED_UTIL,0)"
            SQL += " where Ano				= " & Funcoes.aspas(Ano)
            SQL += " and Mes				= " & Funcoes.aspas(Mes)
            SQL += " and CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Atualizou = True

        Catch oleEx As OleDbException
            ' Errors are reported in a message box and not rethrown; the False return is the
            ' caller's only signal.
            MsgBox("Mensagem do Banco de Dados: " & oleEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return Atualizou
    End Function


    ''' <summary>
    ''' Inserts one R1210 usage row, then overwrites the period's R1200 row with the public fields.
    ''' The fields must be loaded first (for example through SelectR1200), because nothing here
    ''' recomputes them.
    ''' </summary>
    Public Function AtualizaR1200(CaixaEntrada As String, Ano As String, Mes As String, UF As String, SaldoUltilizado As String) As Boolean
        Dim Atualizou As Boolean = False
        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' Document number, adjustment code and key are stored as the aspas form of an empty
            ' string, so this row is not linked to any document.
            SQL = " Insert R1210 ("
            SQL += " Ano,"
            SQL += " Mes,"
            SQL += " CaixaEntrada,"
            SQL += " COD_AJ_APUR,"
            SQL += " TIPO_UTIL,"
            SQL += " NR_DOC,"
            SQL += " VL_CRED_UTIL,"
            SQL += " CHV_DOC"
            SQL += " ) Values ("
            SQL += Funcoes.aspas(Ano) & ","
            SQL += Funcoes.aspas(Mes) & ","
            SQL += Funcoes.aspas(CaixaEntrada) & ","
            SQL += Funcoes.aspas("") & ","
            ' TIPO_UTIL is the UF text followed by the fixed "41".
            SQL += Funcoes.aspas(UF & "41") & ","
            SQL += Funcoes.aspas("") & ","
            SQL += Funcoes.SQLDecimal(SaldoUltilizado) & ","
            SQL += Funcoes.aspas("") & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' If the period has no R1200 row, this update changes nothing, while the R1210 insert
            ' above still stays.
            SQL = " Update	R1200 "
            SQL += " Set SLD_CRED		= " & Funcoes.SQLDecimal(SLD_CRED) & ","
            SQL += " CRED_APR			= " & Funcoes.SQLDecimal(CRED_APR) & ","
            SQL += " CRED_RECEB			= " & Funcoes.SQLDecimal(CRED_RECEB) & ","
            SQL += " CRED_UTIL			= " & Funcoes.SQLDecimal(CRED_UTIL) & ","
            SQL += " SLD_CRED_FIM		= " & Funcoes.SQLDecimal(SLD_CRED_FIM) & ","
            SQL += " VL_DEVOLUCAO       = " & Funcoes.SQLDecimal(VL_DEVOLUCAO)
            SQL = SQL & " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and Ano = " & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ' True only when both statements have run without throwing.
            Atualizou = True

        Catch oleEx As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & oleEx.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return Atualizou
    End Function
End Class
