' Loads one service invoice, picked by the class's key fields, either from the A100 and A170
' tables or from Buffer_A100. Header values are copied into the class's fields, and items go into
' a "TabItens" table added to the caller's DataSet. PopulaDadosGeralNF builds SQL with ten
' positional placeholders, and AdicionaParametrosNota fills them from the same key fields, so both
' must list the keys in the same order. The connection DB, command cmd, reader RS and SQL string
' are class members shared by every query, and the connection is closed when the load ends.
Imports System.Data.OleDb
Imports TORROREXFuncoes


Partial Public Class NFServico



    ''' <summary>
    ''' Header values come back through class fields, and only the item table is returned through
    ''' DataSetItens. BaseSPED chooses between two sources of different shape. The SPED path reads
    ''' one header row and then runs a separate item query. The buffer path reads rows that each
    ''' carry header columns and one item's columns together.
    ''' </summary>
    Public Sub PopulaDadosGeralNF(ByRef DataSetItens As DataSet, ByVal BaseSPED As Boolean)


        Dim Item As Boolean = False

        ' Running sums are used only by the buffer path. As locals they restart at 0 on every
        ' call, so totals never carry over from a previous invoice.
        Dim TotDesc, TotBcPis, TotPis, TotBcCofins, TotCofins As Double

        Dim DTRNotaItens As DataRow

        ' Columns added by name alone are String typed, so amounts are stored as formatted text
        ' such as "12.50", not as numbers.
        Dim DTTABELA_NOTAITENS As New DataTable("TabItens")

        DTTABELA_NOTAITENS.Columns.Add("NUM_ITEM")
        DTTABELA_NOTAITENS.Columns.Add("COD_ITEM")
        DTTABELA_NOTAITENS.Columns.Add("DESCR_COMPL")
        DTTABELA_NOTAITENS.Columns.Add("VL_ITEM")
        DTTABELA_NOTAITENS.Columns.Add("VL_DESC")
        DTTABELA_NOTAITENS.Columns.Add("NAT_BC_CRED")
        DTTABELA_NOTAITENS.Columns.Add("IND_ORIG_CRED")
        DTTABELA_NOTAITENS.Columns.Add("CST_PIS")
        DTTABELA_NOTAITENS.Columns.Add("VL_BC_PIS")
        DTTABELA_NOTAITENS.Columns.Add("ALIQ_PIS")
        DTTABELA_NOTAITENS.Columns.Add("VL_PIS")
        DTTABELA_NOTAITENS.Columns.Add("CST_COFINS")
        DTTABELA_NOTAITENS.Columns.Add("VL_BC_COFINS")
        DTTABELA_NOTAITENS.Columns.Add("ALIQ_COFINS")
        DTTABELA_NOTAITENS.Columns.Add("VL_COFINS")
        DTTABELA_NOTAITENS.Columns.Add("COD_CTA")
        DTTABELA_NOTAITENS.Columns.Add("COD_CCUS")

        Try

            ' The connection is opened only when closed, but the Finally block closes it anyway. A
            ' connection that was open before the call is therefore closed after it.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Both sources are filtered by the same ten keys. The NOLOCK hint lets the read
            ' proceed without waiting on locks, so it may see data that is not yet committed.
            If BaseSPED Then

                SQL = "SELECT * FROM A100 WITH (NOLOCK)"

            Else

                SQL = "SELECT * FROM Buffer_A100 (nolock)"

            End If

            ' OleDb binds ? placeholders by position, not by name, so this order must match the
            ' order in which AdicionaParametrosNota adds its values.
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND ANO=?"
            SQL += " AND MES=?"
            SQL += " AND IND_OPER=?"
            SQL += " AND IND_EMIT=?"
            SQL += " AND COD_PART=?"
            SQL += " AND COD_SIT=?"
            SQL += " AND SER=?"
            SQL += " AND SUB=?"
            SQL += " AND NUM_DOC=?"

            cmd.CommandText = SQL
            ' Parameters are rebuilt from the current key fields, so those fields must be set
            ' before this method is called.
            AdicionaParametrosNota()

            RS = cmd.ExecuteReader

            If BaseSPED Then

                ' Only the first matching header is used. If none matches, the item query is
                ' skipped and the returned table is empty.
                If RS.Read Then


                    IND_OPER = RS("IND_OPER").ToString.Trim

                    IND_EMIT = RS("IND_EMIT").ToString.Trim

                    COD_PART = RS("COD_PART").ToString.Trim

                    COD_SIT = RS("COD_SIT").ToString.Trim

                    SER = RS("SER").ToString.Trim

                    OSUB = RS("SUB").ToString.Trim

                    NUM_DOC = RS("NUM_DOC").ToString.Trim

                    CHV_NFSE = RS("CHV_NFSE").ToString.Trim

                    Discriminacao = RS("Discriminacao").ToString.Trim


                    ' Dates are stored as day/month/year text.
                    DT_DOC = Format(RS("DT_DOC"), "dd/MM/yyyy")

                    DT_EXE_SERV = Format(RS("DT_EXE_SERV"), "dd/MM/yyyy")

                    ' A missing payment date falls back to the document date.
                    If Not IsDBNull(RS("DT_PGTO")) Then

                        DT_PGTO = Format(RS("DT_PGTO"), "dd/MM/yyyy")

                    Else

                        DT_PGTO = Format(RS("DT_DOC"), "dd/MM/yyyy")

                    End If


                    ' Amounts always keep at least one integer digit and exactly two decimals. For
                    ' example, 0.5 becomes "0.50" and 1234 becomes "1234.00".
                    VL_DOC = Format(RS("VL_DOC"), "###########0.00")

                    IND_PGTO = RS("IND_PGTO").ToString.Trim

                    VL_DESC = Format(RS("VL_DESC"), "###########0.00")

                    VL_BC_PIS = Format(RS("VL_BC_PIS"), "###########0.00")

                    VL_PIS = Format(RS("VL_PIS"), "###########0.00")

                    VL_BC_COFINS = Format(RS("VL_BC_COFINS"), "###########0.00")

                    VL_COFINS = Format(RS("VL_COFINS"), "###########0.00")


                    VL_COFINS_RET = Format(RS("VL_COFINS_RET"), "###########0.00")

                    ' A null withheld amount becomes 0 instead of being passed to Format.
                    If Not IsDBNull(RS("VL_INSS_RET")) Then

                        VL_INSS_RET = Format(RS("VL_INSS_RET"), "###########0.00")

                    Else

                        VL_INSS_RET = 0

                    End If

                    If Not IsDBNull(RS("ISS_RET")) Then

                        ISS_RET = Format(RS("ISS_RET"), "###########0.00")

                    Else

                        ISS_RET = 0

                    End If

                    If Not IsDBNull(RS("VL_IRRF_RET")) Then

                        VL_IRRF_RET = Format(RS("VL_IRRF_RET"), "###########0.00")

                    Else

                        VL_IRRF_RET = 0

                    End If

                    If Not IsDBNull(RS("VL_CSLL_RET")) Then

                        VL_CSLL_RET = Format(RS("VL_CSLL_RET"), "###########0.00")

                    Else

                        VL_CSLL_RET = 0

                    End If


                    VL_PIS_RET = Format(RS("VL_PIS_RET"), "###########0.00")
                    VL_ISS = Format(RS("VL_ISS"), "###########0.00")


                    COD_ATIV_ECON = RS("COD_ATIV_ECON").ToString.Trim

                    Cod_Servico = RS("Cod_Servico").ToString.Trim

                    ' A blank rate, which includes a null one because DBNull's ToString is empty,
                    ' is stored as "0.00".
                    If Not RS("Aliq_ISS").ToString.Trim = "" Then

                        Aliq_ISS = Format(RS("Aliq_ISS"), "###########0.00")

                    Else

                        Aliq_ISS = "0.00"

                    End If


                    ' IIf evaluates both branches. That is harmless here because ToString on
                    ' DBNull gives an empty string. A null retention type becomes "N".
                    TipoRetencao = IIf(IsDBNull(RS("TipoRetencao")), "N", RS("TipoRetencao").ToString.Trim)


                    ' The header reader must be closed before cmd runs the item query, because the
                    ' same command and connection are reused.
                    RS.Close()

                    SQL = "SELECT * FROM A170 WITH (NOLOCK)"
                    SQL += " WHERE CaixaEntrada = ?"
                    SQL += " AND ANO=?"
                    SQL += " AND MES=?"
                    SQL += " AND IND_OPER=?"
                    SQL += " AND IND_EMIT=?"
                    SQL += " AND COD_PART=?"
                    SQL += " AND COD_SIT=?"
                    SQL += " AND SER=?"
                    SQL += " AND SUB=?"
                    SQL += " AND NUM_DOC=?"


                    cmd.CommandText = SQL
                    ' The key fields now hold the trimmed values read from the header row, so the
                    ' item query matches on those.
                    AdicionaParametrosNota()

                    RS = cmd.ExecuteReader

                    While RS.Read


                        DTRNotaItens = DTTABELA_NOTAITENS.NewRow

                        DTRNotaItens("NUM_ITEM") = RS("NUM_ITEM").ToString.Trim
                        DTRNotaItens("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                        DTRNotaItens("DESCR_COMPL") = RS("DESCR_COMPL").ToString.Trim
                        ' Val reads only a dot as the decimal separator and stops at the first
                        ' character it can't parse, so commas become dots first. For example,
                        ' "12,50" becomes 12.5 and is stored as "12.50", while a blank value
                        ' becomes "0.00".
                        DTRNotaItens("VL_ITEM") = Format(Val(RS("VL_ITEM").ToString.Replace(",", ".")), "###########0.00")
                        DTRNotaItens("VL_DESC") = Format(Val(RS("VL_DESC").ToString.Replace(",", ".")), "###########0.00")
                        DTRNotaItens("NAT_BC_CRED") = RS("NAT_BC_CRED").ToString.Trim
                        DTRNotaItens("IND_ORIG_CRED") = RS("IND_ORIG_CRED").ToString.Trim
                        DTRNotaItens("CST_PIS") = RS("CST_PIS").ToString.Trim
                        DTRNotaItens("VL_BC_PIS") = Format(Val(RS("VL_BC_PIS").ToString.Replace(",", ".")), "###########0.00")
                        DTRNotaItens("ALIQ_PIS") = RS("ALIQ_PIS").ToString.Trim
                        DTRNotaItens("VL_PIS") = Format(Val(RS("VL_PIS").ToString.Replace(",", ".")), "###########0.00")
                        DTRNotaItens("CST_COFINS") = RS("CST_COFINS").ToString.Trim
                        DTRNotaItens("VL_BC_COFINS") = Format(Val(RS("VL_BC_COFINS").ToString.Replace(",", ".")), "###########0.00")
                        DTRNotaItens("ALIQ_COFINS") = RS("ALIQ_COFINS").ToString.Trim
                        DTRNotaItens("VL_COFINS") = Format(Val(RS("VL_COFINS").ToString.Replace(",", ".")), "###########0.00")
                        DTRNotaItens("COD_CTA") = RS("COD_CTA").ToString.Trim
                        DTRNotaItens("COD_CCUS") = RS("COD_CCUS").ToString.Trim
                        ' These four class fields are overwritten on each item. After the loop
                        ' they hold the last item's values, or keep their earlier values when
                        ' there are no items.
                        CodContribuicao = RS("CodContribuicao").ToString.Trim
                        NatRecPIS = RS("NatRecPIS").ToString.Trim
                        NatRecCOFINS = RS("NatRecCOFINS").ToString.Trim
                        CodCred = RS("CodCred").ToString.Trim

                        DTTABELA_NOTAITENS.Rows.Add(DTRNotaItens)

                    End While


                    RS.Close()

                End If
            Else


                ' Each buffer row holds header columns plus one item's columns prefixed A170_.
                ' Header fields are rewritten on every row, so they end with the last row's
                ' values.
                While RS.Read


                    IND_OPER = RS("IND_OPER").ToString.Trim
                    IND_EMIT = RS("IND_EMIT").ToString.Trim

                    COD_PART = RS("COD_PART").ToString.Trim
                    COD_SIT = RS("COD_SIT").ToString.Trim
                    SER = RS("SER").ToString.Trim

                    OSUB = RS("SUB").ToString.Trim
                    NUM_DOC = RS("NUM_DOC").ToString.Trim

                    CHV_NFSE = RS("CHV_NFSE").ToString.Trim
                    Discriminacao = RS("Discriminacao").ToString.Trim

                    ' Unlike the SPED path, a null date leaves the field's previous value in
                    ' place.
                    If Not IsDBNull(RS("DT_DOC")) Then DT_DOC = Format(RS("DT_DOC"), "dd/MM/yyyy")

                    If Not IsDBNull(RS("DT_EXE_SERV")) Then DT_EXE_SERV = Format(RS("DT_EXE_SERV"), "dd/MM/yyyy")

                    If Not IsDBNull(RS("DT_PGTO")) Then

                        DT_PGTO = Format(RS("DT_PGTO"), "dd/MM/yyyy")

                    Else

                        DT_PGTO = Format(RS("DT_DOC"), "dd/MM/yyyy")


                    End If

                    VL_DOC = Format(RS("VL_DOC"), "###########0.00")

                    IND_PGTO = RS("IND_PGTO").ToString.Trim

                    ' The invoice-level discount, bases and amounts are summed from the item
                    ' columns of the rows read so far, so after the loop they hold the invoice totals.
                    TotDesc += Val(RS("A170_VL_DESC").ToString.Replace(",", "."))
                    ' For example, two rows with A170_VL_DESC of "1,50" and "2" take TotDesc to
                    ' 1.5 and then 3.5, so VL_DESC ends as "3.50".
                    VL_DESC = Format(TotDesc, "###########0.00")
                    TotBcPis += Val(RS("A170_VL_BC_PIS").ToString.Replace(",", "."))
                    VL_BC_PIS = Format(TotBcPis, "###########0.00")

                    TotPis += Val(RS("A170_VL_PIS").ToString.Replace(",", "."))
                    VL_PIS = Format(TotPis, "###########0.00")

                    TotBcCofins += Val(RS("A170_VL_BC_COFINS").ToString.Replace(",", "."))
                    VL_BC_COFINS = Format(TotBcCofins, "###########0.00")

                    TotCofins += Val(RS("A170_VL_COFINS").ToString.Replace(",", "."))
                    VL_COFINS = Format(TotCofins, "###########0.00")

                    VL_COFINS_RET = Format(RS("VL_COFINS_RET"), "###########0.00")

                    If Not IsDBNull(RS("VL_INSS_RET")) Then

                        VL_INSS_RET = Format(RS("VL_INSS_RET"), "###########0.00")

                    Else

                        VL_INSS_RET = 0

                    End If


                    If Not IsDBNull(RS("ISS_RET")) Then

                        ISS_RET = Format(RS("ISS_RET"), "###########0.00")

                    Else

                        ISS_RET = 0

                    End If

                    If Not IsDBNull(RS("VL_IRRF_RET")) Then

                        VL_IRRF_RET = Format(RS("VL_IRRF_RET"), "###########0.00")

                    Else

                        VL_IRRF_RET = 0

                    End If

                    If Not IsDBNull(RS("VL_CSLL_RET")) Then

                        VL_CSLL_RET = Format(RS("VL_CSLL_RET"), "###########0.00")

                    Else

                        VL_CSLL_RET = 0

                    End If

                    VL_PIS_RET = Format(RS("VL_PIS_RET"), "###########0.00")
                    VL_ISS = Format(RS("VL_ISS"), "###########0.00")


                    COD_ATIV_ECON = RS("COD_ATIV_ECON").ToString.Trim


                    Cod_Servico = RS("Cod_Servico").ToString.Trim

                    If Not RS("Aliq_ISS").ToString.Trim = "" Then

                        Aliq_ISS = Format(RS("Aliq_ISS"), "###########0.00")

                    Else

                        Aliq_ISS = "0.00"

                    End If


                    CodContribuicao = RS("CodContribuicao").ToString.Trim


                    ' This source has a single NatRec column, so PIS and COFINS receive the same
                    ' value here. The SPED item table has separate columns for them.
                    NatRecPIS = RS("NatRec").ToString.Trim
                    NatRecCOFINS = RS("NatRec").ToString.Trim
                    CodCred = RS("CodCred").ToString.Trim

                    TipoRetencao = IIf(IsDBNull(RS("TipoRetencao")), "N", RS("TipoRetencao").ToString.Trim)


                    DTRNotaItens = DTTABELA_NOTAITENS.NewRow


                    DTRNotaItens("NUM_ITEM") = RS("A170_NUM_ITEM").ToString.Trim
                    DTRNotaItens("COD_ITEM") = RS("A170_COD_ITEM").ToString.Trim
                    DTRNotaItens("DESCR_COMPL") = RS("A170_DESCR_COMPL").ToString.Trim
                    DTRNotaItens("VL_ITEM") = Format(Val(RS("A170_VL_ITEM").ToString.Replace(",", ".")), "###########0.00")
                    DTRNotaItens("VL_DESC") = Format(Val(RS("A170_VL_DESC").ToString.Replace(",", ".")), "###########0.00")
                    DTRNotaItens("NAT_BC_CRED") = RS("A170_NAT_BC_CRED").ToString.Trim
                    DTRNotaItens("IND_ORIG_CRED") = RS("A170_IND_ORIG_CRED").ToString.Trim
                    DTRNotaItens("CST_PIS") = RS("A170_CST_PIS").ToString.Trim
                    DTRNotaItens("VL_BC_PIS") = Format(Val(RS("A170_VL_BC_PIS").ToString.Replace(",", ".")), "###########0.00")
                    DTRNotaItens("ALIQ_PIS") = RS("A170_ALIQ_PIS").ToString.Trim
                    DTRNotaItens("VL_PIS") = Format(Val(RS("A170_VL_PIS").ToString.Replace(",", ".")), "###########0.00")
                    DTRNotaItens("CST_COFINS") = RS("A170_CST_COFINS").ToString.Trim
                    DTRNotaItens("VL_BC_COFINS") = Format(Val(RS("A170_VL_BC_COFINS").ToString.Replace(",", ".")), "###########0.00")
                    DTRNotaItens("ALIQ_COFINS") = RS("A170_ALIQ_COFINS").ToString.Trim
                    DTRNotaItens("VL_COFINS") = Format(Val(RS("A170_VL_COFINS").ToString.Replace(",", ".")), "###########0.00")
                    DTRNotaItens("COD_CTA") = RS("A170_COD_CTA").ToString.Trim
                    DTRNotaItens("COD_CCUS") = RS("A170_COD_CCUS").ToString.Trim


                    DTTABELA_NOTAITENS.Rows.Add(DTRNotaItens)


                End While

            End If


            ' Adding "TabItens" to a DataSet that already holds a table with that name throws, and
            ' that error surfaces as the wrapped exception below.
            DataSetItens.Tables.Add(DTTABELA_NOTAITENS)

            ' When the SPED path found no header, this is what closes the header reader.
            RS.Close()


        Catch DBEx As OleDbException

            ' Only the message text is kept. The original exception is not attached as an inner
            ' exception, so its type and stack trace are lost to the caller.
            Throw New Exception("Aviso do Banco de Dados: " & DBEx.Message)


        Catch Ex As Exception

            ' Any other failure, including a missing column name on RS, is rethrown the same way
            ' with a different prefix.
            Throw New Exception("Mensagem do Processamento: " & Ex.Message)

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()

        End Try


    End Sub


    ''' <summary>
    ''' Clears and re-adds all ten parameters, so it is safe to call before each query on the shared
    ''' command. Key fields that are Nothing are sent as empty strings. The names passed are only
    ''' labels, because binding follows the order of addition.
    ''' </summary>
    Private Sub AdicionaParametrosNota()

        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("CaixaEntrada", If(CaixaEntrada, ""))
        cmd.Parameters.AddWithValue("ANO", If(ANO, ""))
        cmd.Parameters.AddWithValue("MES", If(MES, ""))
        cmd.Parameters.AddWithValue("IND_OPER", If(IND_OPER, ""))
        cmd.Parameters.AddWithValue("IND_EMIT", If(IND_EMIT, ""))
        cmd.Parameters.AddWithValue("COD_PART", If(COD_PART, ""))
        cmd.Parameters.AddWithValue("COD_SIT", If(COD_SIT, ""))
        cmd.Parameters.AddWithValue("SER", If(SER, ""))
        cmd.Parameters.AddWithValue("SUB", If(OSUB, ""))
        cmd.Parameters.AddWithValue("NUM_DOC", If(NUM_DOC, ""))

    End Sub


End Class
