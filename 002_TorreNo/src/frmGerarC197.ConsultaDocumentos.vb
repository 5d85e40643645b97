' Loads the rows shown in the form's grid for the selected period and inbox and applies the grid's
' display settings. When the status is "Processados" it reads existing adjustment rows from the
' {Bloco}197 table, joined to {Bloco}195 and limited to documents that are also in buffer_c100.
' For any other status it lists candidate item rows from Buffer_C100, narrowed by whichever filter
' text boxes are filled in. The click handler validates the combo boxes first, builds the SQL as
' one string, fills a DataSet, binds it, and then calls FormataGrid. It reads form-level state
' that it does not set itself (Bloco, CaixaEntrada, IND_OPER, COD_MOD, UF, FiltroC3, FiltroC4) and
' resets ScriptVerificacaoPortaria66 to "N" at the end.
Imports System.Data.OleDb
Partial Public Class frmGerarC197
    Inherits System.Windows.Forms.Form

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' LimpaTela runs before validation, so the screen is cleared even when one of the checks
        ' below stops the refresh.
        Call LimpaTela()

        If Me.cmbTipo.Text.Trim.Length = 0 Then
            MsgBox("Escolha Uma Opção de Ajuste", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        Else
            ' A document type is required only when FiltroC3 and FiltroC4 are both empty. If
            ' either one holds text, this check is skipped.
            If FiltroC3 = "" And FiltroC4 = "" Then
                If Me.cmbTipoDocumento.Text.Trim.Length = 0 Then
                    MsgBox("Selecione um Tipo de Documento Para Visualizar os Registros Neste Código", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
            End If
            If Me.cmbStatus.Text <> "Processados" And Me.cmbCOD_AJ.Text = "<todos>" Then
                MsgBox("Opção <Todos> para Código do Ajuste Válido apenas para Operação com 'Processados'", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If


        ' The delete button is turned off on every refresh, and nothing in this method turns it
        ' back on.
        Me.btnExcluir.Enabled = False

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter
        Dim strSQL As String = ""
        Dim Mes As String
        Dim Ano As String

        ' The period is taken as two strings, for example month 3 becomes "03". These strings are
        ' compared against the Ano and Mes columns in both queries.
        Mes = Format(txtCompetencia.Value.Month, "00")
        Ano = Format(txtCompetencia.Value.Year, "0000")

        ds.Clear()

        DataGridView1.Columns.Clear()

        DataGridView1.DataSource = Nothing

        ' Only matriz(0), the text before the first "-" in the C195 observation combo, is used, as
        ' the literal COD_OBS in the non-processed query. If the text has no "-", the whole text
        ' is used.
        Dim matriz As String() = cmbObservacoesC195.Text.Split(CChar("-"))

        Me.ProgressBar1.Visible = False

        cmd.Connection = conn

        Try

            ' The grid's columns and data member are cleared before the query runs, so a failed
            ' query leaves an empty grid rather than stale rows.
            DataGridView1.Columns.Clear()
            DataGridView1.DataMember = Nothing

            conn.ConnectionString = My.Settings.ConnectionStringCENTRALIZADOR
            If conn.State = ConnectionState.Closed Then conn.Open()

            ' The "Processados" branch reads adjustments that are already recorded. The other
            ' branch builds candidates, whose COD_AJ, DESCR_COMPL_AJ and several check columns are
            ' returned as blank placeholders.
            If cmbStatus.Text = "Processados" Then

                strSQL = "select a.IND_OPER,"
                strSQL += " a.IND_EMIT,"
                strSQL += " a.COD_PART,"
                strSQL += " a.COD_MOD,"
                strSQL += " a.COD_SIT,"
                strSQL += " a.SER,"
                strSQL += " a.NUM_DOC,"
                strSQL += " a.NUM_ITEM,"
                ' The CFOP column is selected only when Bloco is "C". For any other block, the
                ' result has one column fewer.
                If Bloco = "C" Then
                    strSQL += " a.CFOP,"
                End If
                strSQL += " a.COD_AJ,"
                strSQL += " a.DESCR_COMPL_AJ,"
                strSQL += " a.COD_ITEM,"
                strSQL += " a.VL_BC_ICMS,"
                strSQL += " a.ALIQ_ICMS,"
                ' The T-SQL "alias = expression" form exposes VL_ICMS under the name C170_VL_ICMS,
                ' the same column name the other branch returns.
                strSQL += " C170_VL_ICMS = a.VL_ICMS,"
                strSQL += " a.VL_OUTROS,"
                strSQL += " a.UF,"
                strSQL += " b.COD_OBS,"
                strSQL += " a.OrigemTela"

                ' The table names are derived from Bloco. For example, Bloco "C" gives "from C197
                ' a, C195 b".
                strSQL += " from " & Bloco & "197 a, " & Bloco & "195 b"

                strSQL += " where a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                strSQL += " and a.Ano        = " & Funcoes.aspas(Ano)
                strSQL += " and a.Mes        = " & Funcoes.aspas(Mes)
                strSQL += " and a.IND_OPER   = " & Funcoes.aspas(IND_OPER)

                ' When COD_MOD is 55, rows with model '55' and rows with model '01' are both
                ' included. Any other value must match exactly.
                If COD_MOD = 55 Then
                    strSQL += " and a.COD_MOD in ('55','01')"
                Else
                    strSQL += " and a.COD_MOD = " & Funcoes.aspas(COD_MOD)
                End If

                ' The join matches every document key plus COD_OBS and OrigemTela. A 197 row
                ' appears only when its 195 parent has the same observation code and origin.
                strSQL += " and b.CaixaEntrada = a.CaixaEntrada"
                strSQL += " and b.Ano        = a.Ano"
                strSQL += " and b.Mes        = a.Mes"
                strSQL += " and b.IND_OPER   = a.IND_OPER"
                strSQL += " and b.IND_EMIT   = a.IND_EMIT"
                strSQL += " and b.COD_PART   = a.COD_PART"
                strSQL += " and b.COD_MOD    = a.COD_MOD"
                strSQL += " and b.COD_SIT    = a.COD_SIT"
                strSQL += " and b.SER        = a.SER"
                strSQL += " and b.NUM_DOC    = a.NUM_DOC"
                strSQL += " and b.COD_OBS    = a.COD_OBS"
                strSQL += " and b.OrigemTela    = a.OrigemTela"

                ' The EXISTS clause keeps only adjustments whose document, matched on the ten key
                ' columns, still exists in buffer_c100.
                strSQL += " and exists (select 1 from buffer_c100 c"
                strSQL += " where  b.CaixaEntrada = c.CaixaEntrada"
                strSQL += " and b.Ano        = c.Ano"
                strSQL += " and b.Mes        = c.Mes"
                strSQL += " and b.IND_OPER   = c.IND_OPER"
                strSQL += " and b.IND_EMIT   = c.IND_EMIT"
                strSQL += " and b.COD_PART   = c.COD_PART"
                strSQL += " and b.COD_MOD    = c.COD_MOD"
                strSQL += " and b.COD_SIT    = c.COD_SIT"
                strSQL += " and b.SER        = c.SER"
                strSQL += " and b.NUM_DOC    = c.NUM_DOC )"

                If txtFiltroDoc.Text.Trim.Length <> 0 Then
                    ' In this branch the document filter is one number, read with Val. Text such
                    ' as "12,15" gives Val = 12, so only document 12 is searched.
                    strSQL += " and b.NUM_DOC = " & Val(txtFiltroDoc.Text.Trim)
                End If

                ' The adjustment code is filtered by position only when both filters are set. Each
                ' filter is split on "|". Blank pieces are skipped, each remaining piece goes
                ' through Funcoes.aspas, and the pieces are joined with commas. For example,
                ' "1|2|" yields three pieces, two kept. The third and fourth characters of COD_AJ
                ' must then be in the C3 and C4 lists.
                If FiltroC3.Trim <> "" And FiltroC4.Trim <> "" Then

                    Dim matrizC3 As String() = FiltroC3.Split(CChar("|"))
                    Dim matrizC4 As String() = FiltroC4.Split(CChar("|"))

                    Dim strValC3 As String = ""
                    Dim strValC4 As String = ""

                    For i = 0 To matrizC3.Count - 1
                        If matrizC3(i).Trim.Length <> 0 Then
                            strValC3 += Funcoes.aspas(matrizC3(i).Trim) & ","
                        End If
                    Next

                    For k = 0 To matrizC4.Count - 1
                        If matrizC4(k).Trim.Length <> 0 Then
                            strValC4 += Funcoes.aspas(matrizC4(k).Trim) & ","
                        End If

                    Next

                    If strValC3.Trim.Length <> 0 Then
                        ' Mid drops the trailing comma left by the loop, turning "x,y," into "x,y"
                        ' before the list is placed inside IN (...).
                        strValC3 = Mid(strValC3, 1, Len(strValC3) - 1)
                        strValC4 = Mid(strValC4, 1, Len(strValC4) - 1)
                        strSQL += " and substring(COD_AJ, 3, 1) IN (" & strValC3 & ")"
                        strSQL += " and substring(COD_AJ, 4, 1) IN (" & strValC4 & ")"
                    End If


                End If

                ' "Outros Ajustes" keeps OrigemTela values 00 to 09 plus 23. "Ajustes Automáticos"
                ' keeps everything outside 00 to 09, so 23 appears under both. Any other type adds
                ' no OrigemTela condition.
                If Me.cmbTipo.Text = "Outros Ajustes" Then
                    strSQL += " and a.OrigemTela in (00,01,02,03,04,05,06,07,08,09,23) "
                ElseIf Me.cmbTipo.Text = "Ajustes Automáticos" Then
                    strSQL += " and a.OrigemTela not in (00,01,02,03,04,05,06,07,08,09)"
                End If

            Else

                strSQL = "select "
                strSQL += " R150_PART_UF,"
                strSQL += " SER,"
                strSQL += " NUM_DOC,"
                strSQL += " VL_DOC,"
                strSQL += " COD_ITEM = C170_COD_ITEM,"
                strSQL += " VL_ITEM = C170_VL_ITEM,"
                strSQL += " C170_CFOP,"
                strSQL += " C170_CST_ICMS,"
                strSQL += "CADPROD_CST_ICMS = '',"
                strSQL += " C170_VL_BC_ICMSOriginal,"
                strSQL += " C170_ALIQ_ICMS,"
                strSQL += " C170_ALIQ_ICMS_CADPROD='',"
                strSQL += " C170_VL_ICMS,"
                strSQL += " C170_VL_BC_ICMS_ST,"
                strSQL += " C170_ALIQ_ST,"
                strSQL += " CADPROD_IVAOpeInt='',"
                strSQL += " XML_IVA='',"
                strSQL += " C170_VL_ICMS_ST,"
                strSQL += " OKCalculoICMS='',"
                strSQL += " OKCalculoICMSST='',"
                strSQL += " C110_COD_INF,"
                strSQL += " C110_TXT_COMPL,"
                strSQL += " COD_AJ = '',"
                strSQL += " DESCR_COMPL_AJ = '',"
                strSQL += " COD_OBS = " & Funcoes.aspas(matriz(0)) & ","
                strSQL += " Ano,"
                strSQL += " Mes,"
                strSQL += " IND_OPER,"
                strSQL += " IND_EMIT,"
                strSQL += " COD_PART,"
                strSQL += " COD_MOD,"
                strSQL += " COD_SIT,"
                strSQL += " NUM_ITEM = C170_NUM_ITEM"

                strSQL += " from Buffer_C100 (nolock) a"

                strSQL += " where a.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                strSQL += " and a.Ano = " & Funcoes.aspas(Ano)
                strSQL += " and a.Mes = " & Funcoes.aspas(Mes)
                strSQL += " and a.IND_OPER = " & Funcoes.aspas(IND_OPER)
                strSQL += " and a.COD_MOD = " & Funcoes.aspas(COD_MOD)
                ' Only rows with Status 'C' are candidates, and COD_SIT values '02' to '05' are
                ' left out.
                strSQL += " and a.Status = 'C'"
                strSQL += " and a.Cod_sit not in ('02','03','04','05')"

                ' The "Dif. Alíquota" type requires UsoNFEntrada '3' or '4', a participant UF
                ' different from the one chosen in cmbUF, a nonzero original ICMS base, and an
                ' item rate that differs from C170_ALIQ_ICMS_CADPROD. The WHERE clause reads that
                ' as the table column, not as the blank alias in the select list.
                If cmbTipo.Text = "Dif. Alíquota" Then
                    strSQL += " and a.UsoNFEntrada in ('3', '4')"
                    strSQL += " and a.R150_PART_UF <> " & Funcoes.aspas(Me.cmbUF.SelectedValue)
                    strSQL += " and a.C170_ALIQ_ICMS <> C170_ALIQ_ICMS_CADPROD"
                    strSQL += " and a.C170_VL_BC_ICMSOriginal <> 0"

                    ' "Ignorados" applies only inside the Dif. Alíquota filter. A null StatusC197
                    ' is treated as 'N', so it never matches 'I'.
                    If cmbStatus.Text = "Ignorados" Then
                        strSQL += " and isnull(a.StatusC197,'N') = 'I'"
                    End If
                End If

                ' With one value, NUM_DOC is matched through Val. With several comma-separated
                ' values, any piece whose Val is 0 is dropped. For example, "12,abc,15" gives IN
                ' (12,15). If every piece is 0, no document condition is added.
                If txtFiltroDoc.Text.Trim.Length <> 0 Then

                    Dim MatrizNUM_DOC As String() = txtFiltroDoc.Text.Trim.Split(CChar(","))

                    If MatrizNUM_DOC.Count = 1 Then
                        strSQL += " and a.NUM_DOC = " & Val(txtFiltroDoc.Text.Trim)
                    Else

                        Dim ValNUM_DOC As String = ""

                        For i = 0 To MatrizNUM_DOC.Count - 1
                            If Val(MatrizNUM_DOC(i).Trim) <> 0 Then
                                ValNUM_DOC += Val(MatrizNUM_DOC(i).Trim) & ","
                            End If
                        Next

                        If ValNUM_DOC.Trim.Length <> 0 Then
                            ValNUM_DOC = Mid(ValNUM_DOC, 1, Len(ValNUM_DOC) - 1)
                            strSQL += " and a.NUM_DOC IN (" & ValNUM_DOC & ")"
                        End If

                    End If
                End If


                If txtCFOP.Text.Trim.Length <> 0 Then
                    ' Double quotes are removed and the cleaned text is written back to the box,
                    ' so the user sees exactly what was searched. The same pattern is used for the
                    ' other text filters below.
                    txtCFOP.Text = txtCFOP.Text.Replace("""", "").Trim
                    strSQL += " and a.C170_CFOP = " & Funcoes.aspas(txtCFOP.Text)
                End If

                If txtCFOPNao.Text.Trim.Length <> 0 Then

                    txtCFOPNao.Text = txtCFOPNao.Text.Replace("""", "").Trim
                    Dim MatrizCFOP As String() = txtCFOPNao.Text.Trim.Split(CChar(","))

                    ' A single excluded CFOP is compared unquoted, as the Val number. A list is
                    ' passed through Funcoes.aspas, with zero-valued pieces dropped. For example,
                    ' "5102,x,6102" excludes two codes.
                    If MatrizCFOP.Count = 1 Then
                        strSQL += " AND a.C170_CFOP <> " & Val(txtCFOPNao.Text.Trim)
                    Else

                        Dim ValCFOP As String = ""

                        For i = 0 To MatrizCFOP.Count - 1
                            If Val(MatrizCFOP(i).Trim) <> 0 Then
                                ValCFOP += Funcoes.aspas(MatrizCFOP(i).Trim) & ","
                            End If
                        Next

                        If ValCFOP.Trim.Length <> 0 Then
                            ValCFOP = Mid(ValCFOP, 1, Len(ValCFOP) - 1)
                            strSQL += " AND a.C170_CFOP NOT IN (" & ValCFOP & ")"
                        End If

                    End If
                End If


                If txtUsoNFEntradaFiltro.Text.Trim.Length <> 0 Then
                    txtUsoNFEntradaFiltro.Text = txtUsoNFEntradaFiltro.Text.Replace("""", "").Trim
                    strSQL += " and a.UsoNFEntrada = " & Funcoes.aspas(txtUsoNFEntradaFiltro.Text)
                End If

                If txtCSTPisCofins.Text.Trim.Length <> 0 Then
                    txtCSTPisCofins.Text = txtCSTPisCofins.Text.Replace("""", "").Trim
                    ' One CST value matches a row if either the PIS CST or the COFINS CST equals
                    ' it.
                    strSQL += " and (a.C170_CST_PIS = " & Funcoes.aspas(txtCSTPisCofins.Text) & " or a.C170_CST_COFINS = " & Funcoes.aspas(txtCSTPisCofins.Text) & ")"
                End If

                If txtCSTIcms.Text.Trim.Length <> 0 Then
                    txtCSTIcms.Text = txtCSTIcms.Text.Replace("""", "").Trim
                    ' Only the last two characters of the stored ICMS CST are compared, so
                    ' entering "00" matches both "000" and "100".
                    strSQL += " and right(a.C170_CST_ICMS,2) = " & Funcoes.aspas(txtCSTIcms.Text)
                End If

                If txtCSTIcmsCADPROD.Text.Trim.Length <> 0 Then
                    txtCSTIcmsCADPROD.Text = txtCSTIcmsCADPROD.Text.Replace("""", "").Trim
                    ' The product CST comes from the item's ProdutosSefaz row (s) of the inbox's UF
                    ' in force on DT_E_S, and depends on the inbox's IndAtiv (p): "0" uses CSTInd,
                    ' "1" uses CSTVar, "2" uses CST, and anything else uses SaidaCST. Its last two
                    ' characters are compared.
                    strSQL += " and exists (select 1 from TORROREXCaixaEntrada p (nolock), ProdutosSefaz s (nolock) where p.Identificacao = a.CaixaEntrada and s.Produto = a.C170_COD_ITEM and s.UF = p.UF and s.cnpjcpfMandatorio = '99999999999999' and a.DT_E_S between s.VigenciaInicio and s.VigenciaFinal"
                    strSQL += "   and  right((case" & vbTab & "when isnull(p.IndAtiv,'') = '0'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "    then isnull(s.CSTInd,0)"
                    strSQL += "                       when isnull(p.IndAtiv,'') = '1'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                then isnull(s.CSTVar,0)"
                    strSQL += "                       when isnull(p.IndAtiv,'') = '2'" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "                then isnull(s.CST,0)"
                    strSQL += "               else s.SaidaCST end),2) = " & Funcoes.aspas(txtCSTIcmsCADPROD.Text) & ")"

                End If

                If txtCSTIpi.Text.Trim.Length <> 0 Then
                    txtCSTIpi.Text = txtCSTIpi.Text.Replace("""", "").Trim
                    strSQL += " and a.C170_CST_IPI = " & Funcoes.aspas(txtCSTIpi.Text)
                End If

                If txtCOD_SIT.Text.Trim.Length <> 0 Then
                    txtCOD_SIT.Text = txtCOD_SIT.Text.Replace("""", "").Trim
                    strSQL += " and a.COD_SIT = " & Funcoes.aspas(txtCOD_SIT.Text)
                End If

                If txtNCM.Text.Trim.Length <> 0 Then
                    txtNCM.Text = txtNCM.Text.Replace("""", "").Trim

                    Dim MatrizNCM As String() = txtNCM.Text.Trim.Split(CChar(","))

                    If MatrizNCM.Count = 1 Then
                        ' A single NCM is a prefix match, with single quotes doubled. For example,
                        ' "8471" matches every code starting with 8471. Several codes must each
                        ' match exactly through IN.
                        strSQL += " and a.R200_COD_NCM  like '" & txtNCM.Text.Trim.Replace("'", "''") & "%'"
                    Else

                        Dim ValNCM As String = ""

                        For i = 0 To MatrizNCM.Count - 1
                            If MatrizNCM(i).Trim.Length <> 0 Then
                                ValNCM += Funcoes.aspas(MatrizNCM(i).Trim) & ","
                            End If
                        Next

                        If ValNCM.Trim.Length <> 0 Then
                            ValNCM = Mid(ValNCM, 1, Len(ValNCM) - 1)
                            strSQL += " and a.R200_COD_NCM IN (" & ValNCM & ")"
                        End If

                    End If
                End If

                If txtCodItem.Text.Trim.Length <> 0 Then
                    txtCodItem.Text = txtCodItem.Text.Replace("""", "").Trim

                    Dim MatrizItem As String() = txtCodItem.Text.Trim.Split(CChar(","))

                    ' A single item code is an exact match. A comma list keeps its non-blank
                    ' pieces for an IN clause.
                    If MatrizItem.Count = 1 Then
                        strSQL += " and a.C170_COD_ITEM = " & Funcoes.aspas(txtCodItem.Text)
                    Else

                        Dim ValItem As String = ""

                        For i = 0 To MatrizItem.Count - 1
                            If MatrizItem(i).Trim.Length <> 0 Then
                                ValItem += Funcoes.aspas(MatrizItem(i).Trim) & ","
                            End If
                        Next

                        If ValItem.Trim.Length <> 0 Then
                            ValItem = Mid(ValItem, 1, Len(ValItem) - 1)
                            strSQL += " and a.C170_COD_ITEM IN (" & ValItem & ")"
                        End If
                    End If
                End If

                ' Only the candidate query is sorted, by NUM_DOC. The "Processados" query returns
                ' rows in whatever order the database produces.
                strSQL += " order by NUM_DOC"

            End If

            ' A CommandTimeout of 0 lets the query run without a time limit, so a large period
            ' never times out on the client.
            cmd.CommandTimeout = 0
            cmd.CommandText = strSQL
            cmd.CommandText = strSQL
            da.SelectCommand = cmd
            ' The rows land in a DataSet table named "Tabela", and the grid is bound through
            ' DataMember. FormataGrid runs only afterwards because the columns exist only once
            ' binding is done.
            da.Fill(ds, "Tabela")
            Me.DataGridView1.DataSource = ds
            Me.DataGridView1.DataMember = "Tabela"

            Call FormataGrid()

        Catch oException As OleDbException
            ' On any error the message is shown and the method returns early, so the alert, the
            ' menu updates and the flag reset below are skipped. Finally still closes the
            ' connection.
            MsgBox("Erro No Banco de Dados: " & oException.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch df As Exception
            MsgBox(df.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

        If Me.cmbTipo.Text = "" Then
            Me.DataGridView1.Columns("OrigemTela").ReadOnly = False
        End If

        ' The criteria summary is shown only for non-processed "Dif. Alíquota" results that
        ' returned at least one row.
        If Me.cmbStatus.Text <> "Processados" Then
            If DataGridView1.Rows.Count > 0 And Me.cmbTipo.Text = "Dif. Alíquota" Then
                Dim MsgC197Aliq As String

                MsgC197Aliq = "Os Registros Relacionados Satisfazem o Seguinte Critério:" & vbNewLine
                MsgC197Aliq = MsgC197Aliq & vbNewLine & "-> UF do Emitente Diferente do Cliente"
                MsgC197Aliq = MsgC197Aliq & vbNewLine & "-> Base de Calculo do ICMS na NF/NFe Diferente de ZERO"
                MsgC197Aliq = MsgC197Aliq & vbNewLine & "-> Alíquota do ICMS na NF/NFe diferente da do Cadastro de Produtos"

                MsgBox(MsgC197Aliq, MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If


        ' Both Portaria 66 menu items are enabled only when UF, trimmed, is "SP". Otherwise both
        ' are disabled on every refresh.
        If UF.Trim = "SP" Then
            mnuPortaria66.Enabled = True
            mnuPortaria66ComTotalizador.Enabled = True
        Else
            mnuPortaria66.Enabled = False
            mnuPortaria66ComTotalizador.Enabled = False
        End If

        ' The verification flag goes back to "N" after every successful refresh.
        ScriptVerificacaoPortaria66 = "N"

    End Sub


    ''' <summary>
    ''' Applies display settings to the freshly bound grid. It makes the grid read-only with
    ''' full-row multi-selection, alternating row colours and no row headers, and sizes columns to
    ''' their displayed cells while still letting the user resize them.
    ''' </summary>
    Sub FormataGrid()

        ' Null database values appear as empty cells rather than any other default text.
        DataGridView1.DefaultCellStyle.NullValue = ""

        For k = 0 To (DataGridView1.ColumnCount - 1)

            If k = DataGridView1.ColumnCount - 1 Then
                Me.DataGridView1.Columns(k).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                Me.DataGridView1.Columns(k).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If

        Next

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' Adding, deleting and resizing rows are turned off. Changes to the data go through the
        ' form's own buttons, not direct grid edits.
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False

        Dim alternatingCellStyle As New DataGridViewCellStyle()

        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        Me.DataGridView1.MultiSelect = True

        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Me.DataGridView1.RowHeadersVisible = False

    End Sub

End Class
