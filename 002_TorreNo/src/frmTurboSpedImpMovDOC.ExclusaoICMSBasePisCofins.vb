' Builds the SQL text that lists buffered document items whose ICMS value can be excluded from the
' PIS/COFINS base, for the form's current CaixaEntrada, Ano and Mes. The document type picks the
' source: "59" and "2D" read Buffer_C800, and any other value reads Buffer_C100, filtered by
' operation direction and model. The text is written to the shared SQL field and also returned, so
' a caller may use either, and a later call overwrites it. Every branch keeps only rows with
' status 'C', a COD_SIT outside 02 to 05 and one of the listed PIS CST codes.
Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' IND_OPER is read only in the Buffer_C100 branch; for "59" and "2D" it has no effect on the
    ''' query.
    ''' </summary>
    Private Function SelectExclusaoICMS_BasePisCofins(ByVal IND_OPER As String, ByVal TipoDocumento As String) As String

        SelectExclusaoICMS_BasePisCofins = ""

        Dim C100DTDoc1 As String = ""
        Dim C100DTDoc2 As String = ""

        DefineRangeDatas(C100DTDoc1, C100DTDoc2)

        If TipoDocumento = "59" Then

            ' Each selected column ends with a comma and the status column comes last without one,
            ' so any column inserted before it must keep its trailing comma.
            SQL = "select "

            SQL += "a.CaixaEntrada,"
            SQL += "a.Ano,"
            SQL += "a.Mes,"

            ' COD_MOD is not read from the table; it echoes TipoDocumento as a literal, so every
            ' row shows the requested model.
            SQL += "COD_MOD = " & Funcoes.aspas(TipoDocumento) & " ,"

            ' Left-pads the coupon number to ten characters so it sorts and displays as text, e.g.
            ' 1234 becomes '0000001234'; a longer number keeps only its rightmost ten characters.
            SQL += "NUM_CFE = right('0000000000' + convert(varchar(10),a.NUM_CFE), 10),"

            SQL += "a.COD_SIT,"
            SQL += "a.CHV_CFE,"
            SQL += "a.NR_SAT,"

            SQL += "a.DT_DOC,"
            SQL += "a.COD_ITEM,"
            SQL += "a.EAN,"
            SQL += "[Descrição ITEM] = a.Descricao,"
            SQL += "[NCM ITEM] = a.NCM,"

            SQL += "a.CFOP,"
            SQL += "a.CST_ICMS,"
            SQL += "a.VL_ITEM,"
            SQL += "a.VL_DESC,"
            SQL += "a.VL_BC_ICMS,"
            SQL += "a.ALIQ_ICMS,"
            SQL += "a.VL_ICMS,"
            ' A constant 0.00 supplies the ICMS-ST column, which the Buffer_C100 branch reads from
            ' C170_VL_ICMS_ST.
            SQL += "VL_ICMS_ST = 0.00,"

            SQL += "a.CST_PIS,"
            SQL += "a.CST_COFINS,"
            SQL += "a.VL_BC_PIS,"
            SQL += "a.VL_BC_COFINS,"
            SQL += "a.ALIQ_PIS,"
            SQL += "a.ALIQ_COFINS,"
            SQL += "a.VL_PIS,"
            SQL += "a.VL_COFINS,"

            ' Only the "59" branch exposes an exclusion amount from Buffer_C800; the "2D" branch
            ' selects none.
            SQL += "[Exclusão ICMS C870] = a.C870_VL_DESC,"
            SQL += "[Status - Corretos/Intervenção]  = a.status"
            SQL += " from Buffer_C800 a (nolock)"

            Dim Where As String = ""
            Where = Where & " where a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            Where = Where & " and a.Ano = " & Funcoes.aspas(Ano)
            Where = Where & " and a.Mes = " & Funcoes.aspas(Mes)
            Where = Where & " and a.Status =  'C'"
            ' Documents with situations 02 to 05 are left out, so they never appear in the list.
            Where = Where & " and a.COD_SIT not in ('02','03','04','05')"
            Where = Where & " and a.CST_PIS in ('01','02','03')"

            SQL = SQL & Where


        ElseIf TipoDocumento = "2D" Then

            ' Uses the same table and filters as "59", but adds ECF_FAB and pads C460_NUM_DOC
            ' instead of NUM_CFE.
            SQL = "select "

            SQL += "a.CaixaEntrada,"
            SQL += "a.Ano,"
            SQL += "a.Mes,"

            SQL += "COD_MOD = " & Funcoes.aspas(TipoDocumento) & " ,"

            SQL += "a.ECF_FAB,"
            SQL += "C460_NUM_DOC = right('0000000000' + convert(varchar(10),a.C460_NUM_DOC), 10),"

            SQL += "a.COD_SIT,"
            SQL += "a.CHV_CFE,"
            SQL += "a.NR_SAT,"

            SQL += "a.DT_DOC,"
            SQL += "a.COD_ITEM,"
            SQL += "a.EAN,"
            SQL += "[Descrição ITEM] = a.Descricao,"
            SQL += "[NCM ITEM] = a.NCM,"

            SQL += "a.CFOP,"
            SQL += "a.CST_ICMS,"
            SQL += "a.VL_ITEM,"
            SQL += "a.VL_DESC,"
            SQL += "a.VL_BC_ICMS,"
            SQL += "a.ALIQ_ICMS,"
            SQL += "a.VL_ICMS,"
            SQL += "VL_ICMS_ST = 0.00,"

            SQL += "a.CST_PIS,"
            SQL += "a.CST_COFINS,"
            SQL += "a.VL_BC_PIS,"
            SQL += "a.VL_BC_COFINS,"
            SQL += "a.ALIQ_PIS,"
            SQL += "a.ALIQ_COFINS,"
            SQL += "a.VL_PIS,"
            SQL += "a.VL_COFINS,"
            SQL += "[Status - Corretos/Intervenção]  = a.status"
            SQL += " from Buffer_C800 a (nolock)"

            Dim Where As String = ""
            Where = Where & " where a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            Where = Where & " and a.Ano = " & Funcoes.aspas(Ano)
            Where = Where & " and a.Mes = " & Funcoes.aspas(Mes)
            Where = Where & " and a.Status =  'C'"
            Where = Where & " and a.COD_SIT not in ('02','03','04','05')"
            Where = Where & " and a.CST_PIS in ('01','02','03')"

            SQL = SQL & Where

        Else


            ' Any other model, including an empty or unrecognised one, lands here; because COD_MOD
            ' is also filtered, a model with no matching rows simply returns an empty result.
            SQL = "select "

            SQL += "a.CaixaEntrada,"
            SQL += "a.Ano,"
            SQL += "a.Mes,"
            SQL += "a.COD_MOD,"
            SQL += "NUM_DOCTO = right('0000000000' + convert(varchar(10),a.NUM_DOC), 10),"
            SQL += "a.COD_SIT,"
            SQL += "a.CHV_NFE,"
            SQL += "a.SER,"
            SQL += "a.DT_DOC,"
            SQL += "a.C170_COD_ITEM,"
            SQL += "[EAN XML] = isnull(a.XML_EAN, ''),"
            SQL += "[Descrição XML] = a.R200_DESCR_ITEM,"
            SQL += "[Descrição Cadastro] = a.C170_DESCR_COMPL,"
            SQL += "[NCM XML] = a.XML_COD_NCM,"
            SQL += "[NCM Cadastro] = a.R200_COD_NCM,"
            SQL += "a.C170_CFOP,"
            SQL += "a.C170_CST_ICMS,"
            SQL += "a.C170_VL_ITEM,"
            SQL += "a.C170_VL_DESC,"
            SQL += "a.C170_VL_BC_ICMS,"
            SQL += "a.C170_ALIQ_ICMS,"
            SQL += "a.C170_VL_ICMS,"
            SQL += "a.C170_VL_ICMS_ST,"

            SQL += "a.C170_CST_PIS,"
            SQL += "a.C170_CST_COFINS,"
            SQL += "a.C170_VL_BC_PIS,"
            SQL += "a.C170_VL_BC_COFINS,"
            SQL += "a.C170_ALIQ_PIS,"
            SQL += "a.C170_ALIQ_COFINS,"
            SQL += "a.C170_VL_PIS,"
            SQL += "a.C170_VL_COFINS,"

            ' Picks at most one exclusion column by model and direction: "65" uses C175_VL_DESC in
            ' either direction; "1" with "55" uses C181_VL_DESC; "0" uses C191_VL_DESC for "55",
            ' "01", "21" and "22", with only the header label differing. Any other combination,
            ' such as "1" with "01", adds no exclusion column.
            If TipoDocumento = "65" Then
                SQL += "[Exclusão ICMS C175] = C175_VL_DESC,"
            ElseIf IND_OPER = "1" Then
                If TipoDocumento = "55" Then
                    SQL += "[Exclusão ICMS C181] = C181_VL_DESC,"
                End If
            ElseIf IND_OPER = "0" Then
                If TipoDocumento = "55" Then
                    SQL += "[Exclusão ICMS C191] = C191_VL_DESC,"
                End If
                If TipoDocumento = "01" Then
                    SQL += "[Exclusão ICMS C170] = C191_VL_DESC,"
                ElseIf TipoDocumento = "21" Or TipoDocumento = "22" Then
                    SQL += "[Exclusão ICMS D500] = C191_VL_DESC,"
                End If
            End If

            SQL += "[Status - Corretos/Intervenção]  = a.status"
            SQL += " from Buffer_C100 a (nolock)"

            Dim Where As String = ""
            Where = Where & " where a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            Where = Where & " and a.Ano = " & Funcoes.aspas(Ano)
            Where = Where & " and a.Mes = " & Funcoes.aspas(Mes)
            Where = Where & " and a.IND_OPER = " & Funcoes.aspas(IND_OPER)
            Where = Where & " and a.COD_MOD =  " & Funcoes.aspas(TipoDocumento)
            Where = Where & " and a.Status =  'C'"
            Where = Where & " and a.COD_SIT not in ('02','03','04','05')"
            ' Besides 01 to 03, CST codes 50 to 67 are accepted here; the comparison is on text,
            ' so two-digit codes from '50' through '67' match.
            Where = Where & " and ( a.C170_CST_PIS in ('01','02','03') or a.C170_CST_PIS between '50' and '67')"

            ' Only this branch ends the statement with a line break.
            SQL = SQL & Where & vbCrLf

        End If

        ' Returns the same text that was left in the shared SQL field.
        SelectExclusaoICMS_BasePisCofins = SQL

    End Function



End Class
