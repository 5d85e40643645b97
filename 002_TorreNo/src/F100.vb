Imports System.Data.Common
Imports RaldaTor


''' <summary>
''' One instance serves one CaixaEntrada, and every query filters on it. The public string fields
''' below act as a shared record: callers fill them before calling the select, insert, update,
''' delete or flag methods, which read those fields to build both the values and the WHERE keys.
''' Each method opens the single connection if it is closed, runs on the shared command, and closes
''' the connection again in Finally. Errors are shown with MsgBox rather than thrown, so the Boolean
''' methods report failure as False.
''' </summary>
Public Class F100

    ''' <summary>
    ''' Its aspas and SQLDecimal results are concatenated directly into the SQL text throughout the
    ''' class.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' This is the only connection for the instance, and its connection string is fixed in the
    ''' constructor. Every method closes it in Finally, so no method may rely on it staying open
    ''' after another call.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Every method shares this command and rewrites CommandText each time. Each one clears
    ''' Parameters first, because OleDb binds "?" markers by position and leftover parameters from
    ''' an earlier call would shift or add values.
    ''' </summary>
    Dim cmd As New OleDb.OleDbCommand
    Dim objTran As OleDb.OleDbTransaction
    ''' <summary>
    ''' Holds the "Tabela" table bound to the grid and the "Table"/"Table1" tables handed out by the
    ''' report method. The tables stay owned here, so later calls clear and refill the same objects.
    ''' </summary>
    Dim DataSet As New DataSet()
    Dim dtAdapter As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' This reader is reused across methods; where a Finally checks IsClosed, it closes a reader
    ''' left open after an exception.
    ''' </summary>
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Set by the constructor, used as the first filter of every query and as the key column on
    ''' insert.
    ''' </summary>
    Dim CaixaEntrada As String = ""
    ''' <summary>
    ''' Record fields, all strings. Callers set them before SelectRegistroF100, IncluirRegistroF100,
    ''' AlterarRegistroF100, ExcluirRegistroF100 or NaoUtilizaF100, and SelectRegistroF100 writes
    ''' the found row back into them. Amounts and rates go through SQLDecimal, DT_OPER through
    ''' CDate, and the rest through aspas.
    ''' </summary>
    Public REG As String = "", IND_OPER As String = "", COD_PART As String = "", COD_ITEM As String = "", DT_OPER As String = "", VL_OPER As String = "", CST_PIS As String = "", VL_BC_PIS As String = "", ALIQ_PIS As String = "", VL_PIS As String = "", CST_COFINS As String = "",
    VL_BC_COFINS As String = "", ALIQ_COFINS As String = "", VL_COFINS As String = "", NAT_BC_CRED As String = "", IND_ORIG_CRED As String = "", COD_CTA As String = "", COD_CCUS As String = "", DESC_DOC_OPER As String = "", CodContribuicao As String = "",
    NatRecPIS As String = "", NatRecCOFINS As String = "", CodCred As String = ""
    ''' <summary>
    ''' MES and ANO scope every query. RAZAOSOCIAL through BAIRRO are only written on insert into
    ''' the PART_ columns, and RAZAOSOCIAL is refilled from the joined Nome column by
    ''' SelectRegistroF100.
    ''' </summary>
    Public MES As String = "", ANO As String = "", RAZAOSOCIAL As String = "", ENDERECO As String = "", NUMERO As String = "", CODMUNICIPIO As String = "", CODPAIS As String = "", IE As String = "", CODSUFRAMA As String = "", COMPLEMENTO As String = "", UF As String = "", BAIRRO As String = ""

#Region " FUNÇÕES "

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, _
                   ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, _
                   ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        ' The SPED string wins whenever it has any non-blank text: "" or "   " trims to length 0
        ' and leaves the CENTRALIZADOR string in place. Passing Nothing for it raises
        ' NullReferenceException at Trim.
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        If ConnectionStringSPED.Trim.Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Fills cmbDesc with a blank entry followed by each distinct non-empty DESC_DOC_OPER used for
    ''' COD_CTA in the month before Mes/Ano. If an error occurs after the clear, the combo may be
    ''' left empty or partly filled, and a MsgBox is shown.
    ''' </summary>
    Public Sub BuscaUltimaCOD_CTADescricao(ByVal COD_CTA As String, ByVal cmbDesc As ComboBox, ByVal Mes As String, ByVal Ano As String)
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Mes and Ano are strings converted implicitly. Mes "1" with Ano "N" becomes Mes "12"
            ' and Ano N-1, while Mes "5" becomes "4". Non-numeric text raises
            ' InvalidCastException, which the generic handler below catches.
            If Mes = 1 Then
                Mes = 12
                Ano = Ano - 1
            Else
                Mes = Mes - 1
            End If
            SQL = "select distinct DESC_DOC_OPER from F100 with (nolock)"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and COD_CTA = " & Funcoes.aspas(COD_CTA)
            SQL += " and Ano = " & Funcoes.aspas(Ano)
            SQL += " and Mes = " & Funcoes.aspas(Mes)
            ' Rows with an empty description are dropped, so the only blank choice is the one
            ' added at the top.
            SQL += " and LEN(DESC_DOC_OPER) <> 0 "
            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            cmbDesc.Items.Clear()
            cmbDesc.Items.Add("")
            While RS.Read()
                cmbDesc.Items.Add(RS("DESC_DOC_OPER"))
            End While
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists every distinct non-empty COD_CTA used by this inbox in any period, with a blank first
    ''' item. COD_CTA is passed ByRef, but only its Items are changed.
    ''' </summary>
    Public Sub BuscaUltimaCOD_CTA(ByVal NAT_BC_CRED As String, ByRef COD_CTA As ComboBox, ByVal IND_OPER As String)
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "select distinct COD_CTA "
            SQL += "from F100 with (nolock) "
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' IND_OPER "0" narrows the search by NAT_BC_CRED. Any other value, including "",
            ' narrows it by IND_OPER instead, and NAT_BC_CRED is then ignored.
            If IND_OPER = "0" Then
                SQL += " and NAT_BC_CRED = " & Funcoes.aspas(NAT_BC_CRED)
            Else
                SQL += " and IND_OPER = " & Funcoes.aspas(IND_OPER)
            End If
            SQL += " and  LEN(COD_CTA) <> 0"
            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            COD_CTA.Items.Clear()
            COD_CTA.Items.Add("")
            While RS.Read()
                COD_CTA.Items.Add(RS("COD_CTA"))
            End While
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a row by the key held in the record fields (period, IND_OPER, COD_PART, COD_ITEM,
    ''' DT_OPER, both CSTs, NAT_BC_CRED, COD_CTA and both rates) and, if found, copies its columns
    ''' back into the fields. True only means the query ran: with no match, the fields keep the
    ''' caller's values. On error it returns False.
    ''' </summary>
    Public Function SelectRegistroF100() As Boolean
        SelectRegistroF100 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT f.*, c.Nome "
            SQL += " FROM F100 f (nolock)"
            SQL += " INNER JOIN TORROREXCaixaEntrada c ON ( f.CaixaEntrada = c.Identificacao )"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            cmd.Parameters.Clear()
            ' The two "?" markers are bound by position, so ANO must be added before MES and no
            ' other "?" may appear before them in the text.
            SQL += " AND f.ANO=?"
            SQL += " AND f.MES=?"
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            SQL += " AND f.IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL += " AND f.COD_PART=" & Funcoes.aspas(COD_PART)
            SQL += " AND f.COD_ITEM=" & Funcoes.aspas(COD_ITEM)
            ' DT_OPER is parsed with CDate under the current culture and rewritten as yyyy/MM/dd.
            ' Empty or unparseable text throws, and the function returns False through the generic
            ' handler.
            SQL += " AND f.DT_OPER=" & Funcoes.aspas(Format(CDate(DT_OPER), "yyyy/MM/dd"))
            SQL += " AND f.CST_PIS=" & Funcoes.aspas(CST_PIS)
            SQL += " AND f.CST_COFINS=" & Funcoes.aspas(CST_COFINS)
            SQL += " AND f.NAT_BC_CRED=" & Funcoes.aspas(NAT_BC_CRED)
            SQL += " AND f.COD_CTA=" & Funcoes.aspas(COD_CTA)
            SQL += " AND f.ALIQ_PIS=" & Funcoes.SQLDecimal(ALIQ_PIS)
            SQL += " AND f.ALIQ_COFINS=" & Funcoes.SQLDecimal(ALIQ_COFINS)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first matching row is read; any further matches are ignored.
            If RS.Read Then
                IND_OPER = RS("IND_OPER").ToString.Trim
                COD_PART = RS("COD_PART").ToString.Trim
                COD_ITEM = RS("COD_ITEM").ToString.Trim
                DT_OPER = RS("DT_OPER").ToString.Trim
                VL_OPER = RS("VL_OPER").ToString.Trim
                CST_PIS = RS("CST_PIS").ToString.Trim
                VL_BC_PIS = RS("VL_BC_PIS").ToString.Trim
                ALIQ_PIS = RS("ALIQ_PIS").ToString.Trim
                VL_PIS = RS("VL_PIS").ToString.Trim
                CST_COFINS = RS("CST_COFINS").ToString.Trim
                VL_BC_COFINS = RS("VL_BC_COFINS").ToString.Trim
                ALIQ_COFINS = RS("ALIQ_COFINS").ToString.Trim
                VL_COFINS = RS("VL_COFINS").ToString.Trim
                NAT_BC_CRED = RS("NAT_BC_CRED").ToString.Trim
                IND_ORIG_CRED = RS("IND_ORIG_CRED").ToString.Trim
                COD_CTA = RS("COD_CTA").ToString.Trim
                COD_CCUS = RS("COD_CCUS").ToString.Trim
                DESC_DOC_OPER = RS("DESC_DOC_OPER").ToString.Trim
                CodContribuicao = RS("CodContribuicao").ToString.Trim
                NatRecPIS = RS("NatRecPIS").ToString.Trim
                NatRecCOFINS = RS("NatRecCOFINS").ToString.Trim
                CodCred = RS("CodCred").ToString.Trim
                MES = RS("MES").ToString.Trim
                ANO = RS("ANO").ToString.Trim
                ' RAZAOSOCIAL comes from the joined TORROREXCaixaEntrada.Nome, not from PART_NOME.
                ' Because the join is inner, a row whose inbox has no entry in that table is not
                ' found at all.
                RAZAOSOCIAL = RS("Nome").ToString.Trim

            End If
            RS.Close()
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            ' This runs after an Exit Function too, so the reader and connection are released on
            ' every path.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Inserts one row built from the record and participant fields. CaixaEntradaMatriz is the
    ''' first 8 characters of CaixaEntrada: "ABCDEFGH01" gives "ABCDEFGH", and a shorter value is
    ''' taken whole. Returns True only after ExecuteNonQuery succeeds.
    ''' </summary>
    Public Function IncluirRegistroF100(ByVal TSPED As String, ByVal PRD As String) As Boolean
        IncluirRegistroF100 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            ' The column list and the VALUES list below are matched by position, so a new column
            ' must be added at the same place in both.
            SQL = "INSERT INTO F100("
            SQL += "CaixaEntrada,"
            SQL += "CaixaEntradaMatriz,"
            SQL += "PART_NOME,"
            SQL += "PART_ENDERECO,"
            SQL += "PART_NUM,"
            SQL += "PART_BAIRRO,"
            SQL += "PART_COD_MUN,"
            SQL += "PART_COD_PAIS,"
            SQL += "PART_IE,"
            SQL += "PART_SUFRAMA,"
            SQL += "PART_COMPL,"
            SQL += "PART_UF,"
            SQL += "ANO,"
            SQL += "MES,"
            SQL += "IND_OPER,"
            SQL += "COD_PART,"
            SQL += "COD_ITEM,"
            SQL += "DT_OPER,"
            SQL += "VL_OPER,"
            SQL += "CST_PIS,"
            SQL += "VL_BC_PIS,"
            SQL += "ALIQ_PIS,"
            SQL += "VL_PIS,"
            SQL += "CST_COFINS,"
            SQL += "VL_BC_COFINS,"
            SQL += "ALIQ_COFINS,"
            SQL += "VL_COFINS,"
            SQL += "NAT_BC_CRED,"
            SQL += "IND_ORIG_CRED,"
            SQL += "COD_CTA,"
            SQL += "COD_CCUS,"
            SQL += "DESC_DOC_OPER,"
            SQL += "CodContribuicao,"
            SQL += "NatRecPIS,"
            SQL += "NatRecCOFINS,"
            SQL += "CodCred"
            SQL += ") VALUES ("
            SQL += Funcoes.aspas(CaixaEntrada) & ","
            SQL += Funcoes.aspas(Microsoft.VisualBasic.Left(CaixaEntrada, 8)) & ","
            SQL += Funcoes.aspas(RAZAOSOCIAL) & ","
            SQL += Funcoes.aspas(ENDERECO) & ","
            SQL += Funcoes.aspas(NUMERO) & ","
            SQL += Funcoes.aspas(BAIRRO) & ","
            SQL += Funcoes.aspas(CODMUNICIPIO) & ","
            SQL += Funcoes.aspas(CODPAIS) & ","
            SQL += Funcoes.aspas(IE) & ","
            SQL += Funcoes.aspas(CODSUFRAMA) & ","
            SQL += Funcoes.aspas(COMPLEMENTO) & ","
            SQL += Funcoes.aspas(UF) & ","
            ' These two markers take ANO and MES in the order the parameters are added next; every
            ' other value is literal text.
            SQL += "?,"
            SQL += "?,"
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            SQL += Funcoes.aspas(IND_OPER) & ","
            SQL += Funcoes.aspas(COD_PART) & ","
            SQL += Funcoes.aspas(COD_ITEM) & ","
            ' The same date handling as the select applies: the text must parse with CDate, or the
            ' insert is abandoned with False.
            SQL += Funcoes.aspas(Format(CDate(DT_OPER), "yyyy/MM/dd")) & ","
            SQL += Funcoes.SQLDecimal(VL_OPER) & ","
            SQL += Funcoes.aspas(CST_PIS) & ","
            SQL += Funcoes.SQLDecimal(VL_BC_PIS) & ","
            SQL += Funcoes.SQLDecimal(ALIQ_PIS) & ","
            SQL += Funcoes.SQLDecimal(VL_PIS) & ","
            SQL += Funcoes.aspas(CST_COFINS) & ","
            SQL += Funcoes.SQLDecimal(VL_BC_COFINS) & ","
            SQL += Funcoes.SQLDecimal(ALIQ_COFINS) & ","
            SQL += Funcoes.SQLDecimal(VL_COFINS) & ","
            SQL += Funcoes.aspas(NAT_BC_CRED) & ","
            SQL += Funcoes.aspas(IND_ORIG_CRED) & ","
            SQL += Funcoes.aspas(COD_CTA) & ","
            SQL += Funcoes.aspas(COD_CCUS) & ","
            SQL += Funcoes.aspas(DESC_DOC_OPER) & ","
            SQL += Funcoes.aspas(CodContribuicao) & ","
            SQL += Funcoes.aspas(NatRecPIS) & ","
            SQL += Funcoes.aspas(NatRecCOFINS) & ","
            SQL += Funcoes.aspas(CodCred)
            SQL += ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            IncluirRegistroF100 = True
        Catch ex As OleDb.OleDbException
            ' Any database error whose text contains "PK" is reported as a duplicate entry; other
            ' errors show the provider message. Either way the function exits with False.
            If ex.ToString.Contains("PK") Then
                MsgBox("Erro No Banco de Dados: Duplicidade no Registro Inserido! Ja existe um Lançamento com os mesmos Participante, Item, e CST Pis/Cofins Lançados! Favor verificar!", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Else
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            End If
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Updates the row identified by the current field values. The same fields feed both SET and
    ''' WHERE, so key columns are rewritten with their own values and cannot be changed here;
    ''' changing a key field first simply targets a different row. Returns True once the statement
    ''' runs, even if it matched no row.
    ''' </summary>
    Public Function AlterarRegistroF100() As Boolean
        AlterarRegistroF100 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "UPDATE F100"
            SQL += " SET"
            SQL += " IND_OPER=" & Funcoes.aspas(IND_OPER) & ","
            SQL += " COD_PART=" & Funcoes.aspas(COD_PART) & ","
            SQL += " COD_ITEM=" & Funcoes.aspas(COD_ITEM) & ","
            SQL += " DT_OPER=" & Funcoes.aspas(Format(CDate(DT_OPER), "yyyy/MM/dd")) & ","
            SQL += " VL_OPER=" & Funcoes.SQLDecimal(VL_OPER) & ","
            SQL += " CST_PIS=" & Funcoes.aspas(CST_PIS) & ","
            SQL += " VL_BC_PIS=" & Funcoes.SQLDecimal(VL_BC_PIS) & ","
            SQL += " ALIQ_PIS=" & Funcoes.SQLDecimal(ALIQ_PIS) & ","
            SQL += " VL_PIS=" & Funcoes.SQLDecimal(VL_PIS) & ","
            SQL += " CST_COFINS=" & Funcoes.aspas(CST_COFINS) & ","
            SQL += " VL_BC_COFINS=" & Funcoes.SQLDecimal(VL_BC_COFINS) & ","
            SQL += " ALIQ_COFINS=" & Funcoes.SQLDecimal(ALIQ_COFINS) & ","
            SQL += " VL_COFINS=" & Funcoes.SQLDecimal(VL_COFINS) & ","
            SQL += " NAT_BC_CRED=" & Funcoes.aspas(NAT_BC_CRED) & ","
            SQL += " IND_ORIG_CRED=" & Funcoes.aspas(IND_ORIG_CRED) & ","
            SQL += " COD_CTA=" & Funcoes.aspas(COD_CTA) & ","
            SQL += " COD_CCUS=" & Funcoes.aspas(COD_CCUS) & ","
            SQL += " DESC_DOC_OPER=" & Funcoes.aspas(DESC_DOC_OPER) & ","
            SQL += " CodContribuicao=" & Funcoes.aspas(CodContribuicao) & ","
            SQL += " NatRecPIS=" & Funcoes.aspas(NatRecPIS) & ","
            SQL += " NatRecCOFINS=" & Funcoes.aspas(NatRecCOFINS) & ","
            SQL += " CodCred=" & Funcoes.aspas(CodCred)
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Unlike SelectRegistroF100, this WHERE omits ALIQ_PIS and ALIQ_COFINS, so rows that
            ' differ only in rates are all updated.
            SQL += " AND ANO=?"
            SQL += " AND MES=?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            SQL += " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL += " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL += " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM)
            SQL += " AND DT_OPER=" & Funcoes.aspas(Format(CDate(DT_OPER), "yyyy/MM/dd"))
            SQL += " AND CST_PIS=" & Funcoes.aspas(CST_PIS)
            SQL += " AND CST_COFINS=" & Funcoes.aspas(CST_COFINS)
            SQL += " AND NAT_BC_CRED=" & Funcoes.aspas(NAT_BC_CRED)
            SQL += " AND COD_CTA=" & Funcoes.aspas(COD_CTA)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            AlterarRegistroF100 = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the rows matching the same key as AlterarRegistroF100, rates excluded. True means
    ''' the statement ran, not that a row was removed.
    ''' </summary>
    Public Function ExcluirRegistroF100() As Boolean
        ExcluirRegistroF100 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "DELETE F100"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=?"
            SQL += " AND MES=?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            SQL += " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
            SQL += " AND COD_PART=" & Funcoes.aspas(COD_PART)
            SQL += " AND COD_ITEM=" & Funcoes.aspas(COD_ITEM)
            SQL += " AND DT_OPER=" & Funcoes.aspas(Format(CDate(DT_OPER), "yyyy/MM/dd"))
            SQL += " AND CST_PIS=" & Funcoes.aspas(CST_PIS)
            SQL += " AND CST_COFINS=" & Funcoes.aspas(CST_COFINS)
            SQL += " AND NAT_BC_CRED=" & Funcoes.aspas(NAT_BC_CRED)
            SQL += " AND COD_CTA=" & Funcoes.aspas(COD_CTA)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ExcluirRegistroF100 = True
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Stores NaoUtilizado on the automatic rows matching the current key fields; rows with any
    ''' other DESC_DOC_OPER are not touched. COD_CTA is not part of this key. ANO and MES are
    ''' concatenated as text rather than bound as parameters. Errors are only shown, and no result
    ''' is returned.
    ''' </summary>
    Public Sub NaoUtilizaF100(ByVal NaoUtilizado As String)
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = " UPDATE  F100 "
            SQL += " SET    NaoUtilizado = " & Funcoes.aspas(NaoUtilizado)
            SQL += " WHERE  CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND    ANO = " & Funcoes.aspas(ANO)
            SQL += " AND    MES = " & Funcoes.aspas(MES)
            SQL += " AND    IND_OPER = " & Funcoes.aspas(IND_OPER)
            SQL += " AND    COD_PART = " & Funcoes.aspas(COD_PART)
            SQL += " AND    COD_ITEM = " & Funcoes.aspas(COD_ITEM)
            SQL += " AND    DT_OPER = " & Funcoes.aspas(Format(CDate(DT_OPER), "yyyy/MM/dd"))
            SQL += " AND    CST_PIS = " & Funcoes.aspas(CST_PIS)
            SQL += " AND    CST_COFINS = " & Funcoes.aspas(CST_COFINS)
            SQL += " AND    NAT_BC_CRED = " & Funcoes.aspas(NAT_BC_CRED)
            ' This literal must stay identical to the one in PopulaGridF100 and
            ' VericaF100DespesasFrtSegOutDaAutomaticos, because all three use it to recognise
            ' automatically created rows.
            SQL += " AND    DESC_DOC_OPER	= '*** despesas frt+seg+outda automatico ***'"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Binds dgv to this period's F100 rows through the shared DataSet's "Tabela" table. Columns
    ''' are cleared first so the grid regenerates them from the query.
    ''' </summary>
    Public Sub PopulaGridF100(ByRef dgv As DataGridView)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' For automatic rows, COD_ITEM is shown blank while COD_ITEM_Original keeps the stored
            ' value, which the key-based methods need when such a row is selected. A NULL
            ' NaoUtilizado is shown as "", so the grid never receives DBNull for that column.
            SQL = "SELECT " _
                & " IND_OPER, " _
                & " COD_PART, " _
                & " COD_ITEM = Case When DESC_DOC_OPER	= '*** despesas frt+seg+outda automatico ***' then '' else COD_ITEM end, " _
                & " COD_ITEM_Original = COD_ITEM , " _
                & " DT_OPER, " _
                & " VL_OPER = convert(varchar(20), " _
                & " VL_OPER), " _
                & " CST_PIS, " _
                & " CST_COFINS, " _
                & " NAT_BC_CRED, " _
                & " NaoUtilizado = isnull(NaoUtilizado, ''), " _
                & " COD_CTA, " _
                & " ALIQ_PIS, " _
                & " ALIQ_COFINS" _
                & " FROM F100 (nolock)"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO = " & Funcoes.aspas(ANO)
            SQL += " AND MES = " & Funcoes.aspas(MES)
            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Fill appends to an existing table, so its rows are cleared first. Keeping the same
            ' table object leaves the grid's binding in place.
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables("Tabela").Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            If DB.State = System.Data.ConnectionState.Open Then DB.Close()
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = System.Data.ConnectionState.Open Then DB.Close()
        End Try
    End Sub




    ''' <summary>
    ''' Reports outgoing document items whose freight, insurance and other-expenses values add up to
    ''' more than zero. Detail rows come back through DatatableF100, and totals per TipoOperacao and
    ''' CST through DatatableResumo. Both tables belong to the shared DataSet, so the next call
    ''' clears them in place. With Div "S", both results keep only rows whose NatRecNota differs
    ''' from NatRecCad and whose CST is not 01 or 49.
    ''' </summary>
    Public Sub RelF100DespesasFrtSegOutDaAutomaticos(ByRef DatatableF100 As DataTable, _
                                                     ByRef DatatableResumo As DataTable, Optional ByVal Div As String = "N")
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "	SELECT	COD_PART,"
            SQL += "	        DT_DOC,"
            SQL += "			R150_PART_NOME,"
            SQL += "			NUM_DOC,"
            SQL += "			COD_MOD,"
            SQL += "			C170_COD_ITEM,"
            SQL += "			C170_DESCR_COMPL,"
            SQL += " 	        TipoOperacao =  case When C170_CST_PIS in ('01', '02', '03') then '01 - Sujeito a Pagamento' else '02 - Não Sujeito a Pagamento' end,"
            ' Missing values count as zero. Freight 10, insurance 5 and NULL other expenses give
            ' VL_OPER 15. With CST 01 and rate 2, the base is 15 and VL_PIS is 15 * 2/100 = 0.3,
            ' while CST 06 gives base 0 and tax 0.
            SQL += "			VL_OPER			= isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0),"
            SQL += "			NatRecNota = NatRec,"
            SQL += "			NatRecCad = NatRec,"
            SQL += "			C170_VL_FRT,"
            SQL += "			C170_VL_SEG,"
            SQL += "			C170_VL_OUT_DA,"
            SQL += "			C170_VL_BC_PIS = case When C170_CST_PIS in ('01', '02', '03') then isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0) else '0' end,"
            SQL += "			C170_CST_PIS ,"
            SQL += "			C170_ALIQ_PIS,"
            SQL += "			C170_VL_PIS = case When C170_CST_PIS in ('01', '02', '03') then (isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0)) * (C170_ALIQ_PIS /100) else '0' end,"
            SQL += "			C170_ALIQ_COFINS,"
            SQL += "			C170_VL_COFINS = case When C170_CST_PIS in ('01', '02', '03') then (isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0)) * (C170_ALIQ_COFINS /100) else '0' end,"
            SQL += "            Observacao = 'Neste Relatório são apresentadas Notas Fiscais de Saidas com CFOP 5922 ou 6922, os campo CST e Alíquota do Cadastro de Produtos Federal o VL_OPER é composto de Frete + Seguro + Despesas .'"
            ' The whole batch runs as one command on one connection, so the temp table #t lives
            ' long enough for the updates and both final selects.
            SQL += "	into #t "
            SQL += "	FROM	Buffer_c100 a (NOLOCK) "
            SQL += "	WHERE 	a.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)
            SQL += "	AND		a.Mes			= " & Funcoes.aspas(MES)
            SQL += "	AND		a.Ano			= " & Funcoes.aspas(ANO)
            SQL += "	and		a.IND_OPER			= '1'"
            SQL += "	and		a.C170_VL_ITEM			<> 0"
            SQL += "	and		a.COD_SIT not in ('02', '03')"
            ' Items whose CFOP starts with 59 or 69 are excluded, except 5922 and 6922. The list
            ' below removes further CFOPs even when they pass this test.
            SQL += "	and		(left(a.C170_CFOP, 2) not in ('59', '69') or a.C170_CFOP	in ('5922', '6922')	)"
            SQL += "	AND		 (isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0)) >0"
            SQL += "	and		a.C170_CFOP not in ('5202', '6202', '5411', '6411', '5556', '6556', '5209', '5929', '6929')"
            ' NatRecCad starts blank for every row, and only rows matched by the next update get a
            ' value. Unmatched rows keep "" and can therefore differ from NatRecNota when Div is
            ' "S".
            SQL += " Update #t"
            SQL += " set NatRecCad = ''"
            SQL += " Update #t"
            ' Rows whose product has a ProdutosFederal entry valid on DT_DOC with IndAtivProd '1'
            ' take the CST, rates and NatRecCad from that entry, and their base and taxes are
            ' recomputed. This happens only when the inbox has PRD 'S' in the linked
            ' TORROREXCaixaEntrada; otherwise the document's own values stay.
            SQL += " set TipoOperacao =  case When CSTPisSaida in ('01', '02', '03') then '01 - Sujeito a Pagamento' else '02 - Não Sujeito a Pagamento' end,	"
            SQL += " 	C170_CST_PIS = CSTPisSaida,"
            SQL += " 	C170_ALIQ_PIS = f.LRealPISAliqSaida,"
            SQL += " 	C170_VL_BC_PIS = case When CSTPisSaida in ('01', '02', '03') then isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0) else '0' end,			"
            SQL += " 	C170_VL_PIS = case When CSTPisSaida in ('01', '02', '03') then (isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0)) * (LRealPISAliqSaida /100) else '0' end,			"
            SQL += " 	C170_ALIQ_COFINS = f.LRealCOFINSAliqSaida,"
            SQL += " 	C170_VL_COFINS =  case When CSTPisSaida in ('01', '02', '03') then (isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0)) * (LRealCOFINSAliqSaida /100) else '0' end,	"
            SQL += " 	NatRecCad				= case when IndAtivProd = 'I' then f.NatRecPIS0 else f.NatRecPIS end "
            SQL += " from ProdutosFederal f"
            SQL += " Where Produto = C170_COD_ITEM"
            SQL += " and DT_DOC between VigenciaInicio	and VigenciaFinal"
            SQL += " and '1' = IndAtivProd "
            SQL += " and exists (select 1 from BRANCO.MYGASGER.dbo.TORROREXCaixaEntrada where identificacao = " & Funcoes.aspas(CaixaEntrada) & " and PRD = 'S')"

            ' The first result set holds the detail rows, which Fill names "Table".
            SQL += " SELECT  *"
            SQL += " from #t "
            If Div = "S" Then
                SQL += " WHERE ((NatRecNota <> NatRecCad) and C170_CST_PIS not in ('01','49'))"
            End If
            ' The second result set, named "Table1" by Fill, sums VL_OPER, VL_PIS and VL_COFINS
            ' per TipoOperacao and CST. It uses the same Div filter, so the totals match the
            ' detail.
            SQL += "	SELECT	TipoOperacao,"
            SQL += "			C170_CST_PIS,"
            SQL += "			VL_OPER = sum(VL_OPER),"
            SQL += "			C170_VL_PIS = sum(C170_VL_PIS),"
            SQL += "			C170_VL_COFINS = sum(C170_VL_COFINS)"
            SQL += "	FROM #t"
            If Div = "S" Then
                SQL += " WHERE ((NatRecNota <> NatRecCad) and C170_CST_PIS not in ('01','49'))"
            End If
            SQL += "	GROUP BY TipoOperacao, C170_CST_PIS"
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            cmd.Parameters.Clear()
            ' Fill appends, so both tables are emptied before refilling. On the first call neither
            ' table exists yet, and Fill creates them.
            If DataSet.Tables.Contains("Table") Then DataSet.Tables("Table").Clear()
            If DataSet.Tables.Contains("Table1") Then DataSet.Tables("Table1").Clear()
            dtAdapter.Fill(DataSet)
            DatatableF100 = DataSet.Tables("Table")
            DatatableResumo = DataSet.Tables("Table1")
            If DB.State = System.Data.ConnectionState.Open Then DB.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = System.Data.ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when this period already has at least one automatic row, identified by the
    ''' fixed DESC_DOC_OPER text. Errors show a MsgBox and yield False.
    ''' </summary>
    Public Function VericaF100DespesasFrtSegOutDaAutomaticos() As Boolean
        VericaF100DespesasFrtSegOutDaAutomaticos = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT * FROM F100 (nolock)"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND ANO=?"
            SQL += " AND MES=?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ANO", ANO)
            cmd.Parameters.AddWithValue("@MES", MES)
            SQL += " AND DESC_DOC_OPER	= '*** despesas frt+seg+outda automatico ***'"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                VericaF100DespesasFrtSegOutDaAutomaticos = True
            End If
            RS.Close()
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = System.Data.ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function


#End Region
End Class
