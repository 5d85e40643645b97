' Builds three semicolon-separated text files for APDATA from the rural producer records (r1400
' rows with mun 'P_RURAL') of one competence month. It handles either the current centralizer
' inbox or, consolidated, every inbox selected in the list. A single click handler drives the
' flow: it asks whether returns are included, refreshes the form, picks a target folder, then runs
' a chain of SQL batches through one OleDb command on one connection, so the temp tables #local,
' #T1, #T2 and #T3 survive from one batch to the next. Each pass reserves a SEQUENCIAL number,
' stores header, producer and invoice rows tagged with it in RFDCDI_ARQ1, RFDCDI_ARQ2 and
' RFDCDI_ARQ3, then reads them back by that number into a three-table DataSet whose tables become
' files 01, 02 and 03. CNPJ producers without a rural CPF go to a log that is reset at the start
' and offered for viewing at the end.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports System.IO

Partial Public Class frmDivergeciasProdutorRuralNovo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two modes, chosen by chkRefletirSalvar. Unchecked processes the single inbox in CaixaEntrada
    ''' against the database named in Centralizador and writes files prefixed with that name.
    ''' Checked loops over the selected items of lstCaixasEntrada, takes the database and inbox from
    ''' each item, and writes files prefixed "Consolidado". CODSEQUENCIAL is the key that ties the
    ''' rows inserted during this click to the queries that read them back. It is incremented before
    ''' any insert and must not change between a pass's inserts and the read that follows them.
    ''' </summary>
    Private Sub relatoriorural_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles relatoriorural.Click

        ' Stays True when the user keeps returns. Only the False value adds the CFOP filter to the
        ' #T3 queries, which then drop items with CFOP 5202, 6202, 5411 or 6411.
        Dim Apenas_Entradas_Notas_devolução As Boolean = True
        If MsgBox("Deseja incluir as devoluções? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            ' Both answers call btnRefresh_Click before anything else; only the sender passed and
            ' the value of the flag differ.
            btnRefresh_Click(sender, e)
            Apenas_Entradas_Notas_devolução = False
        Else
            btnRefresh_Click(btnRefresh, e)
        End If
        Cursor.Current = Cursors.WaitCursor

        Dim mLOG_Erros As String
        ' The log sits in the application folder and is deleted first. At the end, its existence
        ' alone therefore shows that this click logged at least one producer without a rural CPF.
        mLOG_Erros = AppDomain.CurrentDomain.BaseDirectory & "LogExportacaoAPData_CNPJs_Sem_CPFProdutorRural.txt"
        If FileIO.FileSystem.FileExists(mLOG_Erros) Then
            FileIO.FileSystem.DeleteFile(mLOG_Erros)
            Threading.Thread.Sleep(3000)
        End If
        Dim mDataIniGerar As Date = Me.dtpCompetencia.Text

        Dim AnoMesApdata As String = ""
        Dim CaminhoSalvarAPDATA As String = ""

        fbd.Description = "Selecione uma pasta para salvar o relatório."
        fbd.RootFolder = Environment.SpecialFolder.Desktop
        fbd.ShowNewFolderButton = True

        ' Cancelling the dialog leaves the method here, after the refresh and the log deletion but
        ' before any connection is opened or any table is written.
        If fbd.ShowDialog = DialogResult.OK Then
            CaminhoSalvarAPDATA = fbd.SelectedPath
        Else
            Exit Sub
        End If


        Dim strSQL As String = ""

        Dim DTFields As New DataSet
        Dim DTAdapter1 As New OleDbDataAdapter
        Dim DTConnection1 As New OleDbConnection

        Dim MudaTabela As String = ""
        Dim mConexaoDB As New OleDbConnection

        Dim mComandoDB As New OleDbCommand
        ' mConexaoDB uses ConnectionStringDB2 and is opened below. It stays open until the last
        ' statement of the method, where it is closed.
        mConexaoDB.ConnectionString = ConnectionStringDB2
        mComandoDB.Connection = mConexaoDB


        Dim DTAdater As New OleDbDataAdapter
        Dim ds_RelDiv As New DataSet
        Dim dv_RelDiv As New DataSet
        If mConexaoDB.State = ConnectionState.Closed Then mConexaoDB.Open()
        ds_RelDiv.Reset()

        DTConnection1.ConnectionString = ConnectionStringDB
        ' From here on every statement goes through mComandoDB on DTConnection1
        ' (ConnectionStringDB). Tables named with # exist only in that connection's session, which
        ' is why all the batches share this command and must run in this order.
        mComandoDB.Connection = DTConnection1

        ' Year and month are zero-padded; May 2024 gives "2024" and "05". The filters pass these
        ' strings through aspas, while the read-back queries and the file names use them unquoted.
        Dim AnoCompetencia As String = Format(Val(Me.dtpCompetencia.Value.Year), "0000")
        Dim MesCompetencia As String = Format(Val(Me.dtpCompetencia.Value.Month), "00")

        ' Single-inbox mode; the consolidated mode is the block further down, guarded by the same
        ' checkbox being checked.
        If chkRefletirSalvar.Checked = False Then

            If DTConnection1.State = ConnectionState.Closed Then DTConnection1.Open()
            'Verificação se o relatório será executado na Dormenia ou não, suas bases são um pouco diferentes das dos outros centralizadores
            If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, CaixaEntrada) Then
                ' When the inbox check says Dormenia, the current maximum is read with that
                ' database name spelled out, because the USE that switches the session into that
                ' database only runs after the sequence has been read.
                strSQL = "SELECT  SEQUENCIAL = max(convert(int,SEQUENCIAL)) FROM [11222333000181]..RFDCDI_ARQ1"

            Else
                strSQL = "SELECT  SEQUENCIAL = max(convert(int,SEQUENCIAL)) FROM RFDCDI_ARQ1"
            End If

            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            DTAdapter1.SelectCommand = mComandoDB
            ' The result fills the "NotasExcel" table of DTFields and is bound to dgvNotasExcel.
            ' The sequence is then read from the grid's first row rather than from the DataSet.
            DTAdapter1.Fill(DTFields, "NotasExcel")
            dgvNotasExcel.DataSource = DTFields
            dgvNotasExcel.DataMember = "NotasExcel"
            ' An empty grid, or a value shorter than three characters (a NULL maximum reads back
            ' as empty text), restarts at 140. Otherwise the stored maximum plus one is used, so
            ' 215 becomes 216.
            If dgvNotasExcel.RowCount = 0 Then
                CODSEQUENCIAL = 140

            ElseIf dgvNotasExcel.Rows(0).Cells("SEQUENCIAL").Value.ToString.Length < 3 Then
                CODSEQUENCIAL = 140
            Else
                CODSEQUENCIAL = CType(dgvNotasExcel.Rows(0).Cells("SEQUENCIAL").Value.ToString.Trim, Double) + 1

            End If

            ' USE changes the session's database, so the unqualified RFDCDI_ARQ1, RFDCDI_ARQ2,
            ' RFDCDI_ARQ3 and participante below resolve inside it. The r1400, buffer_c100 and
            ' rfdcaixaentrada tables stay qualified by the Centralizador database name.
            If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, CaixaEntrada) Then
                strSQL = "USE [11222333000181]"
                mComandoDB.CommandText = strSQL
                mComandoDB.ExecuteNonQuery()
            End If

            strSQL = ""
            ' #local maps the inbox to a three-character code taken from the first three
            ' characters of its nome, except that names starting with 'TRI' get '702'. A nome
            ' beginning "ABC" gives 'ABC'. The inbox identificacao is kept in the local column for
            ' the joins below.
            strSQL = strSQL & " create table #local(id_local char(3),local varchar(100))"
            strSQL = strSQL & " insert #local (id_local,local)"
            strSQL = strSQL & "select case when substring(nome,1,3) = 'TRI' then '702' when substring(nome,1,3) <> 'TRI' then substring(nome,1,3) end ,identificacao from [" & Centralizador & "]..rfdcaixaentrada where identificacao = " & aspas(CaixaEntrada)

            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            strSQL = ""
            ' Where EFDDeParaAPDATA lists this inbox, its CodigoAPDATA replaces the code derived
            ' from the name. An inbox without a row there keeps the name-based code.
            strSQL = strSQL & " Update #local"
            strSQL = strSQL & " Set id_local = CodigoAPDATA"
            strSQL = strSQL & " From [BRANCO].[MYGASGER].[DBO].[EFDDeParaAPDATA] e"
            strSQL = strSQL & " Where e.CaixaEntrada = local"
            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            strSQL = ""
            ' #T1 gets one row per year, month, code and inbox that has at least one P_rural r1400
            ' row with a buffer_c100 document of the same period and inbox whose cod_part equals
            ' the cod_item. These rows become the ARQ1 headers.
            strSQL = strSQL & " select r.ano as ano, "
            strSQL = strSQL & " r.mes as mes, "
            strSQL = strSQL & " l.id_local as id_local,"
            strSQL = strSQL & " l.local as local,	"
            strSQL = strSQL & " r.caixaentrada"
            strSQL = strSQL & " into #T1 "
            strSQL = strSQL & " from [" & Centralizador & "]..r1400 r"
            strSQL = strSQL & " inner join #local l on l.local = r.CaixaEntrada  "
            strSQL = strSQL & " inner join [" & Centralizador & "]..buffer_c100 b on (b.cod_part = r.cod_item and b.ano = r.ano and b.mes = r.mes and b.caixaentrada = r.caixaentrada)"
            strSQL = strSQL & " where r.mun = 'P_rural'  "
            strSQL = strSQL & " and r.ano = " & aspas(AnoCompetencia)
            strSQL = strSQL & " and r.mes  =" & aspas(MesCompetencia)
            strSQL = strSQL & " and r.caixaentrada  =" & aspas(CaixaEntrada)
            strSQL = strSQL & " group by r.ano, r.mes,id_local,l.local,  r.caixaentrada"
            strSQL = strSQL & " order by r.ano, r.mes,id_local"
            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            ' A second increment, made before any insert, so in this mode the rows are tagged with
            ' the stored maximum plus two. A maximum of 215 gives 217; the 140 fallback gives 141.
            CODSEQUENCIAL = CType(CODSEQUENCIAL, Double) + 1

            strSQL = ""
            'monta cabeçalho
            'rfdcdi_arq1 (id, cdimes, cdiano, cdilocal, local, chv_nfe)
            strSQL = strSQL & " insert into RFDCDI_ARQ1 (cdimes,cdiano,cdilocal,local,chv_nfe,SEQUENCIAL) "
            ' The inbox identifier is stored in chv_nfe and CODSEQUENCIAL in SEQUENCIAL. The
            ' header read-back filters on that SEQUENCIAL.
            strSQL = strSQL & " SELECT mes,ano,id_local,local,caixaentrada," & aspas(CODSEQUENCIAL) & " FROM #T1 with(nolock)"
            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            strSQL = ""
            ' #T2 classifies each producer code by its length. A 14-character cod_item becomes
            ' type '1' with the CNPJ column filled and the CIC column empty. Any other length
            ' becomes type '4' with the CNPJ empty and the code in CIC. Every row carries the
            ' current CODSEQUENCIAL as CdiAquisicaoProdeSoc.
            strSQL = strSQL & " select distinct CdiAquisicaoProdeSoc = " & aspas(CODSEQUENCIAL) & " ,"
            strSQL = strSQL & " CASE  WHEN LEN(r.cod_item) = 14  THEN '1'  WHEN LEN(r.cod_item) <> 14 THEN '4'  END as CdiTipoInscricao_Produtor, "
            strSQL = strSQL & " CASE  WHEN LEN(r.cod_item) = 14  THEN r.cod_item  WHEN LEN(r.cod_item) <> 14 THEN ''  END as NusCNPJProdutor, "
            strSQL = strSQL & " CASE  WHEN LEN(r.cod_item) = 14  THEN ''  WHEN LEN(r.cod_item) <> 14 THEN r.cod_item  END as NusCICNumeroProdutor,"
            strSQL = strSQL & " '1' as CdiTipoAquisProducaoRural,"
            strSQL = strSQL & " r.CaixaEntrada"
            strSQL = strSQL & " into #T2"
            ' The left join on chv_nfe can repeat a cod_item once per matching ARQ1 header.
            ' DISTINCT over the selected columns, which leave out n.CdiAquisicaoProdeSoc,
            ' collapses those repeats back to one row per code.
            strSQL = strSQL & " from [" & Centralizador & "]..r1400 r left join RFDCDI_ARQ1 n on r.CaixaEntrada = n.chv_nfe"
            strSQL = strSQL & " where r.mun='P_RURAL' "
            strSQL = strSQL & " and r.ano = " & aspas(AnoCompetencia)
            strSQL = strSQL & " and r.mes =" & aspas(MesCompetencia)
            strSQL = strSQL & " and r.caixaentrada  =" & aspas(CaixaEntrada)
            strSQL = strSQL & " group by r.cod_item, R.ANO, R.MES,n.CdiAquisicaoProdeSoc, r.caixaentrada"
            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            ' Looks for CNPJ producers whose participante row has no CPFProdutorRural. The reader
            ' is read once, so at most one CNPJ, the first returned, is written to the log per
            ' pass.
            strSQL = " Select CNPJCPF "
            strSQL = strSQL & " From participante p, #T2"
            strSQL = strSQL & " Where NusCNPJProdutor = p.cnpjcpf "
            strSQL = strSQL & " and IsNull(CPFProdutorRural,'') = ''"
            mComandoDB.CommandText = strSQL
            RS = mComandoDB.ExecuteReader
            If RS.Read = True Then
                GravaLogOperacao(mLOG_Erros, "CPF Produtor Rural não informado para o CNPJ: " & RS.Item("CNPJCPF").ToString.Trim & " Caixa de Entrada : " & CaixaEntrada)
            End If
            ' The reader is closed here because the shared command is reused at once for the next
            ' statement.
            RS.Close()

            ' Each #T2 row whose CNPJ matches participante.cnpjcpf is rewritten as type '4', with
            ' that participant's CPFProdutorRural in the CIC column and an empty CNPJ. A
            ' participant without that CPF leaves the CIC column NULL.
            strSQL = " Update #T2"
            strSQL = strSQL & " Set CdiTipoInscricao_Produtor ='4',"
            strSQL = strSQL & " NusCICNumeroProdutor = p.CPFProdutorRural,"
            strSQL = strSQL & " NusCNPJProdutor =''"
            strSQL = strSQL & " From participante p"
            strSQL = strSQL & " Where NusCNPJProdutor = p.cnpjcpf "
            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()


            'ID (CdiAquisicaoProdeSoc, CdiTipoInscricao_Produtor, NusCNPJProdutor, NusCICNumeroProdutor,CdiTipoAquisProducaoRural )

            strSQL = ""
            ' Grouping by type, CNPJ and CIC leaves one ARQ2 row per producer, all tagged with ID
            ' = CODSEQUENCIAL. CdiAquisicaoProdeSocTip is not in the column list, so its value is
            ' supplied by the table itself; #T3 then reads it back as the link from invoices to
            ' producer.
            strSQL = strSQL & " insert into RFDCDI_ARQ2 (CdiAquisicaoProdeSoc,CdiTipoInscricao_Produtor,NusCNPJProdutor,NusCICNumeroProdutor,CdiTipoAquisProducaoRural,ID) "
            strSQL = strSQL & " select max(CdiAquisicaoProdeSoc),rtrim(CdiTipoInscricao_Produtor),rtrim(NusCNPJProdutor),rtrim(NusCICNumeroProdutor),CdiTipoAquisProducaoRural = max(CdiTipoAquisProducaoRural), " & aspas(CODSEQUENCIAL) & ""
            strSQL = strSQL & " from #T2 "
            strSQL = strSQL & " group by CdiTipoInscricao_Produtor,NusCNPJProdutor,NusCICNumeroProdutor"

            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            strSQL = ""
            ' #T3 sums C170_VL_ITEM per series, number, date, item code and producer row. It keeps
            ' only this pass's ARQ2 rows (ID = CODSEQUENCIAL) and documents whose COD_SIT is
            ' neither '02' nor '03'. The three contribution amounts are fixed at 0.00.
            strSQL = strSQL & " select a.CdiAquisicaoProdeSocTip, "
            strSQL = strSQL & " c.ser as CosNotaFiscalSerie, "
            strSQL = strSQL & " c.num_doc as CosNotaFiscalNumero,	 "
            ' The date is formatted as text in year-month-day order, so 17 May 2024 becomes
            ' 20240517.
            strSQL = strSQL & " format(c.dt_doc,'yyyyMMdd') as DtdNotaFiscalEmissao,	"
            strSQL = strSQL & " sum(c.C170_VL_ITEM) as VlnBrutoNotaFiscal , "
            strSQL = strSQL & " 0.00  as VlnContribPrevidenciaria, "
            strSQL = strSQL & " 0.00 as VlnContribuicaoSENAR, "
            strSQL = strSQL & " 0.00 as SEH_VlnContrIncLaborRiscAmb,"
            strSQL = strSQL & " COD_ITEM"
            strSQL = strSQL & " into #T3		"
            strSQL = strSQL & " from [" & Centralizador & "]..r1400 r, participante p,RFDCDI_ARQ2 a, [" & Centralizador & "]..Buffer_C100 c "
            strSQL = strSQL & " where r.cod_item = c.cod_part"
            strSQL = strSQL & " and convert(varchar(60),c.cod_part) = convert(varchar(60),p.cnpjcpf)"
            ' Ties a document to its producer row. A participant with a CPFProdutorRural matches
            ' the ARQ2 row holding that CPF; one without it falls back to its own cnpjcpf. A CNPJ
            ' producer without a rural CPF has no number in its CIC column, so it gets no rows in
            ' #T3.
            strSQL = strSQL & " and ISNULL(p.cpfprodutorrural,cnpjcpf) = convert(varchar(60), a.NusCICNumeroProdutor)"
            strSQL = strSQL & " and c.COD_SIT NOT IN ('02','03') "
            strSQL = strSQL & " and r.ano = c.ano"
            strSQL = strSQL & " and r.mes = c.mes"
            strSQL = strSQL & " and r.caixaentrada = c.caixaentrada"
            strSQL = strSQL & " and r.mun = 'P_RURAL'   "
            strSQL = strSQL & " and c.ano = " & aspas(AnoCompetencia)
            strSQL = strSQL & " and c.mes = " & aspas(MesCompetencia)
            strSQL = strSQL & " and c.CaixaEntrada = " & aspas(CaixaEntrada)
            strSQL = strSQL & " and ID = " & aspas(CODSEQUENCIAL)
            If Apenas_Entradas_Notas_devolução = False Then
                ' Added only when the user answered No to including returns.
                strSQL = strSQL & " AND C170_cfop not in ('5202','6202','5411','6411') "
            End If
            strSQL = strSQL & " group by c.ser, c.num_doc, c.dt_doc,COD_ITEM, a.CdiAquisicaoProdeSocTip "
            strSQL = strSQL & " order by c.num_doc"
            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            'ARQ3 (CdiAquisicaoProdeSocIt, CdiAquisicaoProdeSocTip, CosNotaFiscalSerie,
            'CosNotaFiscalNumero,
            '                       Exemplo: 	DtdNotaFiscalEmissao,
            '                       VlnBrutoNotaFiscal) "

            strSQL = ""
            ' ARQ3 rows carry id = CODSEQUENCIAL for the read-back. The item code that #T3 grouped
            ' by is not copied.
            strSQL = strSQL & "insert into RFDCDI_ARQ3 (CdiAquisicaoProdeSocTip,CosNotaFiscalSerie,CosNotaFiscalNumero,DtdNotaFiscalEmissao,VlnBrutoNotaFiscal,VlnContribPrevidenciaria,VlnContribuicaoSENAR,VlnContrIncLaborRiscAmb,id ) "
            strSQL = strSQL & "select CdiAquisicaoProdeSocTip,CosNotaFiscalSerie,CosNotaFiscalNumero,DtdNotaFiscalEmissao,VlnBrutoNotaFiscal,VlnContribPrevidenciaria,VlnContribuicaoSENAR,SEH_VlnContrIncLaborRiscAmb, " & aspas(CODSEQUENCIAL) & " from #T3"
            mComandoDB.CommandText = strSQL
            mComandoDB.ExecuteNonQuery()

            strSQL = ""
            ' One batch holding three SELECTs, so the fill below yields three tables: Tables(0)
            ' headers, Tables(1) producers and Tables(2) invoices. Each numeric literal is written
            ' to the files verbatim, immediately before the value of the column that follows it.
            strSQL = strSQL & " select 86772,"
            strSQL = strSQL & " 105588,"
            strSQL = strSQL & " max(CdiAquisicaoProdeSoc),"
            strSQL = strSQL & " 105590,"
            strSQL = strSQL & " rtrim(cdimes) as cdimes,"
            strSQL = strSQL & " 105591,"
            strSQL = strSQL & " cdiano,"
            strSQL = strSQL & " 113658,"
            strSQL = strSQL & " cdilocal"
            strSQL = strSQL & " from RFDCDI_ARQ1 "
            ' SEQUENCIAL >= CODSEQUENCIAL also takes any rows with a higher sequence for the same
            ' month and year. Grouping by month, year and code gives one header line per code.
            strSQL = strSQL & " Where SEQUENCIAL >= " & CODSEQUENCIAL
            strSQL = strSQL & " and cdimes = " & MesCompetencia
            strSQL = strSQL & " and cdiano = " & AnoCompetencia
            strSQL = strSQL & "group by cdimes,cdiano,cdilocal"

            strSQL = strSQL & "  select "
            strSQL = strSQL & " 94282,"
            strSQL = strSQL & " 120569,"
            strSQL = strSQL & " rtrim(CdiAquisicaoProdeSocTip),"
            strSQL = strSQL & " 120570,"
            strSQL = strSQL & " rtrim(CdiAquisicaoProdeSoc),"
            strSQL = strSQL & " 120574,"
            strSQL = strSQL & " rtrim(CdiTipoInscricao_Produtor),"
            strSQL = strSQL & " 120577,"
            strSQL = strSQL & " rtrim(NusCNPJProdutor),"
            strSQL = strSQL & " 120576,"


            ' The CIC value is written only when the CNPJ is empty; a row with a CNPJ gets an
            ' empty CIC field.
            strSQL = strSQL & " case when len(NusCNPJProdutor) = 0 then rtrim(NusCICNumeroProdutor) " & " when len(NusCNPJProdutor) > 0 then '' end,"


            strSQL = strSQL & " 120573,"
            strSQL = strSQL & " rtrim(CdiTipoAquisProducaoRural) from RFDCDI_ARQ2 "
            ' Every ARQ2 row with an ID from this run on is listed, without grouping.
            strSQL = strSQL & " Where ID >= " & CODSEQUENCIAL

            ' Invoice rows with identical series, number, date and amounts collapse into one line,
            ' carrying the highest CdiAquisicaoProdeSocTipIt and CdiAquisicaoProdeSocTip among
            ' them.
            strSQL = strSQL & " select 86552,105598,max(CdiAquisicaoProdeSocTipIt),  "
            strSQL = strSQL & " 105599,	max(CdiAquisicaoProdeSocTip),   "
            strSQL = strSQL & " 105600,	rtrim(CosNotaFiscalSerie),    "
            strSQL = strSQL & " 105601,	rtrim(CosNotaFiscalNumero), "
            strSQL = strSQL & " 105602,	rtrim(DtdNotaFiscalEmissao),  "
            strSQL = strSQL & " 105603,	rtrim(VlnBrutoNotaFiscal),   "
            strSQL = strSQL & " 105604,	rtrim(VlnContribPrevidenciaria),"
            strSQL = strSQL & " 105606,	rtrim(VlnContribuicaoSENAR),"
            strSQL = strSQL & " 105605,	rtrim(VlnContrIncLaborRiscAmb)"
            strSQL = strSQL & " from RFDCDI_ARQ3 "
            strSQL = strSQL & " Where ID >= " & CODSEQUENCIAL
            strSQL = strSQL & " group by CosNotaFiscalSerie,CosNotaFiscalNumero,DtdNotaFiscalEmissao,VlnBrutoNotaFiscal,VlnContribPrevidenciaria,VlnContribuicaoSENAR,VlnContrIncLaborRiscAmb "

            mComandoDB.CommandText = strSQL
            DTAdater.SelectCommand = mComandoDB
            dv_RelDiv.Clear()
            ' dv_RelDiv is cleared before filling so that only this batch's three result sets sit
            ' at indexes 0, 1 and 2.
            DTAdater.Fill(dv_RelDiv, "lista_Cen")

            ' Only the header table decides whether files are written. With no header rows nothing
            ' is written and no old file is removed. Empty producer or invoice tables still
            ' produce empty 02 and 03 files.
            If dv_RelDiv.Tables(0).Rows.Count <> 0 Then


                ' Files are named after the database and the competence; a Centralizador "X" and
                ' May 2024 give X_2024_05_01.txt in the chosen folder. An existing file is
                ' deleted, followed by a three-second pause, before it is rewritten.
                If FileIO.FileSystem.FileExists(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "01.txt") Then
                    FileIO.FileSystem.DeleteFile(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "01.txt")
                    Threading.Thread.Sleep(3000)

                End If
                ' Line layout: item 0, ";", item 1, ";", then each further pair as "(" value ")"
                ' code ";", ending with the last value in parentheses. A header row (86772,
                ' 105588, x, 105590, '05', 105591, '2024', 113658, 'AB ') with CODSEQUENCIAL 217
                ' gives 86772;105588;(217)105590;(05)105591;(2024)113658;(AB).
                Using gw As New StreamWriter(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "01.txt")
                    For i = 0 To dv_RelDiv.Tables(0).Rows.Count - 1  'det_item
                        gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(0))
                        gw.Write(";")
                        gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(1))
                        gw.Write(";")
                        gw.Write("(")
                        ' Item 2, the maximum CdiAquisicaoProdeSoc from ARQ1, is not written; the
                        ' current CODSEQUENCIAL takes its place.
                        gw.Write(CODSEQUENCIAL)
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(3))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(4))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(5))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(6))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(7))
                        gw.Write(";")
                        gw.Write("(")
                        ' id_local is char(3), so a shorter code comes back padded. Replace strips
                        ' the spaces, turning 'AB ' into AB.
                        gw.Write(Replace(dv_RelDiv.Tables(0).Rows(i).Item(8), " ", ""))
                        gw.WriteLine(")")
                    Next
                End Using

                If FileIO.FileSystem.FileExists(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "02.txt") Then
                    FileIO.FileSystem.DeleteFile(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "02.txt")
                    Threading.Thread.Sleep(3000)
                End If
                ' Producer lines alternate the same way through item 12 and then always end with
                ' the fixed pair 148095;(1). The tail of a line therefore reads
                ' 120573;(1)148095;(1) when the acquisition type is '1'.
                Using gw As New StreamWriter(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "02.txt")
                    For i = 0 To dv_RelDiv.Tables(1).Rows.Count - 1  'det_item
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(0))
                        gw.Write(";")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(1))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(2))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(3))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(4))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(5))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(6))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(7))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(8))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(9))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(10))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(11))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(12))
                        gw.Write(")")
                        gw.WriteLine("148095;(1)")
                    Next
                End Using


                If FileIO.FileSystem.FileExists(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "03.txt") Then
                    FileIO.FileSystem.DeleteFile(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "03.txt")
                    Threading.Thread.Sleep(3000)
                End If
                ' Invoice lines follow the same alternation through item 18 and end with the last
                ' amount in parentheses; no fixed pair is appended here.
                Using gw As New StreamWriter(CaminhoSalvarAPDATA & "\" & Centralizador & "_" & AnoCompetencia & "_" & MesCompetencia & "_" & "03.txt")
                    For i = 0 To dv_RelDiv.Tables(2).Rows.Count - 1  'det_item
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(0))
                        gw.Write(";")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(1))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(2))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(3))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(4))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(5))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(6))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(7))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(8))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(9))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(10))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(11))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(12))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(13))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(14))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(15))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(16))
                        gw.Write(")")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(17))
                        gw.Write(";")
                        gw.Write("(")
                        gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(18))
                        gw.WriteLine(")")
                    Next
                End Using

                ' The log exists only if a producer was logged during this click, since it was
                ' deleted at the start. A Yes opens it in Notepad, maximized and focused.
                If FileIO.FileSystem.FileExists(mLOG_Erros) Then
                    If MsgBox("Importação concluída com alertas e/ou erros. Deseja abrir agora o arquivo: " & mLOG_Erros & " com os erros agora ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                        Application.DoEvents()
                        Dim strParametro As String = "notepad.exe """ & mLOG_Erros & """"
                        Shell(strParametro, vbMaximizedFocus)
                    End If
                Else
                    MsgBox("Relatório gerado " & CaminhoSalvarAPDATA)
                End If

            Else

                MsgBox("Não houve registro no periodo pesquisado")

            End If

            ' Single-inbox mode closes its connection here. The shared block at the end of the
            ' method still runs afterwards and resets the progress bar and the cursor.
            If DTConnection1.State = ConnectionState.Open Then DTConnection1.Close()

        End If
        Dim Contador_Passagem_Central As Integer

        ' A selection is required only in consolidated mode. With nothing selected, only the
        ' message is shown, and the method goes straight to closing mConexaoDB.
        If Me.lstCaixasEntrada.SelectedItems.Count = 0 And chkRefletirSalvar.Checked = True Then
            MsgBox("Não há nenhum centralizador selecionado para geração!")
        Else
            If chkRefletirSalvar.Checked = True Then
                If DTConnection1.State = ConnectionState.Closed Then DTConnection1.Open()
                strSQL = ""
                ' #local is created once for the whole loop and never emptied, so each pass adds
                ' its inbox and the Update re-maps every row. #T1 still holds only the current
                ' inbox because it also filters r1400 on CaixaEntradaSelecionada.
                strSQL = strSQL & " create table #local(id_local char(3),local varchar(100))"
                mComandoDB.CommandText = strSQL
                mComandoDB.ExecuteNonQuery()
                'Verificação se o relatório será executado na Dormenia ou não, suas bases são um pouco diferentes das dos outros centralizadores
                If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, CaixaEntrada) Then
                    ' The starting maximum is read once before the loop, with the same Dormenia
                    ' handling as single mode.
                    strSQL = "SELECT  SEQUENCIAL = max(convert(int,SEQUENCIAL)) FROM [11222333000181]..RFDCDI_ARQ1"
                Else
                    strSQL = "SELECT  SEQUENCIAL = max(convert(int,SEQUENCIAL)) FROM RFDCDI_ARQ1"
                End If
                mComandoDB.CommandText = strSQL
                mComandoDB.ExecuteNonQuery()

                DTAdapter1.SelectCommand = mComandoDB
                DTAdapter1.Fill(DTFields, "NotasExcel")
                dgvNotasExcel.DataSource = DTFields
                dgvNotasExcel.DataMember = "NotasExcel"

                ' codigo_sequencial_anterior keeps the starting maximum so the final read takes
                ' exactly the sequences this loop creates. With a maximum of 215 and three inboxes
                ' selected, the passes are tagged 216, 217 and 218, and the read-back range is
                ' SEQUENCIAL > 215 and <= 218. With the 140 fallback the range is > 140 and <=
                ' 143.
                Dim codigo_sequencial_anterior As String = ""
                If dgvNotasExcel.RowCount = 0 Then
                    codigo_sequencial_anterior = 140
                    CODSEQUENCIAL = 140
                ElseIf dgvNotasExcel.Rows(0).Cells("SEQUENCIAL").Value.ToString.Length < 3 Then
                    codigo_sequencial_anterior = 140
                    CODSEQUENCIAL = 140
                Else
                    codigo_sequencial_anterior = dgvNotasExcel.Rows(0).Cells("SEQUENCIAL").Value.ToString.Trim
                    ' CODSEQUENCIAL receives the text as read here; the first increment inside the
                    ' loop converts it to Double.
                    CODSEQUENCIAL = dgvNotasExcel.Rows(0).Cells("SEQUENCIAL").Value.ToString.Trim
                End If


                If Funcoes.VerificaCaixaEntradaDormenia(ConnectionStringDB2, CaixaEntrada) Then
                    strSQL = "USE [11222333000181]"
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()
                End If
                ' A CommandTimeout of 0 lets each statement on this command run without a time
                ' limit.
                mComandoDB.CommandTimeout = 0

                Me.ProgressBar1.Minimum = 0
                Me.ProgressBar1.Value = 0
                ' One progress step per selected item, advanced at the end of each pass.
                Me.ProgressBar1.Maximum = Me.lstCaixasEntrada.SelectedItems.Count
                Dim CNPJCaixaEntrada As String = ""
                Dim CaixaEntradaSelecionada As String = ""
                For Contador_Passagem_Central = 0 To Me.lstCaixasEntrada.SelectedItems.Count - 1
                    ' Each inbox gets its own sequence number, which keeps each pass's ARQ1, ARQ2
                    ' and ARQ3 rows, and the #T3 filter on ID, apart from the other passes.
                    CODSEQUENCIAL = CType(CODSEQUENCIAL, Double) + 1
                    ' The list item holds three padded fields joined by "-": name (40), database
                    ' (20) and inbox identifier (20). The database name used in brackets below and
                    ' the inbox identifier are read by position, so a hyphen in the name does not
                    ' shift them.
                    CNPJCaixaEntrada = Mid(Me.lstCaixasEntrada.SelectedItems(Contador_Passagem_Central).ToString, 42, 20).Trim
                    ' Characters 42 to 61 hold the database field and character 62 the separator,
                    ' so the inbox identifier is read from characters 63 to 82.
                    CaixaEntradaSelecionada = Mid(Me.lstCaixasEntrada.SelectedItems(Contador_Passagem_Central).ToString, 63, 20).Trim

                    ' Called once per inbox, before that inbox's rows are built, with its database
                    ' and inbox, the competence, and the returns choice made at the start of this
                    ' click.
                    CalculaSaldoProdutorRural(CNPJCaixaEntrada, CaixaEntradaSelecionada, ConnectionStringDB, AnoCompetencia, MesCompetencia, Apenas_Entradas_Notas_devolução)

                    strSQL = ""
                    strSQL = strSQL & " insert #local (id_local,local)"
                    ' Same code mapping as single mode, except that the bracketed database name
                    ' comes from the list item.
                    strSQL = strSQL & "select case when substring(nome,1,3) = 'TRI' then '702' when substring(nome,1,3) <> 'TRI' then substring(nome,1,3) end ,identificacao from [" & CNPJCaixaEntrada & "]..rfdcaixaentrada where identificacao = " & aspas(CaixaEntradaSelecionada)

                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()

                    strSQL = ""
                    strSQL = strSQL & " Update #local"
                    strSQL = strSQL & " Set id_local = CodigoAPDATA"
                    strSQL = strSQL & " From [BRANCO].[MYGASGER].[DBO].[EFDDeParaAPDATA] e"
                    strSQL = strSQL & " Where e.CaixaEntrada = local"
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()

                    strSQL = ""
                    strSQL = strSQL & " select r.ano as ano, "
                    strSQL = strSQL & " r.mes as mes, "
                    strSQL = strSQL & " l.id_local as id_local,"
                    strSQL = strSQL & " l.local as local,	"
                    strSQL = strSQL & " r.caixaentrada"
                    strSQL = strSQL & " into #T1 "
                    ' Same #T1 build as single mode, against this item's database and inbox.
                    strSQL = strSQL & " from [" & CNPJCaixaEntrada & "]..r1400 r"
                    strSQL = strSQL & " inner join #local l on l.local = r.CaixaEntrada  "
                    strSQL = strSQL & " inner join [" & CNPJCaixaEntrada & "]..buffer_c100 b on (b.cod_part = r.cod_item and b.ano = r.ano and b.mes = r.mes and b.caixaentrada = r.caixaentrada)"
                    strSQL = strSQL & " where r.mun = 'P_rural'  "
                    strSQL = strSQL & " and r.ano = " & aspas(AnoCompetencia)
                    strSQL = strSQL & " and r.mes  =" & aspas(MesCompetencia)
                    strSQL = strSQL & " and r.CaixaEntrada = " & aspas(CaixaEntradaSelecionada)
                    strSQL = strSQL & " group by r.ano, r.mes,id_local,l.local,  r.caixaentrada"
                    strSQL = strSQL & " order by r.ano, r.mes,id_local"
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()

                    'monta cabeçalho
                    strSQL = " insert into RFDCDI_ARQ1 (cdimes,cdiano,cdilocal,local,chv_nfe,SEQUENCIAL) "
                    ' Each pass's header rows are tagged with that pass's CODSEQUENCIAL, which the
                    ' final range query relies on.
                    strSQL = strSQL & " SELECT mes,ano,id_local,local,caixaentrada," & aspas(CODSEQUENCIAL) & " FROM #T1 with(nolock)"
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()

                    strSQL = ""
                    ' Same producer classification and CNPJ-to-CPF rewrite as single mode, with
                    ' the log message naming the selected inbox.
                    strSQL = strSQL & " select distinct CdiAquisicaoProdeSoc = " & aspas(CODSEQUENCIAL) & " ,"
                    strSQL = strSQL & " CASE  WHEN LEN(r.cod_item) = 14  THEN '1'  WHEN LEN(r.cod_item) <> 14 THEN '4'  END as CdiTipoInscricao_Produtor, "
                    strSQL = strSQL & " CASE  WHEN LEN(r.cod_item) = 14  THEN r.cod_item  WHEN LEN(r.cod_item) <> 14 THEN ''  END as NusCNPJProdutor, "
                    strSQL = strSQL & " CASE  WHEN LEN(r.cod_item) = 14  THEN ''  WHEN LEN(r.cod_item) <> 14 THEN r.cod_item  END as NusCICNumeroProdutor,"
                    strSQL = strSQL & " '1' as CdiTipoAquisProducaoRural,"
                    strSQL = strSQL & " r.CaixaEntrada"
                    strSQL = strSQL & " into #T2"
                    strSQL = strSQL & " from [" & CNPJCaixaEntrada & "]..r1400 r left join RFDCDI_ARQ1 n on r.CaixaEntrada = n.chv_nfe"
                    strSQL = strSQL & " where r.mun='P_RURAL' "
                    strSQL = strSQL & " and r.ano = " & aspas(AnoCompetencia)
                    strSQL = strSQL & " and r.mes =" & aspas(MesCompetencia)
                    strSQL = strSQL & " and r.CaixaEntrada = " & aspas(CaixaEntradaSelecionada)
                    strSQL = strSQL & " group by r.cod_item, R.ANO, R.MES,n.CdiAquisicaoProdeSoc, r.caixaentrada"
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()

                    strSQL = " Select CNPJCPF "
                    strSQL = strSQL & " From  participante p, #T2"
                    strSQL = strSQL & " Where NusCNPJProdutor = p.cnpjcpf "
                    strSQL = strSQL & " and IsNull(CPFProdutorRural,'') = ''"
                    mComandoDB.CommandText = strSQL
                    RS = mComandoDB.ExecuteReader
                    If RS.Read = True Then
                        GravaLogOperacao(mLOG_Erros, "CPF Produtor Rural não informado para o CNPJ: " & RS.Item("CNPJCPF").ToString.Trim & " Caixa de Entrada : " & CaixaEntradaSelecionada)
                    End If
                    RS.Close()

                    strSQL = " Update #T2"
                    strSQL = strSQL & " Set CdiTipoInscricao_Produtor ='4',"
                    strSQL = strSQL & " NusCICNumeroProdutor = p.CPFProdutorRural,"
                    strSQL = strSQL & " NusCNPJProdutor =''"
                    strSQL = strSQL & " From  participante p"
                    strSQL = strSQL & " Where NusCNPJProdutor = p.cnpjcpf "
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()


                    'ID (CdiAquisicaoProdeSoc, CdiTipoInscricao_Produtor, NusCNPJProdutor, NusCICNumeroProdutor,CdiTipoAquisProducaoRural )

                    strSQL = " insert into RFDCDI_ARQ2 (CdiAquisicaoProdeSoc,CdiTipoInscricao_Produtor,NusCNPJProdutor,NusCICNumeroProdutor,CdiTipoAquisProducaoRural,ID) "
                    ' One ARQ2 row per producer, tagged with this pass's sequence.
                    strSQL = strSQL & " select max(CdiAquisicaoProdeSoc),rtrim(CdiTipoInscricao_Produtor),rtrim(NusCNPJProdutor),rtrim(NusCICNumeroProdutor),CdiTipoAquisProducaoRural = max(CdiTipoAquisProducaoRural), " & aspas(CODSEQUENCIAL) & ""
                    strSQL = strSQL & " from #T2 "
                    strSQL = strSQL & " group by CdiTipoInscricao_Produtor,NusCNPJProdutor,NusCICNumeroProdutor"

                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()

                    'ARQ3 (CdiAquisicaoProdeSocIt,
                    'CosNotaFiscalItem,CdiAquisicaoProdeSocTip, CosNotaFiscalSerie,
                    'CosNotaFiscalNumero,
                    '                       Exemplo: 	DtdNotaFiscalEmissao,
                    '                       VlnBrutoNotaFiscal) "
                    strSQL = ""
                    strSQL = strSQL & " select a.CdiAquisicaoProdeSocTip, "
                    strSQL = strSQL & " c.ser as CosNotaFiscalSerie, "
                    strSQL = strSQL & " c.num_doc as CosNotaFiscalNumero,	 "
                    strSQL = strSQL & " format(c.dt_doc,'yyyyMMdd') as DtdNotaFiscalEmissao,	"
                    strSQL = strSQL & " sum(c.C170_VL_ITEM) as VlnBrutoNotaFiscal , "
                    strSQL = strSQL & " 0.00  as VlnContribPrevidenciaria, "
                    strSQL = strSQL & " 0.00 as VlnContribuicaoSENAR, "
                    strSQL = strSQL & " 0.00 as SEH_VlnContrIncLaborRiscAmb,"
                    strSQL = strSQL & " COD_ITEM"
                    strSQL = strSQL & " into #T3		"
                    ' Same invoice join as single mode, with the filters in a different order. ID
                    ' = CODSEQUENCIAL keeps earlier passes' ARQ2 rows out of this inbox's totals.
                    strSQL = strSQL & " from [" & CNPJCaixaEntrada & "]..r1400 r ,Participante p, RFDCDI_ARQ2 a, [" & CNPJCaixaEntrada & "]..Buffer_C100 c"
                    strSQL = strSQL & " where  convert(varchar(60),c.cod_part) = convert(varchar(60),p.cnpjcpf) "
                    strSQL = strSQL & " and r.cod_item = c.cod_part"
                    strSQL = strSQL & " and ISNULL(p.cpfprodutorrural,cnpjcpf) = convert(varchar(60), a.NusCICNumeroProdutor) "
                    strSQL = strSQL & " and r.ano = c.ano"
                    strSQL = strSQL & " and c.COD_SIT NOT IN ('02','03') "
                    strSQL = strSQL & " and r.mes = c.mes"
                    strSQL = strSQL & " and r.caixaentrada = c.caixaentrada"
                    strSQL = strSQL & " and r.mun = 'P_RURAL'   "
                    strSQL = strSQL & " and c.ano = " & aspas(AnoCompetencia)
                    strSQL = strSQL & " and c.mes = " & aspas(MesCompetencia)
                    strSQL = strSQL & " and c.CaixaEntrada = " & aspas(CaixaEntradaSelecionada)
                    strSQL = strSQL & " and ID = " & aspas(CODSEQUENCIAL)

                    ' The return CFOPs are excluded under the same condition as in single mode.
                    If Apenas_Entradas_Notas_devolução = False Then
                        strSQL = strSQL & " AND C170_cfop not in ('5202','6202','5411','6411') "
                    End If
                    strSQL = strSQL & " group by c.ser, c.num_doc, c.dt_doc,COD_ITEM, a.CdiAquisicaoProdeSocTip"
                    strSQL = strSQL & " order by c.num_doc"
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()

                    strSQL = "insert into RFDCDI_ARQ3 (CdiAquisicaoProdeSocTip,CosNotaFiscalSerie,CosNotaFiscalNumero,DtdNotaFiscalEmissao,VlnBrutoNotaFiscal,VlnContribPrevidenciaria,VlnContribuicaoSENAR,VlnContrIncLaborRiscAmb,id ) "
                    strSQL = strSQL & "select CdiAquisicaoProdeSocTip,CosNotaFiscalSerie,CosNotaFiscalNumero,DtdNotaFiscalEmissao,VlnBrutoNotaFiscal,VlnContribPrevidenciaria,VlnContribuicaoSENAR,SEH_VlnContrIncLaborRiscAmb, " & aspas(CODSEQUENCIAL) & " from #T3"
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()

                    strSQL = ""
                    ' Dropping the three tables lets the next pass recreate them with SELECT INTO,
                    ' which fails when its target table already exists. #local is not dropped.
                    strSQL = strSQL & " drop table #T3"
                    strSQL = strSQL & " drop table #T2"
                    strSQL = strSQL & " drop table #T1"
                    mComandoDB.CommandText = strSQL
                    mComandoDB.ExecuteNonQuery()
                    Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                    ' DoEvents lets the form repaint the progress bar between passes.
                    Application.DoEvents()

                Next

                strSQL = ""
                ' Consolidated header. Grouping by month, year and code merges inboxes that map to
                ' the same code into one line, whose CdiAquisicaoProdeSoc is the highest sequence
                ' among them.
                strSQL = strSQL & " select 86772,"
                strSQL = strSQL & " 105588,"
                strSQL = strSQL & " CdiAquisicaoProdeSoc = max(SEQUENCIAL),"
                strSQL = strSQL & " 105590,"
                strSQL = strSQL & " rtrim(cdimes) as cdimes,"
                strSQL = strSQL & " 105591,"
                strSQL = strSQL & " cdiano,"
                strSQL = strSQL & " 113658,"
                strSQL = strSQL & " cdilocal"
                strSQL = strSQL & " from RFDCDI_ARQ1 "
                ' The bounds are concatenated unquoted; codigo_sequencial_anterior is text such as
                ' "140".
                strSQL = strSQL & " Where SEQUENCIAL > " & codigo_sequencial_anterior
                strSQL = strSQL & " and SEQUENCIAL <= " & CODSEQUENCIAL
                strSQL = strSQL & " and cdimes = " & MesCompetencia
                strSQL = strSQL & " and cdiano = " & AnoCompetencia
                strSQL = strSQL & " group by cdimes,cdiano,cdilocal"

                ' Producers come only from ARQ2 IDs that are the per-code maximum sequence in the
                ' header grouping. When two selected inboxes share a code, only the later pass's
                ' producers are read. Rows are grouped by CIC, CdiAquisicaoProdeSoc and type,
                ' taking the smallest CNPJ and the largest Tip of each group.
                strSQL = strSQL & "  select "
                strSQL = strSQL & " 94282,"
                strSQL = strSQL & " 120569,"
                strSQL = strSQL & " max(CdiAquisicaoProdeSocTip),"
                strSQL = strSQL & " 120570,"
                strSQL = strSQL & " max(CdiAquisicaoProdeSoc),"
                strSQL = strSQL & " 120574,"
                strSQL = strSQL & " rtrim(CdiTipoInscricao_Produtor),"
                strSQL = strSQL & " 120577,"
                strSQL = strSQL & " min(rtrim(NusCNPJProdutor)),"
                strSQL = strSQL & " 120576,"
                strSQL = strSQL & " rtrim(NusCICNumeroProdutor),"
                strSQL = strSQL & " 120573,"
                strSQL = strSQL & " max(CdiTipoAquisProducaoRural) from RFDCDI_ARQ2 "
                strSQL = strSQL & " Where ID in  (select SEQUENCIAL = max(sequencial) from RFDCDI_ARQ1 "
                strSQL = strSQL & " Where SEQUENCIAL > " & codigo_sequencial_anterior
                strSQL = strSQL & " and SEQUENCIAL <= " & CODSEQUENCIAL
                strSQL = strSQL & " and cdimes = " & MesCompetencia
                strSQL = strSQL & " and cdiano = " & AnoCompetencia
                strSQL = strSQL & " group by cdimes,cdiano,cdilocal  ) "
                strSQL = strSQL & " group by NusCICNumeroProdutor,CdiAquisicaoProdeSoc,CdiTipoInscricao_Produtor"

                ' Invoices are limited to the CdiAquisicaoProdeSocTip values chosen per producer
                ' group by the same nested filters as the producer query, so only invoices linked
                ' to those producer rows are written. Identical invoice lines for one Tip collapse
                ' into one.
                strSQL = strSQL & " select 86552,105598,max(CdiAquisicaoProdeSocTipIt),  "
                strSQL = strSQL & " 105599,	rtrim(CdiAquisicaoProdeSocTip),   "
                strSQL = strSQL & " 105600,	rtrim(CosNotaFiscalSerie),    "
                strSQL = strSQL & " 105601,	rtrim(CosNotaFiscalNumero), "
                strSQL = strSQL & " 105602,	rtrim(DtdNotaFiscalEmissao),  "
                strSQL = strSQL & " 105603,	rtrim(VlnBrutoNotaFiscal),   "
                strSQL = strSQL & " 105604,	rtrim(VlnContribPrevidenciaria),"
                strSQL = strSQL & " 105606,	rtrim(VlnContribuicaoSENAR),"
                strSQL = strSQL & " 105605,	rtrim(VlnContrIncLaborRiscAmb)"
                strSQL = strSQL & " from RFDCDI_ARQ3 "
                strSQL = strSQL & " Where CdiAquisicaoProdeSocTip  in ( select  CdiAquisicaoProdeSocTip =  max(CdiAquisicaoProdeSocTip) "
                strSQL = strSQL & "					 from RFDCDI_ARQ2"
                strSQL = strSQL & "					  Where ID in  (select SEQUENCIAL = max(sequencial) "
                strSQL = strSQL & "					  from RFDCDI_ARQ1 "
                strSQL = strSQL & "                      Where SEQUENCIAL > " & codigo_sequencial_anterior
                strSQL = strSQL & "                      and SEQUENCIAL <= " & CODSEQUENCIAL
                strSQL = strSQL & "                      and cdimes = " & MesCompetencia
                strSQL = strSQL & "                      and cdiano = " & AnoCompetencia
                strSQL = strSQL & "					  group by cdimes,cdiano,cdilocal  ) "

                strSQL = strSQL & "					group by NusCICNumeroProdutor,CdiAquisicaoProdeSoc,CdiTipoInscricao_Produtor)"
                strSQL = strSQL & " group by CdiAquisicaoProdeSocTip,CosNotaFiscalSerie,CosNotaFiscalNumero,DtdNotaFiscalEmissao,VlnBrutoNotaFiscal,VlnContribPrevidenciaria,VlnContribuicaoSENAR,VlnContrIncLaborRiscAmb "

                mComandoDB.CommandText = strSQL
                DTAdater.SelectCommand = mComandoDB
                dv_RelDiv.Clear()
                ' The producer and invoice queries repeat the header range, so the three result
                ' tables describe the same set of passes.
                DTAdater.Fill(dv_RelDiv, "lista_Cen")

                ' As in single mode, only the header table gates the three Consolidado files.
                If dv_RelDiv.Tables(0).Rows.Count <> 0 Then
                    If FileIO.FileSystem.FileExists(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "01.txt") Then
                        FileIO.FileSystem.DeleteFile(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "01.txt")
                        Threading.Thread.Sleep(3000)
                    End If
                    ' Named like Consolidado_2024_05_01.txt. Unlike single mode, item 2 (the
                    ' merged maximum sequence) goes into the first parentheses, so each line
                    ' carries the sequence of its own code.
                    Using gw As New StreamWriter(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "01.txt")
                        For i = 0 To dv_RelDiv.Tables(0).Rows.Count - 1  'det_item
                            gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(0))
                            gw.Write(";")
                            gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(1))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(2))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(3))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(4))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(5))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(6))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(0).Rows(i).Item(7))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(Replace(dv_RelDiv.Tables(0).Rows(i).Item(8), " ", ""))
                            gw.WriteLine(")")
                        Next
                    End Using

                    'Saldero Produtor
                    If FileIO.FileSystem.FileExists(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "02.txt") Then
                        FileIO.FileSystem.DeleteFile(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "02.txt")
                        Threading.Thread.Sleep(3000)
                    End If
                    ' Same alternating layout as the single-mode producer file, ending with the
                    ' fixed pair 148095;(1).
                    Using gw As New StreamWriter(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "02.txt")
                        For i = 0 To dv_RelDiv.Tables(1).Rows.Count - 1  'det_item
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(0))
                            gw.Write(";")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(1))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(2))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(3))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(4))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(5))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(6))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(7))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(8))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(9))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(10))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(11))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(1).Rows(i).Item(12))
                            gw.Write(")")
                            gw.WriteLine("148095;(1)")
                        Next
                    End Using


                    If FileIO.FileSystem.FileExists(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "03.txt") Then
                        FileIO.FileSystem.DeleteFile(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "03.txt")
                        Threading.Thread.Sleep(3000)
                    End If
                    ' Same nineteen-column invoice layout as single mode.
                    Using gw As New StreamWriter(CaminhoSalvarAPDATA & "\Consolidado_" & AnoCompetencia & "_" & MesCompetencia & "_" & "03.txt")
                        For i = 0 To dv_RelDiv.Tables(2).Rows.Count - 1  'det_item
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(0))
                            gw.Write(";")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(1))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(2))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(3))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(4))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(5))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(6))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(7))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(8))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(9))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(10))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(11))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(12))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(13))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(14))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(15))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(16))
                            gw.Write(")")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(17))
                            gw.Write(";")
                            gw.Write("(")
                            gw.Write(dv_RelDiv.Tables(2).Rows(i).Item(18))
                            gw.WriteLine(")")
                        Next
                    End Using

                    ' Same log check as single mode; the log covers every pass of the loop.
                    If FileIO.FileSystem.FileExists(mLOG_Erros) Then
                        If MsgBox("Importação concluída com alertas e/ou erros. Deseja abrir agora o arquivo: " & mLOG_Erros & " com os erros agora ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                            Application.DoEvents()
                            Dim strParametro As String = "notepad.exe """ & mLOG_Erros & """"
                            Shell(strParametro, vbMaximizedFocus)
                        End If
                    Else
                        MsgBox("Relatório gerado " & CaminhoSalvarAPDATA)
                    End If

                End If
            End If
            ' Runs in both modes once the selection check passes: it resets the progress bar,
            ' closes DTConnection1 if it is still open, and restores the cursor.
            Me.ProgressBar1.Value = 0
            If DTConnection1.State = ConnectionState.Open Then DTConnection1.Close()
            Cursor.Current = Cursors.Default
        End If
        ' Closes the connection opened on ConnectionStringDB2 at the start, on every path that got
        ' past the folder dialog.
        If mConexaoDB.State = ConnectionState.Open Then mConexaoDB.Close()


    End Sub

End Class
