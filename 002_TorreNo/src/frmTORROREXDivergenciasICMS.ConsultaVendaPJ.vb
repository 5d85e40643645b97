' Builds, without running it, a SQL Server query that lists item lines from Buffer_C100 for one
' CaixaEntrada and one month and year, with computed value columns. The text is returned to the
' caller through the ByRef sql argument.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Any earlier contents of sql are discarded, because the first assignment replaces them. The
    ''' three filter values are wrapped by Funcoes.aspas before being placed into the text.
    ''' </summary>
    Private Sub MontaSelectNotasVendaPJ(ByRef sql As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String)
        sql = " SELECT "
        sql = sql & " NUM_DOC as Numero,"
        sql = sql & " SER as Serie, "
        sql = sql & " DT_DOC as DataEmissao,"
        sql = sql & " COD_PART as CNPJ,"
        sql = sql & " R150_PART_NOME as RazaoSocial, "
        sql = sql & " C170_COD_ITEM as Produto,"
        sql = sql & " C170_DESCR_COMPL as Descricao,"
        sql = sql & " C170_CFOP as CFOP, "
        ' Each part goes through isnull, so a missing amount counts as zero: item 100, IPI 10, ST
        ' 5 and the rest null gives 115.
        sql = sql & " ValorItem = (isnull(C170_VL_ITEM,0) + isnull(C170_VL_IPI,0) + isnull(C170_VL_ICMS_ST,0) + isnull(VL_ICMS_ST_FCP,0) + isnull(C170_VL_IPI_DEVOL,0)),"
        ' The vbTab only adds whitespace to the SQL. Item 100, discount 10, freight 5 and IPI 10,
        ' with the rest null, gives 105.
        sql = sql & " ValorContabil" & vbTab & "= "
        sql = sql & " isnull(C170_VL_ITEM,0) - "
        sql = sql & " isnull(C170_VL_DESC,0) +"
        sql = sql & " isnull(C170_VL_FRT,0) +"
        sql = sql & " isnull(C170_VL_SEG,0) +"
        sql = sql & " isnull(C170_VL_OUT_DA,0) +"
        sql = sql & " isnull(C170_ValorII,0) + "
        sql = sql & " isnull(C170_VL_ICMS_ST,0) +"
        sql = sql & " ISNULL(VL_ICMS_ST_FCP,0) +"
        sql = sql & " isnull(C170_VL_IPI_DEVOL,0) +"
        sql = sql & " isnull(C170_VL_IPI,0),"
        sql = sql & " ValorFrete = isnull(C170_VL_FRT,0),"
        sql = sql & " ValorItemFrete = isnull(C170_VL_ITEM,0) + isnull(C170_VL_FRT,0),"
        ' This repeats ValorContabil and then adds freight a second time, so the same example
        ' gives 110.
        sql = sql & " ValorContabilFrete = "
        sql = sql & " isnull(C170_VL_ITEM,0) - "
        sql = sql & " isnull(C170_VL_DESC,0) +"
        sql = sql & " isnull(C170_VL_FRT,0) +"
        sql = sql & " isnull(C170_VL_SEG,0) +"
        sql = sql & " isnull(C170_VL_OUT_DA,0) +"
        sql = sql & " isnull(C170_ValorII,0) + "
        sql = sql & " isnull(C170_VL_ICMS_ST,0) +"
        sql = sql & " ISNULL(VL_ICMS_ST_FCP,0) +"
        sql = sql & " isnull(C170_VL_IPI_DEVOL,0) +"
        sql = sql & " isnull(C170_VL_IPI,0) +"
        sql = sql & " isnull(C170_VL_FRT,0)"
        sql = sql & " from Buffer_C100 "
        sql += " WHERE CaixaEntrada          = " & Funcoes.aspas(CaixaEntrada)
        ' The period is matched on DT_E_S, falling back to DT_DOC when DT_E_S is null.
        sql += " and    month(isnull(DT_E_S, DT_DOC)) =  " & Funcoes.aspas(Mes)
        sql += " and    year(isnull(DT_E_S, DT_DOC)) = " & Funcoes.aspas(Ano)
        ' A row must pass every fixed filter below, including a COD_PART exactly 14 characters
        ' long.
        sql = sql & " AND   C170_CFOP in ('5102','5405','6102','6404')"
        sql = sql & " AND   Status = 'C'"
        sql = sql & " AND   IND_OPER = '1'"
        sql = sql & " AND   COD_MOD  = '55'"
        sql = sql & " AND   COD_SIT not in ('02','03','04','05') "
        sql = sql & " AND   len(COD_PART) = 14"
        ' Participants registered under the DORMENIA economic group are excluded. The lookup goes
        ' through the [BRANCO] linked server, so that server must be reachable for the query to
        ' run.
        sql = sql & " AND   not exists (select 1 from [BRANCO].[MYGASGER].DBO.TorrorexCaixaEntrada c where COD_PART = c.Identificacao and GrupoEconomico ='DORMENIA')"
        ' Rows come out by document date, then number, then participant name.
        sql = sql & " order by DT_DOC, NUM_DOC, R150_PART_NOME"
    End Sub




End Class
