' Builds, without running it, the SQL text that loads buffered fiscal document rows for review,
' choosing the table and the columns by TipoDocumento: "2D" reads Buffer_C400, "59" reads
' Buffer_C800, and any other value reads Buffer_C100. The scope comes from form state such as
' CaixaEntrada, Ano, Mes, IND_OPER and UF. Optional filters come from the form's text boxes and
' combos, and several of these are rewritten in place with double quotes removed. The C100
' branches select into #Buffer_Final, enrich it with ordered updates from product, participant,
' note and log tables, and end with a select of it, so their statements must run in order on one
' connection.
Imports TORROREXFuncoes.Funcoes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports RaldaTor.EmailSmtp
Imports System.Xml

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one SQL string and executes nothing itself. The branch on TipoDocumento decides the
    ''' table, the columns and which filters exist, so a filter control added to the form has to be
    ''' added to each branch that should honour it. Every clause appended after the scope filters
    ''' starts with " and ", so such clauses can be appended in any order as long as the base where
    ''' clause comes first.
    ''' </summary>
    Private Function MontaSelectBuffer() As String
        ' DefineRangeDatas receives both strings, and the date filters later pass them through
        ' CDate. After that call they must hold text that CDate can convert; otherwise CDate
        ' throws and no SQL is returned. Each is then reformatted as a four-digit year, a
        ' two-digit month and a two-digit day separated by slashes before it reaches the query, so
        ' the comparison does not depend on the machine's date format.
        Dim dataDe As String = ""
        Dim dataAte As String = ""
        DefineRangeDatas(dataDe, dataAte)
        ' Holds the where clause of the "59" branch only. That clause is built apart and appended
        ' to SQL once complete. The C100 branches use their own _SqlC100 instead, and the "2D"
        ' branch writes straight into SQL.
        Dim _SqlAux As String = ""
        ' The "2D" branch is the only one that returns a plain select from Buffer_C400, with no
        ' temporary table and no later updates. It also has no department filter and no top-rows
        ' limit. Its column list and where clause are built straight into SQL.
        If TipoDocumento = "2D" Then
            ' SQL is not declared in this method, so each branch starts by overwriting it. That
            ' drops whatever text an earlier call left there, and the final value stays in that
            ' shared variable after Return.
            SQL = "select "
            SQL += "a.Status,"
            SQL += "a.Ano,"
            SQL += "a.Mes,"
            SQL += "a.C405_DT_DOC,"
            SQL += "a.NCM,"
            SQL += "a.C470_COD_ITEM,"
            SQL += "a.DescricaoECF,"
            SQL += "a.C470_QTD,"
            SQL += "a.C470_VL_ITEM,"
            SQL += "a.C470_CST_ICMS,"
            SQL += "a.C470_CFOP,"
            SQL += "a.C470_ALIQ_ICMS,"
            SQL += "a.C470_VL_ICMS,"
            SQL += "a.C420_COD_TOT_PAR,"
            SQL += "a.CodContribuicao,"
            SQL += "a.NatRec,"
            SQL += "a.C481_CST_PIS,"
            SQL += "a.C481_ALIQ_PIS,"

            ' When DeduzirICMSdePisConfinsECF is non-empty, the discount column joins the list
            ' between the PIS rate and the PIS base. The COFINS discount and the Original columns
            ' further down use the same test, so the three blocks appear or vanish together and
            ' the grid's column set changes with this setting.
            If DeduzirICMSdePisConfinsECF <> "" Then
                SQL += "C481_VL_DESC,"
            End If

            SQL += "a.C481_VL_BC_PIS,"
            SQL += "a.C481_ALIQ_PIS_QUANT,"
            SQL += "a.C481_QUANT_BC_PIS,"
            SQL += "a.C470_VL_PIS,"
            SQL += "a.C485_CST_COFINS,"
            SQL += "a.C485_ALIQ_COFINS,"

            If DeduzirICMSdePisConfinsECF <> "" Then
                SQL += "C485_VL_DESC,"
            End If

            SQL += "a.C485_VL_BC_COFINS,"
            SQL += "a.C485_ALIQ_COFINS_QUANT,"
            SQL += "a.C485_QUANT_BC_COFINS,"
            SQL += "a.C470_VL_COFINS,"
            SQL += "a.C405_CRZ,"
            SQL += "a.COD_MOD,"
            SQL += "a.ECF_FAB,"
            SQL += "a.ECF_MOD,"
            SQL += "a.ECF_CX,"
            SQL += "a.C460_NUM_DOC,"
            SQL += "a.C405_CRO,"
            SQL += "a.C405_NUM_COO_FIN,"
            SQL += "a.C405_GT_FIN,"
            SQL += "a.C405_VL_BRT,"
            SQL += "a.C420_VLR_ACUM_TOT,"
            SQL += "a.C420_NR_TOT,"
            SQL += "a.C420_DESCR_NR_TOT,"
            SQL += "a.C460_COD_SIT,"
            SQL += "a.C460_VL_DOC,"
            SQL += "a.C460_CPF_CNPJ,"
            SQL += "a.C460_NOM_ADQ,"
            SQL += "a.C470_QTD_CANC,"
            SQL += "a.C470_UNID,"
            SQL += "a.P100_COD_ATIV_ECON,"
            SQL += "a.DataHoraImportacao,"
            SQL += "a.C470_COD_CTA,"
            ' The CONVERT gives the empty column a varchar(12) type, so the grid receives a text
            ' column of that size even though no table column backs it in this query.
            SQL += "CodigoReferencialImposto = CONVERT(VARCHAR(12),''),"


            ' These columns are read only when deduction of ICMS from PIS/COFINS is set for ECF.
            ' The flag column itself closes the block, and each entry ends with a comma like the
            ' rest of the list.
            If DeduzirICMSdePisConfinsECF <> "" Then
                SQL += "C481_CST_PIS_Original,"
                SQL += "C481_VL_BC_PIS_Original,"
                SQL += "C481_ALIQ_PIS_Original,"
                SQL += "C470_VL_PIS_Original,"
                SQL += "C485_CST_COFINS_Original,"
                SQL += "C485_VL_BC_COFINS_Original,"
                SQL += "C485_ALIQ_COFINS_Original,"
                SQL += "C470_VL_COFINS_Original,"
                SQL += "DeduzirICMSdePisConfinsECF,"
            End If


            ' FlagSalvar is the only column without a trailing comma, so any new column has to be
            ' inserted above this line. Each row gets two spaces here, and nothing in this method
            ' changes that value.
            SQL += "FlagSalvar = space(2) "
            SQL += " from Buffer_C400 a (nolock)"
            ' Every 2D query gets these scope filters: the CaixaEntrada, Ano and Mes held by the
            ' form, each passed through aspas. The date pair then narrows the rows inside that
            ' month, with both ends inclusive.
            SQL += " where a.CaixaEntrada = " & aspas(CaixaEntrada)
            SQL += " and a.Ano = " & aspas(Ano)
            SQL += " and a.Mes = " & aspas(Mes)
            SQL += " and a.C405_DT_DOC >= " & aspas(Format(CDate(dataDe), "yyyy/MM/dd"))
            SQL += " and a.C405_DT_DOC <= " & aspas(Format(CDate(dataAte), "yyyy/MM/dd"))
            If cmbStatus.Text <> "<todos>" Then
                SQL += " and a.Status = " & aspas(cmbStatus.Text.Substring(0, 1))
            End If
            ' This is a contains-match on the description. The trimmed text is wrapped in % on
            ' both sides, and any single quote is doubled so it stays inside the literal. For
            ' example, typing d'agua produces like '%d''agua%'.
            If txtFiltroDesc.Text.Trim.Length <> 0 Then
                SQL += " and a.DescricaoECF like '%" & txtFiltroDesc.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtCFOP.Text.Trim.Length <> 0 Then
                ' Double-quote characters are removed, and the cleaned text is written back into
                ' the text box before it goes into the query. Building the SQL therefore also
                ' changes what the user sees. The same pattern repeats for most of the code
                ' filters below.
                txtCFOP.Text = txtCFOP.Text.Replace(Chr(34), "").Trim
                SQL += " and a.C470_CFOP = " & aspas(txtCFOP.Text)
            End If
            If txtNroFabricacao.Text.Trim.Length <> 0 Then
                txtNroFabricacao.Text = txtNroFabricacao.Text.Replace(Chr(34), "").Trim
                SQL += " and a.ECF_FAB = " & aspas(txtNroFabricacao.Text)
            End If
            ' Rate filters test for equality after SQLDecimal converts the typed text, and the
            ' result is placed without quotes. A row matches only when its stored rate equals the
            ' typed one exactly.
            If txtAliqICMS.Text.Trim.Length <> 0 Then
                SQL += " and a.C470_ALIQ_ICMS = " & SQLDecimal(txtAliqICMS.Text)
            End If
            If txtAliqPIS.Text.Trim.Length <> 0 Then
                SQL += " and a.C481_ALIQ_PIS = " & SQLDecimal(txtAliqPIS.Text)
            End If
            If txtAliqCOFINS.Text.Trim.Length <> 0 Then
                SQL += " and a.C485_ALIQ_COFINS = " & SQLDecimal(txtAliqCOFINS.Text)
            End If
            ' One CST value filters PIS and COFINS together: a row matches if either its PIS CST
            ' or its COFINS CST equals the typed code.
            If txtCSTPisCofins.Text.Trim.Length <> 0 Then
                txtCSTPisCofins.Text = txtCSTPisCofins.Text.Replace(Chr(34), "").Trim
                SQL += " and (a.C481_CST_PIS = " & aspas(txtCSTPisCofins.Text) & "  or a.C485_CST_COFINS = " & aspas(txtCSTPisCofins.Text) & ")"
            End If
            If txtCSTIcms.Text.Trim.Length <> 0 Then
                txtCSTIcms.Text = txtCSTIcms.Text.Replace(Chr(34), "").Trim
                SQL += " and a.C470_CST_ICMS = " & aspas(txtCSTIcms.Text)
            End If
            If txtNatRecFiltro.Text.Trim.Length <> 0 Then
                txtNatRecFiltro.Text = txtNatRecFiltro.Text.Replace(Chr(34), "").Trim
                SQL += " and a.NatRec = " & aspas(txtNatRecFiltro.Text)
            End If
            If txtCodContribuicao.Text.Trim.Length <> 0 Then
                txtCodContribuicao.Text = txtCodContribuicao.Text.Replace(Chr(34), "").Trim
                SQL += " and a.CodContribuicao = " & aspas(txtCodContribuicao.Text)
            End If
            If txtCodItem.Text.Trim.Length <> 0 Then
                txtCodItem.Text = txtCodItem.Text.Replace(Chr(34), "").Trim
                ' Splitting on commas decides the form of the filter. With no comma there is one
                ' element, which gives an equality test on the whole text. With commas, each
                ' non-blank trimmed entry is passed through aspas and joined into an IN list. For
                ' example, the input "12," splits into "12" and an empty entry, so it takes the IN
                ' path and yields an IN list with one value.
                Dim Valores() As String = txtCodItem.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    SQL += " and a.C470_COD_ITEM = " & aspas(txtCodItem.Text)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Valores(i).Trim.Length <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        ' Mid keeps every character but the last, which removes the comma left
                        ' after the final entry, so A,B, becomes A,B. If every entry was blank,
                        ' Str stays empty and no item filter is added at all.
                        Str = Mid(Str, 1, Len(Str) - 1)
                        SQL += " and a.C470_COD_ITEM IN (" & Str & ")"
                    End If
                End If
            End If
            ' NCM is a prefix match. Typing 2202 adds like '2202%' through aspas, so every code
            ' starting with those digits passes.
            If txtNCM.Text.Trim.Length <> 0 Then
                txtNCM.Text = txtNCM.Text.Replace(Chr(34), "").Trim
                SQL += " and a.NCM like " & aspas(txtNCM.Text.Trim & "%")
            End If
            If txtCodAtivEcon.Text.Trim.Length <> 0 Then
                txtCodAtivEcon.Text = txtCodAtivEcon.Text.Replace(Chr(34), "").Trim
                SQL += " and a.P100_COD_ATIV_ECON = " & aspas(txtCodAtivEcon.Text.Trim)
            End If
            If txtCOD_CTA.Text.Trim.Length <> 0 Then
                txtCOD_CTA.Text = txtCOD_CTA.Text.Replace(Chr(34), "").Trim
                SQL += " and a.C470_COD_CTA = " & aspas(txtCOD_CTA.Text)
            End If
            If txtNroNF.Text.Trim.Length <> 0 Then
                ' Document numbers are numeric here. Val reads the leading number of the text, so
                ' "123abc" becomes 123, and non-numeric text becomes 0, which then filters on
                ' number 0. In the list path, entries whose Val is 0 are skipped, so "12, x, 0,
                ' 15" keeps 12 and 15 and produces IN (12,15).
                Dim Valores() As String = txtNroNF.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    SQL += " and a.C460_NUM_DOC = " & Val(txtNroNF.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += Val(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        SQL += " and a.C460_NUM_DOC IN (" & Str & ")"
                    End If
                End If
            End If
        ElseIf TipoDocumento = "59" Then
            ' The "59" branch reads item rows from Buffer_C800. Its where clause goes into _SqlAux
            ' and is appended at the end. It has no top-rows limit and no follow-up updates, so
            ' the select is the whole result.
            SQL = " SELECT "
            SQL += "a.Status,"
            SQL += "a.Ano,"
            SQL += "a.Mes,"
            SQL += "a.CaixaEntrada,"
            SQL += "a.CHV_CFE,"
            SQL += "a.NUM_CFE,"
            ' DT_DOC is converted to smalldatetime in the output, so the grid gets a date value
            ' whatever form the column has in Buffer_C800. The filters further down still compare
            ' the raw a.DT_DOC against the formatted range.
            SQL += "DT_DOC = convert(smalldatetime,a.DT_DOC),"
            SQL += "a.VL_CFE,"
            SQL += "a.COD_ITEM,"
            SQL += "a.COD_ITEM_REF_SPED,"
            SQL += "a.NCM,"
            SQL += "a.EAN,"
            ' A missing tax EAN is shown as an empty string rather than NULL.
            SQL += "[EAN Trib] = isnull(a.XML_EANTrib, ''),"
            SQL += "a.Descricao,"
            SQL += "a.NatRec,"
            SQL += "a.CodContribuicao,"
            SQL += "a.CST_PIS,"
            SQL += "a.CST_COFINS,"
            SQL += "a.CST_ICMS,"
            SQL += "a.CFOP,"
            SQL += "a.QTD_ITEM,"
            SQL += "a.VL_ITEM,"
            SQL += "a.VL_DESC,"
            SQL += "a.ALIQ_ICMS,"
            SQL += "a.VL_BC_ICMS,"
            SQL += "a.VL_ICMS,"

            ' The discount column appears only when DeduzirICMSdePisConfinsSATNFC is non-empty.
            ' The Original columns below are driven by the same flag, so both appear together.
            If DeduzirICMSdePisConfinsSATNFC <> "" Then
                SQL += "C870_VL_DESC,"
            End If

            SQL += "a.VL_BC_PIS,"
            SQL += "a.QUANT_BC_PIS,"
            SQL += "a.ALIQ_PIS,"
            SQL += "a.ALIQ_PIS_QUANT,"
            SQL += "a.VL_PIS,"
            SQL += "a.VL_BC_COFINS,"
            SQL += "a.QUANT_BC_COFINS,"
            SQL += "a.ALIQ_COFINS,"
            SQL += "a.ALIQ_COFINS_QUANT,"
            SQL += "a.VL_COFINS,"
            ' The unit conversion factor is exposed under the label [Unid Fator]. The C100
            ' branches use the same label, so grid code reading that name sees it for both tables.
            SQL += "[Unid Fator] = a.R0220_UN_FatorConv,"
            SQL += "a.UNID,"
            SQL += "a.NR_SAT,"
            SQL += "a.CNPJ_CPF,"
            SQL += "a.numeroCaixa,"
            SQL += "a.COD_CTA,"
            SQL += "a.COD_SIT,"
            SQL += "a.COD_OBS,"
            SQL += "a.P100_COD_ATIV_ECON,"
            SQL += "a.C800_VL_PIS,"
            SQL += "a.C800_VL_COFINS,"
            SQL += "a.C800_VL_DESC,"
            SQL += "a.C800_VL_MERC,"
            SQL += "a.C800_VL_OUT_DA,"
            SQL += "a.C800_VL_ICMS,"
            SQL += "a.C800_VL_PIS_ST,"
            SQL += "a.C800_VL_COFINS_ST,"
            SQL += "a.OKNaoConverteDePara,"
            SQL += "a.EditadoDadosCadastroFederais,"
            SQL += "a.DataHoraImportacao,"

            '- Original (55/59) -'
            SQL += "XML_qTrib = IsNull(a.XMLqTrib,1.000000),"
            ' XML_qTrib falls back to 1.000000 when XMLqTrib is NULL, which gives a neutral factor
            ' to any quantity conversion that multiplies or divides by it. XML_Qcom repeats
            ' QTD_ITEM under another name.
            SQL += "XML_Qcom = a.QTD_ITEM,"

            If DeduzirICMSdePisConfinsSATNFC <> "" Then
                SQL += "CST_PIS_Original,"
                SQL += "VL_BC_PIS_Original,"
                SQL += "ALIQ_PIS_Original,"
                SQL += "VL_PIS_Original,"
                SQL += "CST_COFINS_Original,"
                SQL += "VL_BC_COFINS_Original,"
                SQL += "ALIQ_COFINS_Original,"
                SQL += "VL_COFINS_Original,"
                SQL += "DeduzirICMSdePisConfinsSATNFC,"
            End If
            SQL += "FlagSalvar = space(2) "
            SQL += " from Buffer_C800 a (nolock) "
            ' The Produtos join is added only when a department is chosen, because p is used only
            ' by the p.Departamento filter added below under the same test. With that where
            ' condition in place, the left join keeps only rows whose item found a product. A
            ' missing product gives NULL, and NULL fails the comparison.
            If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                SQL += " left JOIN Produtos p (nolock) ON "
                SQL += " (p.cnpjcpfMandatorio = '99999999999999' and p.Produto = a.COD_ITEM)"
            End If
            _SqlAux = ""
            ' The mandatory scope for SAT rows is the same three values as in the other branches,
            ' followed by the inclusive date range on DT_DOC.
            _SqlAux += " where a.CaixaEntrada = " & aspas(CaixaEntrada)
            _SqlAux += " and a.Ano = " & aspas(Ano)
            _SqlAux += " and a.Mes = " & aspas(Mes)
            _SqlAux += " and a.DT_DOC >= " & aspas(Format(CDate(dataDe), "yyyy/MM/dd"))
            _SqlAux += " and a.DT_DOC <= " & aspas(Format(CDate(dataAte), "yyyy/MM/dd"))
            If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                ' The department code is the last hyphen-separated part of the combo text. For
                ' example, "Limpeza - 7" splits into "Limpeza " and " 7", Val gives 7, and CStr
                ' turns it back into "7", which is then passed through aspas. Text without a
                ' hyphen is taken whole, and non-numeric text becomes 0.
                Dim Ax() As String = cmbDepartamento.Text.Trim.Split("-")
                Dim Depto As String = Ax(cmbDepartamento.Text.Trim.Split("-").Length - 1)
                _SqlAux += " and p.Departamento = " & aspas(CStr(Val(Depto)))
            End If
            If cmbStatus.Text <> "<todos>" Then
                _SqlAux += " and a.Status = " & aspas(cmbStatus.Text.Substring(0, 1))
            End If
            If txtNroNF.Text.Trim.Length <> 0 Then
                Dim Valores() As String = txtNroNF.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    ' NUM_CFE follows the same numeric rule as the document numbers in 2D. A
                    ' single value goes through Val unquoted, and a comma list keeps only entries
                    ' with a nonzero Val.
                    _SqlAux += " and a.NUM_CFE = " & Val(txtNroNF.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += Val(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlAux += " and a.NUM_CFE IN (" & Str & ")"
                    End If
                End If
            End If
            If txtNR_SAT.Text.Trim.Length <> 0 Then
                ' For SAT numbers, the list keeps an entry only when its Val is nonzero, but it
                ' places the trimmed text in the IN list, not the number, so leading zeros
                ' survive. An entry whose first characters are not digits gives Val 0 and is
                ' dropped.
                Dim Valores() As String = txtNR_SAT.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlAux += " and a.NR_SAT = " & aspas(txtNR_SAT.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlAux += " and a.NR_SAT IN (" & Str & ")"
                    End If
                End If
            End If
            If txtCHV_DOC.Text.Trim.Length <> 0 Then
                ' The same rule as the SAT list applies to keys. Entries are kept by their numeric
                ' Val but emitted as trimmed text through aspas, so a key that starts with a digit
                ' is kept verbatim, and one starting with a letter is dropped.
                Dim Valores() As String = txtCHV_DOC.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlAux += " and a.CHV_CFE = " & aspas(txtCHV_DOC.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlAux += " and a.CHV_CFE IN (" & Str & ")"
                    End If
                End If
            End If
            If txtFiltroDesc.Text.Trim.Length <> 0 Then
                ' The description filter here targets a.Descricao, the SAT description column, and
                ' uses the same quote doubling and contains-match as in the other branches.
                _SqlAux += " and a.Descricao like '%" & txtFiltroDesc.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtCFOP.Text.Trim.Length <> 0 Then
                txtCFOP.Text = txtCFOP.Text.Replace(Chr(34), "").Trim
                _SqlAux += " and a.CFOP = " & aspas(txtCFOP.Text)
            End If
            If txtCSTPisCofins.Text.Trim.Length <> 0 Then
                txtCSTPisCofins.Text = txtCSTPisCofins.Text.Replace(Chr(34), "").Trim
                _SqlAux += " and (a.CST_PIS = " & aspas(txtCSTPisCofins.Text) & " or a.CST_COFINS = " & aspas(txtCSTPisCofins.Text) & ")"
            End If
            If txtNatRecFiltro.Text.Trim.Length <> 0 Then
                txtNatRecFiltro.Text = txtNatRecFiltro.Text.Replace(Chr(34), "").Trim
                _SqlAux += " and ( a.NatRec = " & aspas(txtNatRecFiltro.Text) & ")"
            End If
            If txtAliqPIS.Text.Trim.Length <> 0 Then
                _SqlAux += " and a.ALIQ_PIS = " & SQLDecimal(txtAliqPIS.Text)
            End If
            If txtAliqICMS.Text.Trim.Length <> 0 Then
                _SqlAux += " and a.ALIQ_ICMS = " & SQLDecimal(txtAliqICMS.Text)
            End If
            If txtAliqCOFINS.Text.Trim.Length <> 0 Then
                _SqlAux += " and a.ALIQ_COFINS = " & SQLDecimal(txtAliqCOFINS.Text)
            End If
            ' A three-character CST is matched exactly. Any other length is compared with the last
            ' two characters of the right-trimmed stored value, so typing 60 matches a stored 060
            ' as well as 60.
            If txtCSTIcms.Text.Trim.Length = 3 Then
                If txtCSTIcms.Text.Trim.Length <> 0 Then
                    txtCSTIcms.Text = txtCSTIcms.Text.Replace(Chr(34), "").Trim
                    _SqlAux += " and a.CST_ICMS = " & aspas(txtCSTIcms.Text)
                End If
            Else
                If txtCSTIcms.Text.Trim.Length <> 0 Then
                    txtCSTIcms.Text = txtCSTIcms.Text.Replace(Chr(34), "").Trim
                    _SqlAux += " and right(rtrim(a.CST_ICMS),2) = " & aspas(txtCSTIcms.Text)
                End If
            End If
            If txtCodContribuicao.Text.Trim.Length <> 0 Then
                txtCodContribuicao.Text = txtCodContribuicao.Text.Replace(Chr(34), "").Trim
                _SqlAux += " and a.CodContribuicao = " & aspas(txtCodContribuicao.Text)
            End If
            ' The item code filter treats the list as it does in 2D. Entries are kept when they
            ' are non-blank, not by their Val, so alphanumeric codes pass.
            If txtCodItem.Text.Trim.Length <> 0 Then
                txtCodItem.Text = txtCodItem.Text.Replace(Chr(34), "").Trim
                Dim Valores() As String = txtCodItem.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlAux += " and a.COD_ITEM = " & aspas(txtCodItem.Text)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Valores(i).Trim.Length <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlAux += " and a.COD_ITEM IN (" & Str & ")"
                    End If
                End If
            End If
            If txtNCM.Text.Trim.Length <> 0 Then
                txtNCM.Text = txtNCM.Text.Replace(Chr(34), "").Trim
                _SqlAux += " and a.NCM like " & aspas(txtNCM.Text.Trim & "%")
            End If
            If txtCOD_CTA.Text.Trim.Length <> 0 Then
                txtCOD_CTA.Text = txtCOD_CTA.Text.Replace(Chr(34), "").Trim
                _SqlAux += " and a.COD_CTA = " & aspas(txtCOD_CTA.Text)
            End If
            ' Only here does the where clause join the select. Nothing is added to SQL after this
            ' in the "59" branch.
            SQL += _SqlAux
        ElseIf TipoDocumento = "66" Then
            ' Model 66 reads Buffer_C100 restricted to COD_MOD 66. The select creates
            ' #Buffer_Final, the updates after it fill participant activity and pauta values, and
            ' a final select returns the table, so these statements must keep this order.
            SQL = "select "
            SQL += "a.Status,"
            SQL += "a.Ano,"
            SQL += "a.Mes,"
            SQL += "a.COD_MOD,"
            SQL += "a.SER,"
            ' NUM_DOCTO pads the number with zeros to ten characters, so 1234 becomes 0000001234.
            ' The result is a text column whose alphabetical order matches numeric order for
            ' numbers up to ten digits.
            SQL += "NUM_DOCTO = right('0000000000' + convert(varchar(10),a.NUM_DOC), 10),"
            SQL += "a.NUM_DOC,"
            SQL += "a.DT_DOC,"
            SQL += "a.DT_E_S,"
            ' DataApuracao starts as DT_E_S. It is a separate column so the updates after the
            ' select can change it without touching DT_E_S.
            SQL += "DataApuracao = a.DT_E_S,"
            SQL += "a.VL_DOC,"
            SQL += "a.UsoNFEntrada,"
            SQL += "a.CodigoProdutoXML,"
            SQL += "a.C170_NUM_ITEM,"
            SQL += "a.C170_COD_ITEM,"
            SQL += "a.R200_UNID_INV,"
            SQL += "a.C170_DESCR_COMPL,"
            SQL += "[Descrição XML] = a.R200_DESCR_ITEM,"
            SQL += "a.COD_PART,"
            SQL += "a.R150_PART_NOME,"
            SQL += "a.R150_PART_IE,"
            SQL += "a.R150_PART_UF,"
            SQL += "a.R150_PART_INDATIV,"
            SQL += "a.R200_COD_NCM,"
            SQL += "a.C170_COD_ITEM_REF_SPED,"
            SQL += "a.XML_CFOPItem,"
            SQL += "a.C170_COD_NAT,"
            SQL += "a.C170_CFOP,"
            SQL += "a.XMLCST_ICMS,"
            SQL += "a.C170_CST_ICMS,"
            SQL += "a.CADPROD_SaidaCST,"
            SQL += "PautaOriginal_Item = a.PautaOriginal_Item,"
            SQL += "PautaCalculada_Item = a.PautaCalculada_Item,"
            SQL += "PautaUsada_Item =  a.PautaUsada_Item,"
            ' The zero only fixes the column's type as decimal(12,2) inside #Buffer_Final. The
            ' ProdutosSefaz update later writes the real value, and rows with no matching product
            ' keep 0.
            SQL += "ICMSAliqFinalOpeInt = Convert(decimal(12,2),0),"
            SQL += "a.RF_TomarCreditoICMS,"
            SQL += "a.RF_TomarCreditoICMSST,"
            SQL += "a.VL_BC_ICMS_FCP as [Base do FCP],"
            SQL += "a.ALIQ_ICMS_FCP as [Alíquota do FCP],"
            SQL += "a.VL_ICMS_FCP as [Valor do FCP],"
            SQL += "a.VL_BC_ICMS_ST_FCP as [BC do FCP ST],"
            SQL += "a.ALIQ_ICMS_ST_FCP as [Alíquota do FCP ST],"
            SQL += "a.VL_ICMS_ST_FCP as [Valor do FCP ST],"
            SQL += "a.NatBCCred,"
            SQL += "a.NatRec,"
            SQL += "a.CodCred,"
            SQL += "a.CodContribuicao,"
            SQL += "a.XMLCST_IPI,"
            SQL += "a.C170_CST_IPI,"
            SQL += "a.RF_TomarCreditoIPI,"
            SQL += "a.XMLCST_PIS,"
            SQL += "a.C170_CST_PIS,"
            SQL += "a.RF_TomarCreditoPIS,"
            SQL += "a.XMLCST_COFINS,"
            SQL += "a.C170_CST_COFINS,"
            SQL += "a.RF_TomarCreditoCOFINS,"
            SQL += "a.C170_QTD,"
            ' A missing stock conversion factor is read as 1.000000, so quantities pass through
            ' unchanged instead of becoming NULL.
            SQL += "FatorConvEstoque = isnull(a.FatorConvEstoque,1.000000),"
            SQL += "a.C170_UNID,"
            SQL += "[Unid Fator] = a.R0220_UN_FatorConv,"
            SQL += "[Qcom XML] = a.C170_QTD,"
            SQL += "a.C170_VL_ITEM,"
            SQL += "a.C170_VL_BC_ICMS,"
            SQL += "a.C170_ALIQ_ICMS,"
            SQL += "a.C170_ALIQ_ICMS_CADPROD,"
            SQL += "a.C170_VL_ICMS,"
            SQL += "a.C170_VL_BC_ICMS_ST,"
            SQL += "a.C170_ALIQ_ST,"
            SQL += "a.CADPROD_IVAOpeInt,"
            SQL += "a.C170_VL_ICMS_ST,"
            SQL += "a.XML_REducaoBaseICMS,"
            SQL += "a.CADPROD_ICMSReducOpeInt,"
            SQL += "a.CADPROD_SaidaICMSAliqReducao,"
            SQL += "a.C170_VL_BC_IPI,"
            SQL += "a.C170_ALIQ_IPI,"
            SQL += "a.C170_ALIQ_IPI_CADPROD,"
            SQL += "a.C170_VL_IPI,"
            SQL += "a.C170_IND_APUR,"
            SQL += "a.C170_VL_BC_PIS,"
            SQL += "a.C170_ALIQ_PIS,"
            SQL += "a.C170_ALIQ_PIS_CADPROD,"
            SQL += "a.XML_ALIQ_PIS,"
            SQL += "a.C170_VL_PIS,"
            SQL += "a.C170_VL_BC_COFINS,"
            SQL += "a.C170_ALIQ_COFINS,"
            SQL += "a.C170_ALIQ_COFINS_CADPROD,"
            SQL += "a.XML_ALIQ_COFINS,"
            SQL += "a.C170_VL_COFINS,"
            SQL += "a.C170_VL_OUT_DA,"
            SQL += "a.C170_COD_CTA,"
            ' RegimeTributarioAplicado is expanded to a label: P gives P-PRESUMIDO, R gives
            ' R-REAL, and NULL or any other code gives an empty string.
            SQL += "[Regime Trib Aplicado] = case   isnull(a.RegimeTributarioAplicado, '')"
            SQL += "       when    'P' then 'P-PRESUMIDO'"
            SQL += "       when    'R' then 'R-REAL'"
            SQL += "       else    '' end,"
            SQL += "a.COD_SIT,"
            SQL += "a.IND_OPER,"
            SQL += "a.IND_EMIT,"
            SQL += "a.CHV_NFE,"
            ' The OK flags and EditadoDadosCadastroFederais default to 'N' when NULL, so the grid
            ' always sees either a stored value or N.
            SQL += "OKCalculoPIS = isnull(a.OKCalculoPIS,'N'),"
            SQL += "OKCalculoCOFINS = isnull(a.OKCalculoCOFINS,'N'),"
            SQL += "OKNaoConverteDePara = isnull(a.OKNaoConverteDePara,'N'),"
            SQL += "EditadoDadosCadastroFederais = isnull(a.EditadoDadosCadastroFederais,'N'),"
            SQL += "a.DataHoraImportacao,"
            ' DataHoraSalvoSPED falls back to the import time for rows that have no save time yet.
            SQL += "DataHoraSalvoSPED =  isnull(a.DataHoraSalvoSPED,a.DataHoraImportacao) ,"
            ' VL_OPR has three cases. CFOP 5929 or 6929 yields 0. A CFOP whose first digit is 3
            ' yields the document total divided by the number of Buffer_C100 rows of the same
            ' document, matched on the ten key columns. Every other CFOP yields the item value
            ' built up from its parts.
            SQL += "	VL_OPR			= case	when a.C170_CFOP in ('5929','6929') then (0) "
            SQL += "                                    when left(a.C170_CFOP,1) ='3'"
            ' The divisor counts every item row of the same document in Buffer_C100, read with
            ' readpast. For example, a document with VL_DOC 300.00 and three rows gives each row
            ' 100.00 after the decimal(12,2) conversion.
            SQL += "		                            THEN convert(decimal(12,2),(a.VL_DOC) / (select count(*) from Buffer_C100 b (readpast)"
            SQL += "										where	a.Ano			= b.Ano"
            SQL += "										and		a.Mes			= b.mes"
            SQL += "										and		a.CaixaEntrada	= B.CaixaEntrada"
            SQL += "										and		a.IND_OPER		= b.IND_OPER"
            SQL += "										and		a.IND_EMIT		= b.IND_EMIT"
            SQL += "										and		a.COD_PART		= b.COD_PART"
            SQL += "										and		a.COD_MOD		= b.COD_MOD"
            SQL += "										and		a.COD_SIT		= b.COD_SIT"
            SQL += "										and		a.SER			= b.SER"
            SQL += "										and		a.NUM_DOC		= b.NUM_DOC) )"
            SQL += "										else"
            ' The sum starts from the item value and subtracts the discount. It subtracts the
            ' desonerated ICMS only when FlagAbaterICMSDeson is 'S'. It then adds freight,
            ' insurance, other charges, ICMS ST, FCP ST and IPI, treating each NULL as 0. With
            ' item 100, discount 10, freight 5, other charges 2, ST 8, FCP ST 1 and IPI 4, the
            ' result is 110.
            SQL += "										(isnull(a.C170_VL_ITEM,0) - "
            SQL += "										isnull(a.C170_VL_DESC,0) -"
            SQL += "				                        (case when IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(a.vICMSDeson,0) else 0 end) + "
            SQL += "										isnull(a.C170_VL_FRT,0) +"
            SQL += "										isnull(a.C170_VL_SEG,0) +"
            SQL += "										isnull(a.C170_VL_OUT_DA,0) +"
            SQL += "										isnull(a.C170_VL_ICMS_ST,0) +"
            SQL += "										isnull(a.VL_ICMS_ST_FCP,0) +"
            SQL += "										isnull(a.C170_VL_IPI,0))"
            SQL += "										end ,"
            ' [VL_ITEM (C170)] adds IPI, ICMS ST and FCP ST to the item value, with no discounts
            ' or freight. With the numbers above, 100 + 4 + 8 + 1 gives 113.
            SQL += " [VL_ITEM (C170)] = (isnull(C170_VL_ITEM,0) + isnull(C170_VL_IPI,0) + isnull(C170_VL_ICMS_ST,0) + isnull(VL_ICMS_ST_FCP,0)), "
            SQL += "FlagSalvar = space(2),"
            SQL += "a.CaixaEntrada,"
            SQL += "vICMSDeson as [Valor ICMS Desonerado],"

            ' The Original PIS/COFINS columns depend on the direction of the operation. IND_OPER 1
            ' reads them when either outgoing deduction flag is set, and IND_OPER 0 reads them
            ' when either incoming flag is set. Each case also brings the flag columns of its own
            ' direction.
            If IND_OPER = "1" And (DeduzirICMSdePisConfinsNFESaidas <> "" Or DeduzirICMSdePisConfinsDevolucoesSaidas <> "") Then
                SQL += "C170_CST_PIS_Original,"
                SQL += "C170_VL_BC_PIS_Original,"
                SQL += "C170_ALIQ_PIS_Original,"
                SQL += "C170_VL_PIS_Original,"
                SQL += "C170_CST_COFINS_Original,"
                SQL += "C170_VL_BC_COFINS_Original,"
                SQL += "C170_ALIQ_COFINS_Original,"
                SQL += "C170_VL_COFINS_Original,"
                SQL += "DeduzirICMSdePisConfinsNFESaidas,"
                SQL += "DeduzirICMSdePisConfinsDevolucoesSaidas,"
            ElseIf IND_OPER = "0" And (DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "") Then
                SQL += "C170_CST_PIS_Original,"
                SQL += "C170_VL_BC_PIS_Original,"
                SQL += "C170_ALIQ_PIS_Original,"
                SQL += "C170_VL_PIS_Original,"
                SQL += "C170_CST_COFINS_Original,"
                SQL += "C170_VL_BC_COFINS_Original,"
                SQL += "C170_ALIQ_COFINS_Original,"
                SQL += "C170_VL_COFINS_Original,"
                If DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "" Then
                    SQL += "DeduzirICMSdePisConfinsNFEEntradas,"
                    SQL += "DeduzirICMSdePisConfinsDevolucoesEntradas,"
                End If
            End If

            ' The C500 columns end the list. ColecaoErros is the last entry and has no comma, so
            ' new columns go above it.
            SQL += "C500_TP_LIGACAO,"
            SQL += "C500_COD_GRUPO_TENSAO,"
            SQL += "C500_FIN_DOCe,"
            SQL += "C500_CHV_DOCe_REF,"
            SQL += "C500_IND_DEST,"
            SQL += "C500_COD_MOD_DOC_REF,"
            SQL += "C500_HASH_DOC_REF,"
            SQL += "C500_SER_DOC_REF,"
            SQL += "C500_NUM_DOC_REF,"
            SQL += "C500_MES_DOC_REF,"
            SQL += "C500_ENER_INJET,"
            SQL += "C500_OUTRAS_DED,"
            SQL += "ColecaoErros"

            ' Select into creates #Buffer_Final from this result, and every update below and the
            ' final select read it. The table must not exist yet in the session, since select into
            ' fails when the target already exists.
            SQL += " into #Buffer_Final"
            SQL += " from Buffer_C100 a (nolock)"
            If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                SQL += " left JOIN Produtos p (nolock) ON "
                SQL += " (p.cnpjcpfMandatorio = '99999999999999' and p.Produto = a.C170_COD_ITEM)"
            End If
            ' The where clause is kept in _SqlC100, apart from SQL, because it is used twice. It
            ' is appended here to the main select and, when a top-rows limit applies, reused for
            ' the #t query.
            Dim _SqlC100 = ""
            _SqlC100 += " where a.CaixaEntrada = " & aspas(CaixaEntrada)
            _SqlC100 += " and a.Ano = " & aspas(Ano)
            _SqlC100 += " and a.Mes = " & aspas(Mes)
            _SqlC100 += " and a.IND_OPER = " & aspas(IND_OPER)
            _SqlC100 += " and a.COD_MOD = " & aspas("66")
            ' For COD_SIT 01, 03 or 07, the lower and upper bounds both become DT_E_S itself. Such
            ' a row passes whenever DT_E_S is set, whatever range was chosen, and fails when
            ' DT_E_S is NULL because the comparison yields unknown. Every other situation compares
            ' DT_E_S, or DT_DOC when DT_E_S is NULL, against the formatted dates.
            _SqlC100 += " and convert(date, isnull(a.DT_E_S, a.DT_DOC)) >= case when COD_SIT in ('01', '03', '07') then convert(date,a.DT_E_S) else " & aspas(Format(CDate(dataDe), "yyyy/MM/dd")) & " end"
            _SqlC100 += " and convert(date, isnull(a.DT_E_S, a.DT_DOC)) <= case when COD_SIT in ('01', '03', '07') then convert(date,a.DT_E_S) else " & aspas(Format(CDate(dataAte), "yyyy/MM/dd")) & " end"

            If cmbStatus.Text <> "<todos>" Then
                _SqlC100 += " and a.Status = " & aspas(cmbStatus.Text.Substring(0, 1))
            End If
            If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                Dim Ax() As String = cmbDepartamento.Text.Trim.Split("-")
                Dim Depto As String = Ax(cmbDepartamento.Text.Trim.Split("-").Length - 1)
                ' Unlike the "59" branch, the department code goes in as a bare number here, for
                ' example 7 rather than the aspas form.
                _SqlC100 += " and p.Departamento = " & Val(Depto)
            End If
            If txtNroNF.Text.Trim.Length <> 0 Then
                Dim Valores() As String = txtNroNF.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " and a.NUM_DOC = " & Val(txtNroNF.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += Val(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " and a.NUM_DOC IN (" & Str & ")"
                    End If
                End If
            End If
            If txtFiltroDesc.Text.Trim.Length <> 0 Then
                ' Here the description filter searches C170_DESCR_COMPL, the item's complementary
                ' description, and not the XML description column.
                _SqlC100 += " and a.C170_DESCR_COMPL like '%" & txtFiltroDesc.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtCADPROD_SaidaCST.Text.Trim.Length <> 0 Then
                txtCADPROD_SaidaCST.Text = txtCADPROD_SaidaCST.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CADPROD_SaidaCST = " & aspas(txtCADPROD_SaidaCST.Text)
            End If
            If txtCFOP.Text.Trim.Length <> 0 Then
                txtCFOP.Text = txtCFOP.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_CFOP = " & aspas(txtCFOP.Text)
            End If
            ' A single excluded CFOP becomes an inequality against its Val, written without
            ' quotes. A comma list keeps the entries with a nonzero Val and passes each trimmed
            ' text through aspas into NOT IN. For example, "5102, x, 5405" excludes 5102 and 5405
            ' and drops x.
            If txtCFOPNao.Text.Trim.Length <> 0 Then
                txtCFOPNao.Text = txtCFOPNao.Text.Replace(Chr(34), "").Trim
                Dim Valores() As String = txtCFOPNao.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " AND a.C170_CFOP <> " & Val(txtCFOPNao.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " AND a.C170_CFOP NOT IN (" & Str & ")"
                    End If
                End If
            End If
            If txtUsoNFEntradaFiltro.Text.Trim.Length <> 0 Then
                txtUsoNFEntradaFiltro.Text = txtUsoNFEntradaFiltro.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.UsoNFEntrada = " & aspas(txtUsoNFEntradaFiltro.Text)
            End If
            If txtCSTPisCofins.Text.Trim.Length <> 0 Then
                txtCSTPisCofins.Text = txtCSTPisCofins.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and (a.C170_CST_PIS = " & aspas(txtCSTPisCofins.Text) & " or a.C170_CST_COFINS = " & aspas(txtCSTPisCofins.Text) & ")"
            End If
            If txtNatRecFiltro.Text.Trim.Length <> 0 Then
                txtNatRecFiltro.Text = txtNatRecFiltro.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.NatRec = " & aspas(txtNatRecFiltro.Text)
            End If
            If txtCOD_SIT.Text.Trim.Length <> 0 Then
                txtCOD_SIT.Text = txtCOD_SIT.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.COD_SIT = " & aspas(txtCOD_SIT.Text)
            End If
            ' The credit base nature, the contribution code and the credit code each add an exact
            ' match on the cleaned text. All three are independent, so they narrow together.
            If txtNatBCCred.Text.Trim.Length <> 0 Then
                txtNatBCCred.Text = txtNatBCCred.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.NatBCCred = " & aspas(txtNatBCCred.Text)
            End If
            If txtCodContribuicao.Text.Trim.Length <> 0 Then
                txtCodContribuicao.Text = txtCodContribuicao.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CodContribuicao = " & aspas(txtCodContribuicao.Text)
            End If
            If txtCodCred.Text.Trim.Length <> 0 Then
                txtCodCred.Text = txtCodCred.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CodCred = " & aspas(txtCodCred.Text)
            End If
            If txtAliqICMS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_ICMS = " & SQLDecimal(txtAliqICMS.Text)
            End If
            If txtAliqPIS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_PIS = " & SQLDecimal(txtAliqPIS.Text)
            End If
            If txtAliqCOFINS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_COFINS = " & SQLDecimal(txtAliqCOFINS.Text)
            End If
            ' The FCP and FCP ST rates use the same SQLDecimal equality as the ICMS, PIS and
            ' COFINS rates.
            If txtAliqFCP.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.ALIQ_ICMS_FCP = " & SQLDecimal(txtAliqFCP.Text)
            End If
            If txtAliqFCPST.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.ALIQ_ICMS_ST_FCP = " & SQLDecimal(txtAliqFCPST.Text)
            End If
            If txtCSTIcms.Text.Trim.Length <> 0 Then
                txtCSTIcms.Text = txtCSTIcms.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_CST_ICMS = " & aspas(txtCSTIcms.Text)
            End If
            If txtXMLCST_ICMS.Text.Trim.Length <> 0 Then
                txtXMLCST_ICMS.Text = txtXMLCST_ICMS.Text.Replace(Chr(34), "").Trim
                ' Only the last three characters of the XML CST are compared, so stored codes
                ' longer than three characters match on their last three.
                _SqlC100 += " and right(a.XMLCST_ICMS,3) = " & aspas(txtXMLCST_ICMS.Text)
            End If
            If txtCSTIPI.Text.Trim.Length <> 0 Then
                txtCSTIPI.Text = txtCSTIPI.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and right(a.C170_CST_IPI,3) = " & aspas(txtCSTIPI.Text)
            End If
            If txtAliqIPI.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_IPI = " & SQLDecimal(txtAliqIPI.Text)
            End If
            If txtCodItem.Text.Trim.Length <> 0 Then
                txtCodItem.Text = txtCodItem.Text.Replace(Chr(34), "").Trim
                Dim Valores() As String = txtCodItem.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " and a.C170_COD_ITEM = " & aspas(txtCodItem.Text)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Valores(i).Trim.Length <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " and a.C170_COD_ITEM IN (" & Str & ")"
                    End If
                End If
            End If
            ' This branch applies the NCM prefix match to R200_COD_NCM, the NCM column of
            ' Buffer_C100.
            If txtNCM.Text.Trim.Length <> 0 Then
                txtNCM.Text = txtNCM.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.R200_COD_NCM like " & aspas(txtNCM.Text.Trim & "%")
            End If
            If txtCodAtivEcon.Text.Trim.Length <> 0 Then
                txtCodAtivEcon.Text = txtCodAtivEcon.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.P100_COD_ATIV_ECON = " & aspas(txtCodAtivEcon.Text.Trim)
            End If
            If txtSER_NFC.Text.Trim.Length <> 0 Then
                txtSER_NFC.Text = txtSER_NFC.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.SER = " & aspas(txtSER_NFC.Text)
            End If
            If txtCOD_CTA.Text.Trim.Length <> 0 Then
                txtCOD_CTA.Text = txtCOD_CTA.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_COD_CTA = " & aspas(txtCOD_CTA.Text)
            End If
            If txtCOD_PART.Text.Trim.Length <> 0 Then
                txtCOD_PART.Text = txtCOD_PART.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.COD_PART = " & aspas(txtCOD_PART.Text)
            End If
            ' The participant UF filter is the one text filter here that is neither stripped of
            ' double quotes nor written back to the box.
            If txtUF_Part.Text.Trim.Length > 0 Then
                _SqlC100 += " and a.R150_PART_UF = " & aspas(txtUF_Part.Text.Trim)
            End If
            SQL += _SqlC100
            Dim __SqlBasico As String = ""
            Dim _SqlSeleciona As String = ""
            ' A top-rows limit applies only when txtTopLinhas holds a nonzero number and no
            ' document number filter is set. Val makes blank or non-numeric text 0, which turns
            ' the limit off.
            If Val(txtTopLinhas.Text) <> 0 And txtNroNF.Text.Trim.Length = 0 Then
                __SqlBasico = "select distinct top " & Val(txtTopLinhas.Text)
                __SqlBasico += " CaixaEntrada, Ano, Mes,  IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC"
                __SqlBasico += " into #t from Buffer_C100 (nolock) "
                If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                    __SqlBasico += " left JOIN Produtos p (nolock) ON "
                    __SqlBasico += " (p.cnpjcpfMandatorio = '99999999999999' and p.Produto = C170_COD_ITEM)"
                End If
                ' The #t query reads Buffer_C100 without the alias a, so the same where clause is
                ' reused with every "a." removed. "a.NUM_DOC" becomes "NUM_DOC", while
                ' "p.Departamento" keeps its prefix. Any filter added to _SqlC100 therefore also
                ' narrows the document set in #t.
                __SqlBasico += _SqlC100.Replace("a.", "")
                ' The exists clause is appended to the end of the main where clause. It matches
                ' Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER and NUM_DOC of #t
                ' against each row, so item rows are kept only for the documents picked into #t.
                _SqlSeleciona = " and exists (select 1 from #t"
                _SqlSeleciona += " where #t.CaixaEntrada = #t.CaixaEntrada"
                _SqlSeleciona += " and #t.Ano           = a.Ano"
                _SqlSeleciona += " and #t.Mes           = a.Mes"
                _SqlSeleciona += " and #t.IND_OPER      = a.IND_OPER"
                _SqlSeleciona += " and #t.IND_EMIT      = a.IND_EMIT"
                _SqlSeleciona += " and #t.COD_PART      = a.COD_PART"
                _SqlSeleciona += " and #t.COD_MOD       = a.COD_MOD"
                _SqlSeleciona += " and #t.COD_SIT       = a.COD_SIT"
                _SqlSeleciona += " and #t.SER           = a.SER"
                _SqlSeleciona += " and #t.NUM_DOC       = a.NUM_DOC"
                _SqlSeleciona += ")"
                ' The #t statement is put in front because it must run before the select into
                ' #Buffer_Final that reads it. With a limit of 50, the grid shows every item of up
                ' to 50 distinct documents, not 50 item rows. There is no order by, so which
                ' documents are picked is left to the server.
                SQL = __SqlBasico + " " + SQL + _SqlSeleciona
            End If

            ' vbCrLf separates the select into from the updates. The statements after it are
            ' separated only by spaces.
            SQL += vbCrLf
            SQL += "update #Buffer_Final "
            ' R150_PART_INDATIV is replaced from Participante, matched on COD_PART = cnpjcpf,
            ' before the pauta update, because that update chooses its source column from this
            ' value. Rows without a participant keep the value from Buffer_C100.
            SQL += " set R150_PART_INDATIV = p.Ativ39ICMS "
            SQL += " from Participante p (NOLOCK)"
            SQL += " Where COD_PART = cnpjcpf "

            SQL += " update #Buffer_Final "
            SQL += " set "
            SQL += " PautaOriginal_Item = case when R150_PART_INDATIV = 'A' then p.ICMSValorPautaOpeIntAtc"
            SQL += "                           when R150_PART_INDATIV = 'I' then p.ICMSValorPautaOpeInt"
            SQL += "                           when R150_PART_INDATIV = 'V' then p.ICMSValorPautaOpeIntVar"
            SQL += "                      end,"
            SQL += " ICMSAliqFinalOpeInt = p.ICMSAliqFinalOpeInt,"
            ' PautaCalculada always uses ICMSValorPautaOpeInt, whatever the activity, times the
            ' per-unit quantity from Produtos, with NULL treated as 0. For example, 2.50 times 12
            ' gives 30.00, and a missing quantity gives 0.00.
            SQL += " PautaCalculada_Item = convert(decimal(12,2), p.ICMSValorPautaOpeInt * isnull(c.QtdeUnitICMSValorPauta,0))"
            SQL += " from ProdutosSefaz p (NOLOCK), Produtos c (NOLOCK)"
            SQL += " where p.Produto = C170_COD_ITEM "
            SQL += " and p.Produto = c.Produto "
            SQL += " and DT_E_S between p.VigenciaInicio and p.VigenciaFinal"
            SQL += " and p.UF = " & aspas(UF)
            SQL += " and	p.cnpjcpfMandatorio = '99999999999999'"

            ' For IND_EMIT '0' the apportionment date is set to DT_E_S. In this branch
            ' DataApuracao already started as DT_E_S.
            SQL += " update #Buffer_Final "
            SQL += " set DataApuracao = DT_E_S "
            SQL += " where	IND_EMIT = '0'"

            ' The last statement returns the enriched rows, so the rows the caller reads reflect
            ' every update above.
            SQL += " select * from #Buffer_Final a"
        ElseIf TipoDocumento = "62" Then
            ' Model 62 repeats the 66 pipeline with COD_MOD 62, a smaller C500 column set and
            ' D700_TIP_FAT. The two branches are separate copies, so a change to one does not
            ' reach the other.
            SQL = "select "
            SQL += "a.Status,"
            SQL += "a.Ano,"
            SQL += "a.Mes,"
            SQL += "a.COD_MOD,"
            SQL += "a.SER,"
            SQL += "NUM_DOCTO = right('0000000000' + convert(varchar(10),a.NUM_DOC), 10),"
            SQL += "a.NUM_DOC,"
            SQL += "a.DT_DOC,"
            SQL += "a.DT_E_S,"
            SQL += "DataApuracao = a.DT_E_S,"
            SQL += "a.VL_DOC,"
            SQL += "a.UsoNFEntrada,"
            SQL += "a.CodigoProdutoXML,"
            SQL += "a.C170_NUM_ITEM,"
            SQL += "a.C170_COD_ITEM,"
            SQL += "a.R200_UNID_INV,"
            SQL += "a.C170_DESCR_COMPL,"
            SQL += "[Descrição XML] = a.R200_DESCR_ITEM,"
            SQL += "a.COD_PART,"
            SQL += "a.R150_PART_NOME,"
            SQL += "a.R150_PART_IE,"
            SQL += "a.R150_PART_UF,"
            SQL += "a.R150_PART_INDATIV,"
            SQL += "a.R200_COD_NCM,"
            SQL += "a.C170_COD_ITEM_REF_SPED,"
            SQL += "a.XML_CFOPItem,"
            SQL += "a.C170_COD_NAT,"
            SQL += "a.C170_CFOP,"
            SQL += "a.XMLCST_ICMS,"
            SQL += "a.C170_CST_ICMS,"
            SQL += "a.CADPROD_SaidaCST,"
            SQL += "PautaOriginal_Item = a.PautaOriginal_Item,"
            SQL += "PautaCalculada_Item = a.PautaCalculada_Item,"
            SQL += "PautaUsada_Item =  a.PautaUsada_Item,"
            SQL += "ICMSAliqFinalOpeInt = Convert(decimal(12,2),0),"
            SQL += "a.RF_TomarCreditoICMS,"
            SQL += "a.RF_TomarCreditoICMSST,"
            SQL += "a.VL_BC_ICMS_FCP as [Base do FCP],"
            SQL += "a.ALIQ_ICMS_FCP as [Alíquota do FCP],"
            SQL += "a.VL_ICMS_FCP as [Valor do FCP],"
            SQL += "a.VL_BC_ICMS_ST_FCP as [BC do FCP ST],"
            SQL += "a.ALIQ_ICMS_ST_FCP as [Alíquota do FCP ST],"
            SQL += "a.VL_ICMS_ST_FCP as [Valor do FCP ST],"
            SQL += "a.NatBCCred,"
            SQL += "a.NatRec,"
            SQL += "a.CodCred,"
            SQL += "a.CodContribuicao,"
            SQL += "a.XMLCST_IPI,"
            SQL += "a.C170_CST_IPI,"
            SQL += "a.RF_TomarCreditoIPI,"
            SQL += "a.XMLCST_PIS,"
            SQL += "a.C170_CST_PIS,"
            SQL += "a.RF_TomarCreditoPIS,"
            SQL += "a.XMLCST_COFINS,"
            SQL += "a.C170_CST_COFINS,"
            SQL += "a.RF_TomarCreditoCOFINS,"
            SQL += "a.C170_QTD,"
            SQL += "FatorConvEstoque = isnull(a.FatorConvEstoque,1.000000),"
            SQL += "a.C170_UNID,"
            SQL += "[Unid Fator] = a.R0220_UN_FatorConv,"
            SQL += "[Qcom XML] = a.C170_QTD,"
            SQL += "a.C170_VL_ITEM,"
            SQL += "a.C170_VL_BC_ICMS,"
            SQL += "a.C170_ALIQ_ICMS,"
            SQL += "a.C170_ALIQ_ICMS_CADPROD,"
            SQL += "a.C170_VL_ICMS,"
            SQL += "a.C170_VL_BC_ICMS_ST,"
            SQL += "a.C170_ALIQ_ST,"
            SQL += "a.CADPROD_IVAOpeInt,"
            SQL += "a.C170_VL_ICMS_ST,"
            SQL += "a.XML_REducaoBaseICMS,"
            SQL += "a.CADPROD_ICMSReducOpeInt,"
            SQL += "a.CADPROD_SaidaICMSAliqReducao,"
            SQL += "a.C170_VL_BC_IPI,"
            SQL += "a.C170_ALIQ_IPI,"
            SQL += "a.C170_ALIQ_IPI_CADPROD,"
            SQL += "a.C170_VL_IPI,"
            SQL += "a.C170_IND_APUR,"
            SQL += "a.C170_VL_BC_PIS,"
            SQL += "a.C170_ALIQ_PIS,"
            SQL += "a.C170_ALIQ_PIS_CADPROD,"
            SQL += "a.XML_ALIQ_PIS,"
            SQL += "a.C170_VL_PIS,"
            SQL += "a.C170_VL_BC_COFINS,"
            SQL += "a.C170_ALIQ_COFINS,"
            SQL += "a.C170_ALIQ_COFINS_CADPROD,"
            SQL += "a.XML_ALIQ_COFINS,"
            SQL += "a.C170_VL_COFINS,"
            SQL += "a.C170_VL_OUT_DA,"
            SQL += "a.C170_COD_CTA,"
            SQL += "[Regime Trib Aplicado] = case   isnull(a.RegimeTributarioAplicado, '')"
            SQL += "       when    'P' then 'P-PRESUMIDO'"
            SQL += "       when    'R' then 'R-REAL'"
            SQL += "       else    '' end,"
            SQL += "a.COD_SIT,"
            SQL += "a.IND_OPER,"
            SQL += "a.IND_EMIT,"
            SQL += "a.CHV_NFE,"
            SQL += "OKCalculoPIS = isnull(a.OKCalculoPIS,'N'),"
            SQL += "OKCalculoCOFINS = isnull(a.OKCalculoCOFINS,'N'),"
            SQL += "OKNaoConverteDePara = isnull(a.OKNaoConverteDePara,'N'),"
            SQL += "EditadoDadosCadastroFederais = isnull(a.EditadoDadosCadastroFederais,'N'),"
            SQL += "a.DataHoraImportacao,"
            SQL += "DataHoraSalvoSPED =  isnull(a.DataHoraSalvoSPED,a.DataHoraImportacao) ,"
            SQL += "	VL_OPR			= case	when a.C170_CFOP in ('5929','6929') then (0) "
            SQL += "                                    when left(a.C170_CFOP,1) ='3'"
            SQL += "		                            THEN convert(decimal(12,2),(a.VL_DOC) / (select count(*) from Buffer_C100 b (readpast)"
            SQL += "										where	a.Ano			= b.Ano"
            SQL += "										and		a.Mes			= b.mes"
            SQL += "										and		a.CaixaEntrada	= B.CaixaEntrada"
            SQL += "										and		a.IND_OPER		= b.IND_OPER"
            SQL += "										and		a.IND_EMIT		= b.IND_EMIT"
            SQL += "										and		a.COD_PART		= b.COD_PART"
            SQL += "										and		a.COD_MOD		= b.COD_MOD"
            SQL += "										and		a.COD_SIT		= b.COD_SIT"
            SQL += "										and		a.SER			= b.SER"
            SQL += "										and		a.NUM_DOC		= b.NUM_DOC) )"
            SQL += "										else"
            SQL += "										(isnull(a.C170_VL_ITEM,0) - "
            SQL += "										isnull(a.C170_VL_DESC,0) -"
            SQL += "				                        (case when IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(a.vICMSDeson,0) else 0 end) + "
            SQL += "										isnull(a.C170_VL_FRT,0) +"
            SQL += "										isnull(a.C170_VL_SEG,0) +"
            SQL += "										isnull(a.C170_VL_OUT_DA,0) +"
            SQL += "										isnull(a.C170_VL_ICMS_ST,0) +"
            SQL += "										isnull(a.VL_ICMS_ST_FCP,0) +"
            SQL += "										isnull(a.C170_VL_IPI,0))"
            SQL += "										end ,"
            SQL += " [VL_ITEM (C170)] = (isnull(C170_VL_ITEM,0) + isnull(C170_VL_IPI,0) + isnull(C170_VL_ICMS_ST,0) + isnull(VL_ICMS_ST_FCP,0)), "
            SQL += "FlagSalvar = space(2),"
            SQL += "a.CaixaEntrada,"
            SQL += "vICMSDeson as [Valor ICMS Desonerado],"

            If IND_OPER = "1" And (DeduzirICMSdePisConfinsNFESaidas <> "" Or DeduzirICMSdePisConfinsDevolucoesSaidas <> "") Then
                SQL += "C170_CST_PIS_Original,"
                SQL += "C170_VL_BC_PIS_Original,"
                SQL += "C170_ALIQ_PIS_Original,"
                SQL += "C170_VL_PIS_Original,"
                SQL += "C170_CST_COFINS_Original,"
                SQL += "C170_VL_BC_COFINS_Original,"
                SQL += "C170_ALIQ_COFINS_Original,"
                SQL += "C170_VL_COFINS_Original,"
                SQL += "DeduzirICMSdePisConfinsNFESaidas,"
                SQL += "DeduzirICMSdePisConfinsDevolucoesSaidas,"
            ElseIf IND_OPER = "0" And (DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "") Then
                SQL += "C170_CST_PIS_Original,"
                SQL += "C170_VL_BC_PIS_Original,"
                SQL += "C170_ALIQ_PIS_Original,"
                SQL += "C170_VL_PIS_Original,"
                SQL += "C170_CST_COFINS_Original,"
                SQL += "C170_VL_BC_COFINS_Original,"
                SQL += "C170_ALIQ_COFINS_Original,"
                SQL += "C170_VL_COFINS_Original,"
                If DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "" Then
                    SQL += "DeduzirICMSdePisConfinsNFEEntradas,"
                    SQL += "DeduzirICMSdePisConfinsDevolucoesEntradas,"
                End If
            End If

            ' Compared with model 66, this list drops the C500 connection type, tension group,
            ' destination, injected energy and other deduction columns. It adds D700_TIP_FAT
            ' before ColecaoErros.
            SQL += "C500_FIN_DOCe,"
            SQL += "C500_CHV_DOCe_REF,"
            SQL += "C500_COD_MOD_DOC_REF,"
            SQL += "C500_HASH_DOC_REF,"
            SQL += "C500_SER_DOC_REF,"
            SQL += "C500_NUM_DOC_REF,"
            SQL += "C500_MES_DOC_REF,"
            SQL += "D700_TIP_FAT,"
            SQL += "ColecaoErros"

            SQL += " into #Buffer_Final"
            SQL += " from Buffer_C100 a (nolock)"
            If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                SQL += " left JOIN Produtos p (nolock) ON "
                SQL += " (p.cnpjcpfMandatorio = '99999999999999' and p.Produto = a.C170_COD_ITEM)"
            End If
            Dim _SqlC100 = ""
            _SqlC100 += " where a.CaixaEntrada = " & aspas(CaixaEntrada)
            _SqlC100 += " and a.Ano = " & aspas(Ano)
            _SqlC100 += " and a.Mes = " & aspas(Mes)
            _SqlC100 += " and a.IND_OPER = " & aspas(IND_OPER)
            ' Model 62 has the same date rule for COD_SIT 01, 03 and 07 as model 66, since the
            ' next two lines are identical.
            _SqlC100 += " and a.COD_MOD = " & aspas("62")
            _SqlC100 += " and convert(date, isnull(a.DT_E_S, a.DT_DOC)) >= case when COD_SIT in ('01', '03', '07') then convert(date,a.DT_E_S) else " & aspas(Format(CDate(dataDe), "yyyy/MM/dd")) & " end"
            _SqlC100 += " and convert(date, isnull(a.DT_E_S, a.DT_DOC)) <= case when COD_SIT in ('01', '03', '07') then convert(date,a.DT_E_S) else " & aspas(Format(CDate(dataAte), "yyyy/MM/dd")) & " end"

            If cmbStatus.Text <> "<todos>" Then
                _SqlC100 += " and a.Status = " & aspas(cmbStatus.Text.Substring(0, 1))
            End If
            If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                Dim Ax() As String = cmbDepartamento.Text.Trim.Split("-")
                Dim Depto As String = Ax(cmbDepartamento.Text.Trim.Split("-").Length - 1)
                _SqlC100 += " and p.Departamento = " & Val(Depto)
            End If
            If txtNroNF.Text.Trim.Length <> 0 Then
                Dim Valores() As String = txtNroNF.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " and a.NUM_DOC = " & Val(txtNroNF.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += Val(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " and a.NUM_DOC IN (" & Str & ")"
                    End If
                End If
            End If
            If txtFiltroDesc.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_DESCR_COMPL like '%" & txtFiltroDesc.Text.Trim.Replace("'", "''") & "%'"
            End If
            If txtCADPROD_SaidaCST.Text.Trim.Length <> 0 Then
                txtCADPROD_SaidaCST.Text = txtCADPROD_SaidaCST.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CADPROD_SaidaCST = " & aspas(txtCADPROD_SaidaCST.Text)
            End If
            If txtCFOP.Text.Trim.Length <> 0 Then
                txtCFOP.Text = txtCFOP.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_CFOP = " & aspas(txtCFOP.Text)
            End If
            If txtCFOPNao.Text.Trim.Length <> 0 Then
                txtCFOPNao.Text = txtCFOPNao.Text.Replace(Chr(34), "").Trim
                Dim Valores() As String = txtCFOPNao.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " AND a.C170_CFOP <> " & Val(txtCFOPNao.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " AND a.C170_CFOP NOT IN (" & Str & ")"
                    End If
                End If
            End If
            If txtUsoNFEntradaFiltro.Text.Trim.Length <> 0 Then
                txtUsoNFEntradaFiltro.Text = txtUsoNFEntradaFiltro.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.UsoNFEntrada = " & aspas(txtUsoNFEntradaFiltro.Text)
            End If
            If txtCSTPisCofins.Text.Trim.Length <> 0 Then
                txtCSTPisCofins.Text = txtCSTPisCofins.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and (a.C170_CST_PIS = " & aspas(txtCSTPisCofins.Text) & " or a.C170_CST_COFINS = " & aspas(txtCSTPisCofins.Text) & ")"
            End If
            If txtNatRecFiltro.Text.Trim.Length <> 0 Then
                txtNatRecFiltro.Text = txtNatRecFiltro.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.NatRec = " & aspas(txtNatRecFiltro.Text)
            End If
            If txtCOD_SIT.Text.Trim.Length <> 0 Then
                txtCOD_SIT.Text = txtCOD_SIT.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.COD_SIT = " & aspas(txtCOD_SIT.Text)
            End If
            If txtNatBCCred.Text.Trim.Length <> 0 Then
                txtNatBCCred.Text = txtNatBCCred.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.NatBCCred = " & aspas(txtNatBCCred.Text)
            End If
            If txtCodContribuicao.Text.Trim.Length <> 0 Then
                txtCodContribuicao.Text = txtCodContribuicao.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CodContribuicao = " & aspas(txtCodContribuicao.Text)
            End If
            If txtCodCred.Text.Trim.Length <> 0 Then
                txtCodCred.Text = txtCodCred.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CodCred = " & aspas(txtCodCred.Text)
            End If
            If txtAliqICMS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_ICMS = " & SQLDecimal(txtAliqICMS.Text)
            End If
            If txtAliqPIS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_PIS = " & SQLDecimal(txtAliqPIS.Text)
            End If
            If txtAliqCOFINS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_COFINS = " & SQLDecimal(txtAliqCOFINS.Text)
            End If
            If txtAliqFCP.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.ALIQ_ICMS_FCP = " & SQLDecimal(txtAliqFCP.Text)
            End If
            If txtAliqFCPST.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.ALIQ_ICMS_ST_FCP = " & SQLDecimal(txtAliqFCPST.Text)
            End If
            If txtCSTIcms.Text.Trim.Length <> 0 Then
                txtCSTIcms.Text = txtCSTIcms.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_CST_ICMS = " & aspas(txtCSTIcms.Text)
            End If
            If txtXMLCST_ICMS.Text.Trim.Length <> 0 Then
                txtXMLCST_ICMS.Text = txtXMLCST_ICMS.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and right(a.XMLCST_ICMS,3) = " & aspas(txtXMLCST_ICMS.Text)
            End If
            If txtCSTIPI.Text.Trim.Length <> 0 Then
                txtCSTIPI.Text = txtCSTIPI.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and right(a.C170_CST_IPI,3) = " & aspas(txtCSTIPI.Text)
            End If
            If txtAliqIPI.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_IPI = " & SQLDecimal(txtAliqIPI.Text)
            End If
            If txtCodItem.Text.Trim.Length <> 0 Then
                txtCodItem.Text = txtCodItem.Text.Replace(Chr(34), "").Trim
                Dim Valores() As String = txtCodItem.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " and a.C170_COD_ITEM = " & aspas(txtCodItem.Text)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Valores(i).Trim.Length <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " and a.C170_COD_ITEM IN (" & Str & ")"
                    End If
                End If
            End If
            If txtNCM.Text.Trim.Length <> 0 Then
                txtNCM.Text = txtNCM.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.R200_COD_NCM like " & aspas(txtNCM.Text.Trim & "%")
            End If
            If txtCodAtivEcon.Text.Trim.Length <> 0 Then
                txtCodAtivEcon.Text = txtCodAtivEcon.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.P100_COD_ATIV_ECON = " & aspas(txtCodAtivEcon.Text.Trim)
            End If
            If txtSER_NFC.Text.Trim.Length <> 0 Then
                txtSER_NFC.Text = txtSER_NFC.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.SER = " & aspas(txtSER_NFC.Text)
            End If
            If txtCOD_CTA.Text.Trim.Length <> 0 Then
                txtCOD_CTA.Text = txtCOD_CTA.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_COD_CTA = " & aspas(txtCOD_CTA.Text)
            End If
            If txtCOD_PART.Text.Trim.Length <> 0 Then
                txtCOD_PART.Text = txtCOD_PART.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.COD_PART = " & aspas(txtCOD_PART.Text)
            End If
            If txtUF_Part.Text.Trim.Length > 0 Then
                _SqlC100 += " and a.R150_PART_UF = " & aspas(txtUF_Part.Text.Trim)
            End If
            SQL += _SqlC100
            Dim __SqlBasico As String = ""
            Dim _SqlSeleciona As String = ""
            ' The top-rows rule is the same as in the 66 branch. #t collects up to txtTopLinhas
            ' distinct documents under the same filters, and the exists clause limits
            ' #Buffer_Final to them.
            If Val(txtTopLinhas.Text) <> 0 And txtNroNF.Text.Trim.Length = 0 Then
                __SqlBasico = "select distinct top " & Val(txtTopLinhas.Text)
                __SqlBasico += " CaixaEntrada, Ano, Mes,  IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC"
                __SqlBasico += " into #t from Buffer_C100 (nolock) "
                If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                    __SqlBasico += " left JOIN Produtos p (nolock) ON "
                    __SqlBasico += " (p.cnpjcpfMandatorio = '99999999999999' and p.Produto = C170_COD_ITEM)"
                End If
                __SqlBasico += _SqlC100.Replace("a.", "")
                _SqlSeleciona = " and exists (select 1 from #t"
                _SqlSeleciona += " where #t.CaixaEntrada = #t.CaixaEntrada"
                _SqlSeleciona += " and #t.Ano           = a.Ano"
                _SqlSeleciona += " and #t.Mes           = a.Mes"
                _SqlSeleciona += " and #t.IND_OPER      = a.IND_OPER"
                _SqlSeleciona += " and #t.IND_EMIT      = a.IND_EMIT"
                _SqlSeleciona += " and #t.COD_PART      = a.COD_PART"
                _SqlSeleciona += " and #t.COD_MOD       = a.COD_MOD"
                _SqlSeleciona += " and #t.COD_SIT       = a.COD_SIT"
                _SqlSeleciona += " and #t.SER           = a.SER"
                _SqlSeleciona += " and #t.NUM_DOC       = a.NUM_DOC"
                _SqlSeleciona += ")"
                SQL = __SqlBasico + " " + SQL + _SqlSeleciona
            End If

            ' The follow-up updates match the 66 branch in order: participant activity, then pauta
            ' values, then DataApuracao for IND_EMIT '0', and finally the select.
            SQL += vbCrLf
            SQL += "update #Buffer_Final "
            SQL += " set R150_PART_INDATIV = p.Ativ39ICMS "
            SQL += " from Participante p (NOLOCK)"
            SQL += " Where COD_PART = cnpjcpf "

            SQL += " update #Buffer_Final "
            SQL += " set "
            SQL += " PautaOriginal_Item = case when R150_PART_INDATIV = 'A' then p.ICMSValorPautaOpeIntAtc"
            SQL += "                           when R150_PART_INDATIV = 'I' then p.ICMSValorPautaOpeInt"
            SQL += "                           when R150_PART_INDATIV = 'V' then p.ICMSValorPautaOpeIntVar"
            SQL += "                      end,"
            SQL += " ICMSAliqFinalOpeInt = p.ICMSAliqFinalOpeInt,"
            SQL += " PautaCalculada_Item = convert(decimal(12,2), p.ICMSValorPautaOpeInt * isnull(c.QtdeUnitICMSValorPauta,0))"
            SQL += " from ProdutosSefaz p (NOLOCK), Produtos c (NOLOCK)"
            SQL += " where p.Produto = C170_COD_ITEM "
            SQL += " and p.Produto = c.Produto "
            SQL += " and DT_E_S between p.VigenciaInicio and p.VigenciaFinal"
            SQL += " and p.UF = " & aspas(UF)
            SQL += " and	p.cnpjcpfMandatorio = '99999999999999'"

            SQL += " update #Buffer_Final "
            SQL += " set DataApuracao = DT_E_S "
            SQL += " where	IND_EMIT = '0'"

            SQL += " select * from #Buffer_Final a"
        Else
            ' Every other TipoDocumento reads Buffer_C100 with the fullest column list and the
            ' longest chain of updates. The chain runs participant activity, entry CST and law
            ' with CEST, IVA and pauta, note date and ICMS, event count and change-log count, then
            ' the final select.
            SQL = "select "
            SQL += "a.Status,"
            SQL += "a.Ano,"
            SQL += "a.Mes,"
            SQL += "a.COD_MOD,"
            SQL += "a.SER,"
            SQL += "NUM_DOCTO = right('0000000000' + convert(varchar(10),a.NUM_DOC), 10),"
            SQL += "a.NUM_DOC,"
            SQL += "a.DT_DOC,"
            SQL += "a.DT_E_S,"
            SQL += "DataApuracao = a.DT_E_S,"
            SQL += "a.VL_DOC,"
            SQL += "a.UsoNFEntrada,"
            SQL += "a.CodigoProdutoXML,"
            SQL += "a.C170_NUM_ITEM,"
            SQL += "a.C170_COD_ITEM,"
            SQL += "a.R200_COD_BARRA,"
            SQL += "[EAN Trib] = isnull(a.XML_EANTrib, ''),"
            SQL += "a.R200_UNID_INV,"
            SQL += "a.C170_DESCR_COMPL,"
            SQL += "[Descrição XML] = a.R200_DESCR_ITEM,"
            SQL += "a.COD_PART,"
            SQL += "a.R150_PART_NOME,"
            SQL += "a.R150_PART_IE,"
            SQL += "a.R200_COD_NCM,"
            SQL += "[NCM XML] = a.XML_COD_NCM,"
            SQL += "[CEST XML] = a.CEST_XML,"
            ' The empty varchar(9) reserves a CEST column. The ProdutosSefaz update later fills it
            ' with the product's CEST stripped of dots.
            SQL += "[CEST Cadastro de Produtos] = Convert(varchar(9),''),"
            SQL += "a.C170_COD_ITEM_REF_SPED,"
            SQL += "a.XML_CFOPItem,"
            SQL += "a.C170_COD_NAT,"
            SQL += "a.C170_CFOP,"
            SQL += "a.XMLCST_ICMS,"
            SQL += "a.C170_CST_ICMS,"
            ' C170_CST_ICMS_Original copies the CST at read time, so the starting value stays
            ' beside the editable C170_CST_ICMS.
            SQL += "C170_CST_ICMS_Original = a.C170_CST_ICMS,"
            ' Outgoing rows show the product's exit CST, and other rows get an empty char(3)
            ' CADPROD_EntradaCST and a CADPROD_LeiEntrada instead. The update that fills those two
            ' columns is added under IND_OPER <> "1", the exact complement of this test. Both
            ' tests must change together, or that update names columns the table lacks.
            If IND_OPER = "1" Then
                SQL += "a.CADPROD_SaidaCST,"
            Else
                SQL += "CADPROD_EntradaCST = Convert(Char(3),NULL),"
                SQL += "CADPROD_LeiEntrada = a.CADPROD_LeiEntrada,"
            End If
            SQL += "IVAOriginal_Item = a.IVAOriginal_Item,"
            SQL += "IVAAjustado_Item = a.IVAAjustado_Item,"
            SQL += "IVAImportado_Item = a.IVAImportado_Item,"
            SQL += "PautaOriginal_Item = a.PautaOriginal_Item,"
            SQL += "PautaCalculada_Item = a.PautaCalculada_Item,"
            SQL += "IVAUsado_Item =  a.IVAUsado_Item,"
            SQL += "PautaUsada_Item =  a.PautaUsada_Item,"
            SQL += "ICMSAliqFinalOpeInt = Convert(decimal(12,2),0),"
            SQL += "a.RF_TomarCreditoICMS,"
            SQL += "a.RF_TomarCreditoICMSST,"
            SQL += "a.VL_FCP_UF_DEST,"
            SQL += "a.VL_ICMS_UF_DEST,"
            SQL += "a.VL_ICMS_UF_REM,"
            SQL += "a.VL_BC_ICMS_FCP as [Base do FCP],"
            SQL += "a.ALIQ_ICMS_FCP as [Alíquota do FCP],"
            SQL += "a.VL_ICMS_FCP as [Valor do FCP],"
            SQL += "a.VL_BC_ICMS_ST_FCP as [BC do FCP ST],"
            SQL += "a.ALIQ_ICMS_ST_FCP as [Alíquota do FCP ST],"
            SQL += "a.VL_ICMS_ST_FCP as [Valor do FCP ST],"
            SQL += "a.vBCFCPSTRet as [BC do FCP Retido ],"
            SQL += "a.pFCPSTRet as [Alíquota do FCP Retido],"
            SQL += "a.vFCPSTRet as [Valor do FCP Retido],"
            SQL += "[Modalidade do BC do ICMS ST] = a.XML_ModBCST,"
            SQL += "[% de Diferimento] = a.XML_pDirf,"
            SQL += "[ICMS Part] = a.XML_ICMSPart,"
            SQL += "a.NatBCCred,"
            SQL += "a.NatRec,"
            SQL += "a.CodCred,"
            SQL += "a.CodContribuicao,"
            SQL += "a.XMLCST_IPI,"
            SQL += "a.C170_CST_IPI,"
            SQL += "a.RF_TomarCreditoIPI,"
            SQL += "a.XMLCST_PIS,"
            SQL += "a.C170_CST_PIS,"
            SQL += "a.RF_TomarCreditoPIS,"
            SQL += "a.XMLCST_COFINS,"
            SQL += "a.C170_CST_COFINS,"
            SQL += "a.RF_TomarCreditoCOFINS,"
            SQL += "a.C170_QTD,"
            SQL += "FatorConvEstoque = isnull(a.FatorConvEstoque,1.000000),"
            SQL += "a.C170_UNID,"
            SQL += "[Unid Fator] = a.R0220_UN_FatorConv,"
            SQL += "[Unid Trib] =  a.XML_uTrib,"
            SQL += "[Quant Trib] = a.XML_qTrib,"
            SQL += "[Qcom XML] = a.C170_QTD,"
            ' The tax unit value is rounded to decimal(12,2) for display.
            SQL += "[Valor Trib] = convert(decimal (12, 2), a.XML_vUnTrib),"
            SQL += "a.C170_VL_ITEM,"
            SQL += "a.C170_VL_DESC,"
            SQL += "a.C170_VL_BC_ICMS,"
            SQL += "a.C170_ALIQ_ICMS,"
            SQL += "a.C170_ALIQ_ICMS_CADPROD,"
            SQL += "a.C170_VL_ICMS,"
            SQL += "a.C170_VL_BC_ICMS_ST,"
            SQL += "a.C170_ALIQ_ST,"
            SQL += "a.XML_IVA,"
            SQL += "a.CADPROD_IVAOpeInt,"
            SQL += "a.C170_VL_ICMS_ST,"
            SQL += "[Vl BC ICMS ST da UF Destino] = a.XML_vBCSTDest,"
            SQL += "[Vl ICMS ST da UF Destino] = a.XML_vICMSSTDest,"
            SQL += "a.vICMSSubstituto,"
            SQL += "a.AliqCredICMSSimplesNac,"
            SQL += "a.ValorCredICMSSimplesNac,"
            SQL += "a.XML_REducaoBaseICMS,"
            SQL += "a.CADPROD_ICMSReducOpeInt,"
            SQL += "a.CADPROD_SaidaICMSAliqReducao,"
            SQL += "a.C170_COD_ENQ,"
            SQL += "a.C170_VL_BC_IPI,"
            SQL += "a.C170_ALIQ_IPI,"
            SQL += "a.C170_ALIQ_IPI_CADPROD,"
            SQL += "a.C170_VL_IPI,"
            SQL += "a.C170_VL_IPI_DEVOL,"
            SQL += "a.C170_IND_APUR,"
            ' The zero here sets the column to decimal(12,2). The real value comes from
            ' TORROREXNota1Item in the update that also sets DataApuracao. Rows with no matching
            ' note item keep 0.
            SQL += "XML_VL_ICMS = convert(decimal(12,2),0),"

            'Abater Desconto da Base PIS/COF'
            If TipoDocumento = "65" And DeduzirICMSdePisConfinsSATNFC <> "" Then
                ' Only one discount column for the PIS base is added. Model 65 with the SAT/NFC
                ' flag gets C175_VL_DESC. Otherwise outgoing model 55 gets C181_VL_DESC, and
                ' incoming rows choose by model below.
                SQL += "C175_VL_DESC,"
            Else
                If IND_OPER = "1" And (DeduzirICMSdePisConfinsNFESaidas <> "" Or DeduzirICMSdePisConfinsDevolucoesSaidas <> "") Then
                    If TipoDocumento = "55" Then
                        SQL += "C181_VL_DESC,"
                    End If
                ElseIf IND_OPER = "0" And (DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "" Or DeduzirICMSdePisConfinsCTESaidas <> "") Then
                    If TipoDocumento = "55" Then
                        SQL += "C191_VL_DESC,"
                    End If
                    ' For incoming rows, C191_VL_DESC is shown under a name that depends on the
                    ' model: [170_VL_DESC] for 01 and D500_VL_DESC for 21 and 22. Models 06, 28
                    ' and 29 get no discount column.
                    If TipoDocumento = "01" Then
                        SQL += "[170_VL_DESC] = C191_VL_DESC,"
                    ElseIf TipoDocumento = "06" Or
                           TipoDocumento = "28" Or
                           TipoDocumento = "29" Then
                    ElseIf TipoDocumento = "21" Or
                           TipoDocumento = "22" Then
                        SQL += "D500_VL_DESC = C191_VL_DESC,"
                    End If
                End If
            End If

            SQL += "a.C170_VL_BC_PIS,"
            SQL += "a.C170_ALIQ_PIS,"
            SQL += "a.C170_ALIQ_PIS_CADPROD,"
            SQL += "a.XML_ALIQ_PIS,"
            SQL += "a.C170_QUANT_BC_PIS,"
            SQL += "a.C170_ALIQ_PIS_V,"
            SQL += "a.C170_ALIQ_PIS_V_CADPROD,"
            SQL += "a.C170_VL_PIS,"

            ' After the PIS columns, the matching COFINS discount follows the same direction
            ' tests. Outgoing rows get C185_VL_DESC and incoming rows get C195_VL_DESC, both only
            ' for model 55.
            If IND_OPER = "1" And (DeduzirICMSdePisConfinsNFESaidas <> "" Or DeduzirICMSdePisConfinsDevolucoesSaidas <> "") Then
                If TipoDocumento = "55" Then
                    SQL += "C185_VL_DESC,"
                End If
            ElseIf IND_OPER = "0" And (DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "" Or DeduzirICMSdePisConfinsCTESaidas <> "") Then
                If TipoDocumento = "55" Then
                    SQL += "C195_VL_DESC,"
                End If
            End If

            SQL += "a.C170_VL_BC_COFINS,"
            SQL += "a.C170_ALIQ_COFINS,"
            SQL += "a.C170_ALIQ_COFINS_CADPROD,"
            SQL += "a.XML_ALIQ_COFINS,"
            SQL += "a.C170_QUANT_BC_COFINS,"
            SQL += "a.C170_ALIQ_COFINS_V,"
            SQL += "a.C170_ALIQ_COFINS_V_CADPROD,"
            SQL += "a.C170_VL_COFINS,"
            SQL += "a.C170_VL_FRT,"
            SQL += "a.C170_VL_SEG,"
            SQL += "a.C170_VL_OUT_DA,"
            ' C170_ValorII is forced to 0 when NULL, which matches how VL_OPR adds it.
            SQL += "C170_ValorII = isnull(C170_ValorII,0),"
            SQL += "a.C170_COD_CTA,"
            SQL += "a.indTot,"
            SQL += "a.C175_IND_VEIC_OPER,"
            SQL += "a.C175_CNPJ,"
            SQL += "a.C175_UF,"
            SQL += "a.C175_CHASSI_VEIC,"
            SQL += "[Regime Trib Aplicado] = case   isnull(a.RegimeTributarioAplicado, '')"
            SQL += "       when    'P' then 'P-PRESUMIDO'"
            SQL += "       when    'R' then 'R-REAL'"
            SQL += "       else    '' end,"
            SQL += "a.R150_PART_CNPJ,"
            SQL += "a.R150_PART_CPF,"
            SQL += "a.R150_PART_UF,"
            SQL += "a.R150_PART_INDATIV,"
            SQL += "C112_COD_DA,"
            SQL += "C112_UF,"
            SQL += "C112_NUM_DA,"
            SQL += "C112_COD_AUT,"
            ' The DA value prefers C112_VL_TOT_DA and uses C112_VL_DA only when the total is NULL.
            SQL += "C112_VL_DA = isnull(C112_VL_TOT_DA, C112_VL_DA),"
            SQL += "C112_DT_VCTO,"
            SQL += "C112_DT_PGTO,"
            SQL += "a.C199_COD_DOC_IMP,"
            SQL += "a.C199_NUM_DOC_IMP,"
            SQL += "a.C199_DT_DOC_IMP,"
            SQL += "a.C199_VL_PIS_IMP,"
            SQL += "a.C199_VL_COFINS_IMP,"
            SQL += "a.C199_NUM_ACDRAW,"
            SQL += "a.COD_SIT,"
            SQL += "a.IND_PAGTO,"
            SQL += "a.IND_OPER,"
            SQL += "a.IND_EMIT,"
            SQL += "a.IND_FRT,"
            SQL += "a.CHV_NFE,"
            SQL += "a.P100_COD_ATIV_ECON,"
            SQL += "a.TipoCTE,"
            SQL += "OKCalculoPIS = isnull(a.OKCalculoPIS,'N'),"
            SQL += "OKCalculoCOFINS = isnull(a.OKCalculoCOFINS,'N'),"
            SQL += "OKNaoConverteDePara = isnull(a.OKNaoConverteDePara,'N'),"
            SQL += "EditadoDadosCadastroFederais = isnull(a.EditadoDadosCadastroFederais,'N'),"
            SQL += "a.DataHoraImportacao,"
            SQL += "DataHoraSalvoSPED =  isnull(a.DataHoraSalvoSPED,a.DataHoraImportacao) ,"

            ' This VL_OPR extends the 66 and 62 version. Desonerated ICMS is also subtracted when
            ' MotivoICMSDeson is 7 or 8, and C170_ValorII and C170_VL_IPI_DEVOL are added. With
            ' item 100, discount 10, MotivoICMSDeson 7, desonerated ICMS 6, II 3, IPI devolution 2
            ' and no other parts, the result is 100 - 10 - 6 + 3 + 2 = 89.
            SQL += "			VL_OPR			= case	when a.C170_CFOP in ('5929','6929') then (0) "
            SQL += "                                    when left(a.C170_CFOP,1) ='3'"
            SQL += "		                            THEN convert(decimal(12,2),(a.VL_DOC) / (select count(*) from Buffer_C100 b (readpast)"
            SQL += "										where	a.Ano			= b.Ano"
            SQL += "										and		a.Mes			= b.mes"
            SQL += "										and		a.CaixaEntrada	= B.CaixaEntrada"
            SQL += "										and		a.IND_OPER		= b.IND_OPER"
            SQL += "										and		a.IND_EMIT		= b.IND_EMIT"
            SQL += "										and		a.COD_PART		= b.COD_PART"
            SQL += "										and		a.COD_MOD		= b.COD_MOD"
            SQL += "										and		a.COD_SIT		= b.COD_SIT"
            SQL += "										and		a.SER			= b.SER"
            SQL += "										and		a.NUM_DOC		= b.NUM_DOC) )"
            SQL += "										else"
            SQL += "										(isnull(a.C170_VL_ITEM,0) - "
            SQL += "										isnull(a.C170_VL_DESC,0) -"
            SQL += "				                        (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(a.vICMSDeson,0) else 0 end) + "
            SQL += "										isnull(a.C170_VL_FRT,0) +"
            SQL += "										isnull(a.C170_VL_SEG,0) +"
            SQL += "										isnull(a.C170_VL_OUT_DA,0) +"
            SQL += "										isnull(a.C170_ValorII,0) + "
            SQL += "										isnull(a.C170_VL_ICMS_ST,0) +"
            SQL += "										isnull(a.VL_ICMS_ST_FCP,0) +"
            SQL += "										isnull(a.C170_VL_IPI_DEVOL,0) +"
            SQL += "										isnull(a.C170_VL_IPI,0))"
            SQL += "										end ,"
            ' [VL_ITEM (C170)] here also adds the IPI devolution. Item 100, IPI 4, ST 8, FCP ST 1
            ' and devolution 2 give 115.
            SQL += " [VL_ITEM (C170)] = (isnull(C170_VL_ITEM,0) + isnull(C170_VL_IPI,0) + isnull(C170_VL_ICMS_ST,0) + isnull(VL_ICMS_ST_FCP,0) + isnull(C170_VL_IPI_DEVOL,0)), "

            SQL += "FlagSalvar = space(2),"
            SQL += "a.CaixaEntrada,"
            SQL += "a.MotivoICMSDeson,"
            SQL += "vICMSDeson as [Valor ICMS Desonerado],"
            ' The abatement is the desonerated ICMS only for CFOP 6110 or 6109 and is 0 for every
            ' other CFOP. A NULL vICMSDeson on those CFOPs also gives 0. For example, CFOP 6110
            ' with 15.00 desonerated gives 15.00.
            SQL += "[Valor Abatimento]			= case	when C170_CFOP not in ('6110', '6109') then 0 else isnull(vICMSDeson, 0) end,"
            ' Carried into #Buffer_Final only because the TORROREXNota1 update joins on it as the
            ' emitter key.
            SQL += "CNPJCPFEmitentePK = CNPJCPFEmitentePK,"

            ' For the Original PIS/COFINS columns, model 65 with the SAT/NFC flag is tested first
            ' and excludes the direction-based blocks. Otherwise IND_OPER decides, as in the
            ' discount block above.
            If TipoDocumento = "65" And DeduzirICMSdePisConfinsSATNFC <> "" Then
                SQL += "C170_CST_PIS_Original,"
                SQL += "C170_VL_BC_PIS_Original,"
                SQL += "C170_ALIQ_PIS_Original,"
                SQL += "C170_VL_PIS_Original,"
                SQL += "C170_CST_COFINS_Original,"
                SQL += "C170_VL_BC_COFINS_Original,"
                SQL += "C170_ALIQ_COFINS_Original,"
                SQL += "C170_VL_COFINS_Original,"
                SQL += "DeduzirICMSdePisConfinsSATNFC,"
            Else
                If IND_OPER = "1" And (DeduzirICMSdePisConfinsNFESaidas <> "" Or DeduzirICMSdePisConfinsDevolucoesSaidas <> "") Then
                    SQL += "C170_CST_PIS_Original,"
                    SQL += "C170_VL_BC_PIS_Original,"
                    SQL += "C170_ALIQ_PIS_Original,"
                    SQL += "C170_VL_PIS_Original,"
                    SQL += "C170_CST_COFINS_Original,"
                    SQL += "C170_VL_BC_COFINS_Original,"
                    SQL += "C170_ALIQ_COFINS_Original,"
                    SQL += "C170_VL_COFINS_Original,"
                    SQL += "DeduzirICMSdePisConfinsNFESaidas,"
                    SQL += "DeduzirICMSdePisConfinsDevolucoesSaidas,"
                ElseIf IND_OPER = "0" And (DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "" Or DeduzirICMSdePisConfinsCTESaidas <> "") Then
                    SQL += "C170_CST_PIS_Original,"
                    SQL += "C170_VL_BC_PIS_Original,"
                    SQL += "C170_ALIQ_PIS_Original,"
                    SQL += "C170_VL_PIS_Original,"
                    SQL += "C170_CST_COFINS_Original,"
                    SQL += "C170_VL_BC_COFINS_Original,"
                    SQL += "C170_ALIQ_COFINS_Original,"
                    SQL += "C170_VL_COFINS_Original,"
                    ' The incoming block is entered when the CTE flag alone is set. However, the
                    ' incoming flag columns and ICMSUtilizadoExclusaoEntradas are added only when
                    ' an incoming NFE or devolution flag is set.
                    If DeduzirICMSdePisConfinsNFEEntradas <> "" Or DeduzirICMSdePisConfinsDevolucoesEntradas <> "" Then
                        SQL += "DeduzirICMSdePisConfinsNFEEntradas,"
                        SQL += "DeduzirICMSdePisConfinsDevolucoesEntradas,"
                        SQL += "ICMSUtilizadoExclusaoEntradas,"
                    End If
                    ' The CTE deduction flag column is added only when its flag is set and the
                    ' model is not 55.
                    If DeduzirICMSdePisConfinsCTESaidas <> "" And TipoDocumento <> "55" Then
                        SQL += "DeduzirICMSdePisConfinsCTESaidas,"
                    End If
                End If
            End If

            ' C110_TXT_COMPL closes the list without a comma, so new columns go above these two
            ' lines.
            SQL += "ColecaoErros,"
            SQL += "C110_TXT_COMPL"

            SQL += " into #Buffer_Final"
            SQL += " from Buffer_C100 a (nolock)"
            If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                SQL += " left JOIN Produtos p (nolock) ON "
                SQL += " (p.cnpjcpfMandatorio = '99999999999999' and p.Produto = a.C170_COD_ITEM)"
            End If
            Dim _SqlC100 = ""
            _SqlC100 += " where a.CaixaEntrada = " & aspas(CaixaEntrada)
            _SqlC100 += " and a.Ano = " & aspas(Ano)
            _SqlC100 += " and a.Mes = " & aspas(Mes)
            _SqlC100 += " and a.IND_OPER = " & aspas(IND_OPER)
            ' When TipoDocumento is exactly "<t", no model filter is added and every COD_MOD for
            ' the direction is read. Any other value filters COD_MOD to that value.
            If TipoDocumento <> "<t" Then
                _SqlC100 += " and a.COD_MOD = " & aspas(TipoDocumento)
            End If
            ' This is the same date rule as in the 66 branch: COD_SIT 01, 03 and 07 bypass the
            ' range but need DT_E_S set.
            _SqlC100 += " and convert(date, isnull(a.DT_E_S, a.DT_DOC)) >= case when COD_SIT in ('01', '03', '07') then convert(date,a.DT_E_S) else " & aspas(Format(CDate(dataDe), "yyyy/MM/dd")) & " end"
            _SqlC100 += " and convert(date, isnull(a.DT_E_S, a.DT_DOC)) <= case when COD_SIT in ('01', '03', '07') then convert(date,a.DT_E_S) else " & aspas(Format(CDate(dataAte), "yyyy/MM/dd")) & " end"

            If cmbStatus.Text <> "<todos>" Then
                _SqlC100 += " and a.Status = " & aspas(cmbStatus.Text.Substring(0, 1))
            End If
            If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                Dim Ax() As String = cmbDepartamento.Text.Trim.Split("-")
                Dim Depto As String = Ax(cmbDepartamento.Text.Trim.Split("-").Length - 1)
                _SqlC100 += " and p.Departamento = " & Val(Depto)
            End If
            If txtNroNF.Text.Trim.Length <> 0 Then
                Dim Valores() As String = txtNroNF.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " and a.NUM_DOC = " & Val(txtNroNF.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += Val(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " and a.NUM_DOC IN (" & Str & ")"
                    End If
                End If
            End If
            If txtFiltroDesc.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_DESCR_COMPL like '%" & txtFiltroDesc.Text.Trim.Replace("'", "''") & "%'"
            End If
            ' The exit CST filter compares the product exit CST copied into Buffer_C100. The
            ' column is always filterable here, even for incoming rows, where the grid shows the
            ' entry CST instead.
            If txtCADPROD_SaidaCST.Text.Trim.Length <> 0 Then
                txtCADPROD_SaidaCST.Text = txtCADPROD_SaidaCST.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CADPROD_SaidaCST = " & aspas(txtCADPROD_SaidaCST.Text)
            End If
            If txtCFOP.Text.Trim.Length <> 0 Then
                txtCFOP.Text = txtCFOP.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_CFOP = " & aspas(txtCFOP.Text)
            End If
            If txtCFOPNao.Text.Trim.Length <> 0 Then
                txtCFOPNao.Text = txtCFOPNao.Text.Replace(Chr(34), "").Trim
                Dim Valores() As String = txtCFOPNao.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " AND a.C170_CFOP <> " & Val(txtCFOPNao.Text.Trim)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Val(Valores(i).Trim) <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " AND a.C170_CFOP NOT IN (" & Str & ")"
                    End If
                End If
            End If
            If txtUsoNFEntradaFiltro.Text.Trim.Length <> 0 Then
                txtUsoNFEntradaFiltro.Text = txtUsoNFEntradaFiltro.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.UsoNFEntrada = " & aspas(txtUsoNFEntradaFiltro.Text)
            End If
            If txtCSTPisCofins.Text.Trim.Length <> 0 Then
                txtCSTPisCofins.Text = txtCSTPisCofins.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and (a.C170_CST_PIS = " & aspas(txtCSTPisCofins.Text) & " or a.C170_CST_COFINS = " & aspas(txtCSTPisCofins.Text) & ")"
            End If
            If txtNatRecFiltro.Text.Trim.Length <> 0 Then
                txtNatRecFiltro.Text = txtNatRecFiltro.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.NatRec = " & aspas(txtNatRecFiltro.Text)
            End If
            If txtCOD_SIT.Text.Trim.Length <> 0 Then
                txtCOD_SIT.Text = txtCOD_SIT.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.COD_SIT = " & aspas(txtCOD_SIT.Text)
            End If
            If txtNatBCCred.Text.Trim.Length <> 0 Then
                txtNatBCCred.Text = txtNatBCCred.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.NatBCCred = " & aspas(txtNatBCCred.Text)
            End If
            If txtCodContribuicao.Text.Trim.Length <> 0 Then
                txtCodContribuicao.Text = txtCodContribuicao.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CodContribuicao = " & aspas(txtCodContribuicao.Text)
            End If
            If txtCodCred.Text.Trim.Length <> 0 Then
                txtCodCred.Text = txtCodCred.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.CodCred = " & aspas(txtCodCred.Text)
            End If
            If txtAliqICMS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_ICMS = " & SQLDecimal(txtAliqICMS.Text)
            End If
            If txtAliqPIS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_PIS = " & SQLDecimal(txtAliqPIS.Text)
            End If
            If txtAliqCOFINS.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_COFINS = " & SQLDecimal(txtAliqCOFINS.Text)
            End If
            If txtAliqFCP.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.ALIQ_ICMS_FCP = " & SQLDecimal(txtAliqFCP.Text)
            End If
            If txtAliqFCPST.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.ALIQ_ICMS_ST_FCP = " & SQLDecimal(txtAliqFCPST.Text)
            End If
            If txtCSTIcms.Text.Trim.Length <> 0 Then
                txtCSTIcms.Text = txtCSTIcms.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_CST_ICMS = " & aspas(txtCSTIcms.Text)
            End If
            If txtXMLCST_ICMS.Text.Trim.Length <> 0 Then
                txtXMLCST_ICMS.Text = txtXMLCST_ICMS.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and right(a.XMLCST_ICMS,3) = " & aspas(txtXMLCST_ICMS.Text)
            End If
            If txtCSTIPI.Text.Trim.Length <> 0 Then
                txtCSTIPI.Text = txtCSTIPI.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and right(a.C170_CST_IPI,3) = " & aspas(txtCSTIPI.Text)
            End If
            If txtAliqIPI.Text.Trim.Length <> 0 Then
                _SqlC100 += " and a.C170_ALIQ_IPI = " & SQLDecimal(txtAliqIPI.Text)
            End If
            If txtCodItem.Text.Trim.Length <> 0 Then
                txtCodItem.Text = txtCodItem.Text.Replace(Chr(34), "").Trim
                Dim Valores() As String = txtCodItem.Text.Trim.Split(",")
                If Valores.Count = 1 Then
                    _SqlC100 += " and a.C170_COD_ITEM = " & aspas(txtCodItem.Text)
                Else
                    Dim Str As String = ""
                    For i As Integer = 0 To Valores.Count - 1
                        If Valores(i).Trim.Length <> 0 Then
                            Str += aspas(Valores(i).Trim) & ","
                        End If
                    Next
                    If Str.Trim.Length <> 0 Then
                        Str = Mid(Str, 1, Len(Str) - 1)
                        _SqlC100 += " and a.C170_COD_ITEM IN (" & Str & ")"
                    End If
                End If
            End If
            If txtNCM.Text.Trim.Length <> 0 Then
                txtNCM.Text = txtNCM.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.R200_COD_NCM like " & aspas(txtNCM.Text.Trim & "%")
            End If
            If txtCodAtivEcon.Text.Trim.Length <> 0 Then
                txtCodAtivEcon.Text = txtCodAtivEcon.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.P100_COD_ATIV_ECON = " & aspas(txtCodAtivEcon.Text.Trim)
            End If
            If txtSER_NFC.Text.Trim.Length <> 0 Then
                txtSER_NFC.Text = txtSER_NFC.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.SER = " & aspas(txtSER_NFC.Text)
            End If
            If txtCOD_CTA.Text.Trim.Length <> 0 Then
                txtCOD_CTA.Text = txtCOD_CTA.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.C170_COD_CTA = " & aspas(txtCOD_CTA.Text)
            End If
            If txtCOD_PART.Text.Trim.Length <> 0 Then
                txtCOD_PART.Text = txtCOD_PART.Text.Replace(Chr(34), "").Trim
                _SqlC100 += " and a.COD_PART = " & aspas(txtCOD_PART.Text)
            End If
            If txtUF_Part.Text.Trim.Length > 0 Then
                _SqlC100 += " and a.R150_PART_UF = " & aspas(txtUF_Part.Text.Trim)
            End If
            SQL += _SqlC100
            Dim __SqlBasico As String = ""
            Dim _SqlSeleciona As String = ""
            ' The top-rows limit works as in the other C100 branches. It is built only when
            ' txtTopLinhas is nonzero and txtNroNF is blank.
            If Val(txtTopLinhas.Text) <> 0 And txtNroNF.Text.Trim.Length = 0 Then
                __SqlBasico = "select distinct top " & Val(txtTopLinhas.Text)
                __SqlBasico += " CaixaEntrada, Ano, Mes,  IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC"
                __SqlBasico += " into #t from Buffer_C100 (nolock) "
                If cmbDepartamento.Text <> "<todos>" And cmbDepartamento.Text.Trim.Length <> 0 Then
                    __SqlBasico += " left JOIN Produtos p (nolock) ON "
                    __SqlBasico += " (p.cnpjcpfMandatorio = '99999999999999' and p.Produto = C170_COD_ITEM)"
                End If
                __SqlBasico += _SqlC100.Replace("a.", "")
                _SqlSeleciona = " and exists (select 1 from #t"
                _SqlSeleciona += " where #t.CaixaEntrada = #t.CaixaEntrada"
                _SqlSeleciona += " and #t.Ano           = a.Ano"
                _SqlSeleciona += " and #t.Mes           = a.Mes"
                _SqlSeleciona += " and #t.IND_OPER      = a.IND_OPER"
                _SqlSeleciona += " and #t.IND_EMIT      = a.IND_EMIT"
                _SqlSeleciona += " and #t.COD_PART      = a.COD_PART"
                _SqlSeleciona += " and #t.COD_MOD       = a.COD_MOD"
                _SqlSeleciona += " and #t.COD_SIT       = a.COD_SIT"
                _SqlSeleciona += " and #t.SER           = a.SER"
                _SqlSeleciona += " and #t.NUM_DOC       = a.NUM_DOC"
                _SqlSeleciona += ")"
                SQL = __SqlBasico + " " + SQL + _SqlSeleciona
            End If

            SQL += vbCrLf
            ' Participant activity is refreshed first, because the CST, law, IVA and pauta updates
            ' after it pick their source columns from R150_PART_INDATIV.
            SQL += "update #Buffer_Final "
            SQL += " set R150_PART_INDATIV = p.Ativ39ICMS "
            SQL += " from Participante p (NOLOCK)"
            SQL += " Where COD_PART = cnpjcpf "

            ' A single update sets CEST and, for rows that are not outgoing, the entry CST and
            ' law. The conditional pieces end with commas, so the CEST assignment must stay last.
            SQL += "update #Buffer_Final set"

            If IND_OPER <> "1" Then
                SQL += " CADPROD_EntradaCST = case when left(C170_CFOP,1) <> '1' then '' "
                SQL += " when R150_PART_INDATIV = 'A' then p.CST"
                SQL += " when R150_PART_INDATIV = 'I' then p.CSTInd"
                SQL += " when R150_PART_INDATIV = 'V' then p.CSTVar"
                SQL += " end,"
                SQL += " CADPROD_LeiEntrada = case when R150_PART_INDATIV = 'A' then p.LeiICMSOpetIntAtc"
                SQL += " when R150_PART_INDATIV = 'I' then p.LeiICMSOpetInt"
                SQL += " when R150_PART_INDATIV = 'V' then p.LeiICMSOpetIntVar"
                SQL += " end,"
            End If

            ' CEST is stored without dots, so 28.038.00 becomes 2803800. The update uses only
            ' ProdutosSefaz rows for this UF, the fixed cnpjcpfMandatorio, a validity window
            ' containing DT_E_S and IndAtivProd equal to IndAtiv.
            SQL += " [CEST Cadastro de Produtos] = replace(p.CEST,'.','')"
            SQL += " from ProdutosSefaz p (NOLOCK)"
            SQL += " where p.Produto = C170_COD_ITEM "
            SQL += " and DT_E_S between p.VigenciaInicio and p.VigenciaFinal"
            SQL += " and p.UF = " & aspas(UF)
            SQL += " and p.cnpjcpfMandatorio = '99999999999999'"
            SQL += " and p.IndAtivProd = " & aspas(IndAtiv)


            SQL += " update #Buffer_Final "
            SQL += " set IVAOriginal_Item = case when R150_PART_INDATIV = 'A' then p.IVAOpeIntAtc "
            SQL += "                             when R150_PART_INDATIV = 'I' then p.IVAOpeInt "
            SQL += "                             when R150_PART_INDATIV = 'V' then p.IVAOpeIntVar"
            SQL += "                        end, "
            SQL += " IVAAjustado_Item = case when R150_PART_INDATIV = 'A' then p.IVAAjustadoAtc"
            SQL += "                         when R150_PART_INDATIV = 'I' then p.IVAAjustado"
            SQL += "                         when R150_PART_INDATIV = 'V' then p.IVAAjustadoVar"
            SQL += "                    end,"
            SQL += " IVAImportado_Item = case when R150_PART_INDATIV = 'A' then p.IVAAjustadoImpAtc"
            SQL += "                          when R150_PART_INDATIV = 'I' then p.IVAAjustadoImp"
            SQL += "                          when R150_PART_INDATIV = 'V' then p.IVAAjustadoImpVar"
            SQL += "                     end,"
            SQL += " PautaOriginal_Item = case when R150_PART_INDATIV = 'A' then p.ICMSValorPautaOpeIntAtc"
            SQL += "                           when R150_PART_INDATIV = 'I' then p.ICMSValorPautaOpeInt"
            SQL += "                           when R150_PART_INDATIV = 'V' then p.ICMSValorPautaOpeIntVar"
            SQL += "                      end,"
            SQL += " ICMSAliqFinalOpeInt = p.ICMSAliqFinalOpeInt,"
            SQL += " PautaCalculada_Item = convert(decimal(12,2), p.ICMSValorPautaOpeInt * isnull(c.QtdeUnitICMSValorPauta,0))"
            SQL += " from ProdutosSefaz p (NOLOCK), Produtos c (NOLOCK)"
            SQL += " where p.Produto = C170_COD_ITEM "
            SQL += " and p.Produto = c.Produto "
            SQL += " and DT_E_S between p.VigenciaInicio and p.VigenciaFinal"
            SQL += " and p.UF = " & aspas(UF)
            SQL += " and	p.cnpjcpfMandatorio = '99999999999999'"

            ' DataApuracao and XML_VL_ICMS come from the imported note and its item. The note is
            ' matched on CaixaEntrada, emitter, series and number, and the item also on a sequence
            ' equal to C170_NUM_ITEM. Both are inner joins, so rows missing either side keep their
            ' selected values.
            SQL += "update #Buffer_Final "
            SQL += " set    DataApuracao = n.DataEntradaSaidaApuracao, "
            SQL += "        XML_VL_ICMS = i.ValorICMS"
            SQL += " from #Buffer_Final "
            SQL += " INNER JOIN TORROREXNota1 n (nolock)     ON (n.CaixaEntrada		= #Buffer_Final.CaixaEntrada	    AND"
            SQL += " 										n.CNPJCPFEmitente	= #Buffer_Final.CNPJCPFEmitentePK	AND"
            SQL += " 										n.Serie				= #Buffer_Final.SER			        AND"
            SQL += " 										n.Numero			= #Buffer_Final.NUM_DOC )"
            SQL += " INNER JOIN TORROREXNota1Item i (nolock) ON (i.CaixaEntrada		= #Buffer_Final.CaixaEntrada	    AND"
            SQL += " 										i.CNPJCPFEmitente	= #Buffer_Final.CNPJCPFEmitentePK	AND"
            SQL += " 										i.Serie				= #Buffer_Final.SER			        AND"
            SQL += " 										i.Numero			= #Buffer_Final.NUM_DOC             AND"
            SQL += " 										i.Sequencial        = #Buffer_Final.C170_NUM_ITEM )"

            ' This runs after the TORROREXNota1 update, so for IND_EMIT '0' the apportionment date
            ' is DT_E_S, even where the note supplied another date.
            SQL += " update #Buffer_Final "
            SQL += " set DataApuracao = DT_E_S "
            SQL += " where	IND_EMIT = '0'"

            ' For model 55 rows, ColecaoErros becomes the count of RFDNFEEVE events of type 110110
            ' for the row's CaixaEntrada and access key, replacing the buffered value. Rows of
            ' other models keep their value.
            SQL += " update	#Buffer_Final"
            SQL += " set		ColecaoErros = (select count(*) from RFDNFEEVE ev (nolock)"
            SQL += " 							where	CaixaEntrada	= #Buffer_Final.CaixaEntrada"
            SQL += "                            and		ChaveAcessoNFE	= #Buffer_Final.CHV_NFE "
            SQL += "                            and		tpEvento = '110110'	) "
            SQL += " Where #Buffer_Final.COD_MOD = '55'"

            ' Counts change-log entries per item row, grouped on the document key plus
            ' C170_NUM_ITEM. The join to #Buffer_Final limits the counts to rows that were
            ' selected.
            SQL += " select l.Ano	,l.Mes ,l.IND_OPER ,l.COD_PART ,l.COD_MOD ,l.COD_SIT ,l.SER	,l.NUM_DOC, l.CaixaEntrada, l.C170_NUM_ITEM , QtdeAlteracores = count(1)"
            SQL += " into #QtdeAlteracores_log"
            SQL += " from Buffer_C100_LogAlteracao l"
            SQL += " Join #Buffer_Final b"
            SQL += " 	ON  b.Ano			    = l. Ano"
            SQL += " 		and b.Mes			= l.Mes"
            SQL += " 		and b.CaixaEntrada  = l.CaixaEntrada"
            SQL += " 		and b.IND_OPER	    = l.IND_OPER"
            SQL += " 		and b.COD_PART	    = l.COD_PART"
            SQL += " 		and b.COD_MOD		= l.COD_MOD"
            SQL += " 		and b.COD_SIT		= l.COD_SIT"
            SQL += " 		and b.SER			= l.SER"
            SQL += " 		and b.NUM_DOC		= l.NUM_DOC"
            SQL += " 		and b.C170_NUM_ITEM  = l.C170_NUM_ITEM"
            SQL += " group by l.Ano	,l.Mes ,l.IND_OPER ,l.COD_PART ,l.COD_MOD ,l.COD_SIT ,l.SER	,l.NUM_DOC, l.CaixaEntrada, l.C170_NUM_ITEM"
            SQL += " update	b "
            ' Where ColecaoErros starts with a numeric prefix, its first two characters are read
            ' as a number, the log count is added, and the string from its second character on is
            ' appended. For example, ColecaoErros '1' with 2 log entries gives '3'. This join
            ' matches on the document key without C170_NUM_ITEM.
            SQL += " set		ColecaoErros = convert(varchar(max),IsNULL(left(b.ColecaoErros,2),0) + l.QtdeAlteracores) + SUBSTRING(b.ColecaoErros,2,len(b.ColecaoErros))"
            SQL += " from #Buffer_Final b"
            SQL += " Join #QtdeAlteracores_log l"
            SQL += " 	ON  b.Ano			    = l. Ano"
            SQL += " 		and b.Mes			= l.Mes"
            SQL += " 		and b.CaixaEntrada  = l.CaixaEntrada"
            SQL += " 		and b.IND_OPER	    = l.IND_OPER"
            SQL += " 		and b.COD_PART	    = l.COD_PART"
            SQL += " 		and b.COD_MOD		= l.COD_MOD"
            SQL += " 		and b.COD_SIT		= l.COD_SIT"
            SQL += " 		and b.SER			= l.SER"
            SQL += " 		and b.NUM_DOC		= l.NUM_DOC"
            SQL += "  Where IsNumeric(IsNULL(Left(b.ColecaoErros, 2), 0)) <> 0"
            ' Rows whose ColecaoErros does not start with a number get '0' in place of their first
            ' character, so 'X1' becomes '01'.
            SQL += " update	b "
            SQL += " set		ColecaoErros = '0' + SUBSTRING(b.ColecaoErros,2,len(b.ColecaoErros))"
            SQL += " from #Buffer_Final b"
            SQL += " Join #QtdeAlteracores_log l"
            SQL += " 	ON  b.Ano			    = l. Ano"
            SQL += " 		and b.Mes			= l.Mes"
            SQL += " 		and b.CaixaEntrada  = l.CaixaEntrada"
            SQL += " 		and b.IND_OPER	    = l.IND_OPER"
            SQL += " 		and b.COD_PART	    = l.COD_PART"
            SQL += " 		and b.COD_MOD		= l.COD_MOD"
            SQL += " 		and b.COD_SIT		= l.COD_SIT"
            SQL += " 		and b.SER			= l.SER"
            SQL += " 		and b.NUM_DOC		= l.NUM_DOC"
            SQL += "  Where IsNumeric(IsNULL(Left(b.ColecaoErros, 2), 0)) = 0"

            ' Returns #Buffer_Final after every update has run.
            SQL += " select * from #Buffer_Final a"
        End If

        ' The same text is returned to the caller and also left in SQL.
        Return SQL
    End Function

End Class
