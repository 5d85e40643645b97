' Loads resale-credit rows into a DataGridView. Each row comes from Buffer_Ressarc, left-joined to
' Buffer_RessarcRef on PKNotaSaida, and is narrowed by inbox, operation indicator, period, credit
' status and optional comma-separated lists typed into toolbar boxes. PopulaGridNotasRessarc
' builds the query text in the shared SQL field and runs it on the shared cmd over the shared DB
' connection. The two list helpers add positional parameters to that same cmd and return "?"
' markers. For that reason, cmd.Parameters must be cleared first, and each marker group must be
' spliced into SQL in the same order its parameters were added.
Partial Public Class LIXORessarcimento

    ''' <summary>
    ''' The filter boxes are read and also rewritten in place, so the user sees the cleaned text
    ''' after the call. Filters are appended in a fixed order (note, item, CFOP, excluded CFOP,
    ''' entry note, entry item), and that order sets the parameter order.
    ''' </summary>
    Sub PopulaGridNotasRessarc(ByRef DataGridView1 As DataGridView, _
                         ByVal CaixaEntrada As String, _
                         ByVal Ano As String, _
                         ByVal Mes As String, _
                         ByVal _IND_OPER As String, _
                         ByVal Status As String, _
                         ByRef txtCFOP As ToolStripTextBox, _
                         ByRef txtCFOPNao As ToolStripTextBox, _
                         ByRef txtFiltroNF As ToolStripTextBox, _
                         ByRef txtFiltroC170_COD_ITEM As ToolStripTextBox, _
                         ByRef txtFiltroNF_ENT As ToolStripTextBox, _
                         ByRef txtFiltroC170_COD_ITEM_ENT As ToolStripTextBox)

        Try

            ' DB is expected to be closed on entry, because the Finally block closes it after
            ' every call.
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            ' A State of 0 is ConnectionState.Closed.
            If DB.State = 0 Then
                DB.Open()
            End If

            ' Clearing here makes the helpers number their parameters from @p0. With OleDb, "?"
            ' markers bind by position, so the names only need to be distinct.
            cmd.Parameters.Clear()

            SQL = " Select b.Ano"
            SQL = SQL & " ,b.Mes"
            ' Sel. is 'True' when a credit year is set and 'False' when AnoCred is null or empty.
            ' It feeds the check box column bound below.
            SQL = SQL & " ,[Sel.] = Case When ISNULL(AnoCred,'') = '' then 'False' else 'True' end"
            SQL = SQL & " ,b.IND_OPER"
            SQL = SQL & " ,b.IND_EMIT"
            SQL = SQL & " ,b.COD_PART"
            SQL = SQL & " ,b.R150_PART_NOME"
            SQL = SQL & " ,b.Atividade"
            SQL = SQL & " ,b.COD_MOD"
            SQL = SQL & " ,b.COD_SIT"
            SQL = SQL & " ,b.SER"
            SQL = SQL & " ,b.NUM_DOC"
            SQL = SQL & " ,b.C170_NUM_ITEM"
            SQL = SQL & " ,b.C170_COD_ITEM"
            SQL = SQL & " ,b.C170_DESCR_COMPL"
            SQL = SQL & " ,b.DT_DOC"
            SQL = SQL & " ,b.CHV_NFE"
            SQL = SQL & " ,b.C170_CFOP"
            SQL = SQL & " ,b.C170_QTD"
            SQL = SQL & " ,b.C170_UNID"
            SQL = SQL & " ,b.FatorConvEstoque"
            ' FORMAT with 'C' and 'pt-br' returns text, so these columns reach the DataTable as
            ' strings. Sorting them in the grid is therefore textual, not numeric.
            SQL = SQL & " ,C170_VL_ITEM = FORMAT(b.C170_VL_ITEM , 'C', 'pt-br')"
            SQL = SQL & " ,C170_ALIQ_ICMS_CADPROD = FORMAT(b.C170_ALIQ_ICMS_CADPROD, 'C', 'pt-br')"
            SQL = SQL & " ,C170_ALIQ_ICMS_ST_CADPROD = FORMAT(b.C170_ALIQ_ICMS_ST_CADPROD , 'C', 'pt-br')"
            SQL = SQL & " ,C176_VL_ICMS_UNIT = FORMAT(b.C176_VL_ICMS_UNIT , 'C', 'pt-br')"
            SQL = SQL & " ,C176_VL_ICMS_ST_UNIT = FORMAT(b.C176_VL_ICMS_ST_UNIT , 'C', 'pt-br')"
            SQL = SQL & " ,C197_VL_ICMS_UNIT = FORMAT(b.C197_VL_ICMS_UNIT , 'C', 'pt-br')"
            SQL = SQL & " ,C197_VL_ICMS_ST_UNIT = FORMAT(b.C197_VL_ICMS_ST_UNIT , 'C', 'pt-br')"
            SQL = SQL & " ,br.PKNotaSaida"
            SQL = SQL & " ,b.AnoCred"
            SQL = SQL & " ,b.MesCred"
            SQL = SQL & " ,br.R_Ano"
            SQL = SQL & " ,br.R_Mes"
            SQL = SQL & " ,br.R_IND_OPER"
            SQL = SQL & " ,br.R_IND_EMIT"
            SQL = SQL & " ,br.R_COD_PART"
            SQL = SQL & " ,br.R_R150_PART_NOME"
            ' Reference columns that share a name with a Buffer_Ressarc column are aliased with
            ' R_, so each DataTable column name stays distinct.
            SQL = SQL & " ,R_Atividade = br.Atividade"
            SQL = SQL & " ,br.R_COD_MOD"
            SQL = SQL & " ,br.R_COD_SIT"
            SQL = SQL & " ,br.R_SER"
            SQL = SQL & " ,br.R_NUM_DOC"
            SQL = SQL & " ,br.R_C170_NUM_ITEM"
            SQL = SQL & " ,br.R_C170_COD_ITEM"
            SQL = SQL & " ,br.R_C170_DESCR_COMPL"
            SQL = SQL & " ,R_DT_E_S			= br.DT_E_S"
            SQL = SQL & " ,R_CHV_NFE			= br.CHV_NFE"
            SQL = SQL & " ,R_C170_CFOP		= br.C170_CFOP"
            SQL = SQL & " ,R_C170_QTD = br.C170_QTD"
            SQL = SQL & " ,R_C170_UNID =  br.C170_UNID"
            SQL = SQL & " ,br.R_FatorConvEstoque"
            SQL = SQL & " ,R_C170_VL_ITEM	= FORMAT(br.C170_VL_ITEM , 'C', 'pt-br')"
            SQL = SQL & " ,R_C170_VL_ICMS	= FORMAT(br.C170_VL_ICMS , 'C', 'pt-br')"
            SQL = SQL & " ,R_C170_VL_ICMS_ST	= FORMAT(br.C170_VL_ICMS_ST , 'C', 'pt-br')"
            ' Unit value is item value divided by quantity, divided by the stock conversion
            ' factor. A null or zero factor becomes 1. Example: value 120, quantity 10, factor 12
            ' gives 1 per unit; with no factor it gives 12.
            SQL = SQL & " ,R_C170_VL_ITEM_CALC	= FORMAT(br.C170_VL_ITEM / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end, 'C', 'pt-br')"
            ' The decimal(12,2) conversion rounds before formatting. Example: ICMS 10, quantity 3,
            ' no factor gives 3.333… and shows 3.33.
            SQL = SQL & " ,R_C170_VL_ICMS_CALC	= FORMAT(convert(decimal(12,2),br.C170_VL_ICMS / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end ), 'C', 'pt-br')"
            SQL = SQL & " ,R_C170_VL_ICMS_ST_CALC	= FORMAT(convert(decimal(12,2),br.C170_VL_ICMS_ST / br.C170_QTD / case when isnull(br.R_FatorConvEstoque, '0') = 0 then '1' else br.R_FatorConvEstoque end ), 'C', 'pt-br')"
            SQL = SQL & " ,R_NUM_DA = br.NUM_DA"
            SQL = SQL & " From Buffer_Ressarc b"
            ' The left join keeps outgoing rows that have no reference row; their R_ columns come
            ' back null.
            SQL = SQL & " Left Join Buffer_RessarcRef br on (b.PKNotaSaida = br.PKNotaSaida)"

            ' Inbox and operation indicator filters apply on every call, whatever the status.
            SQL += " Where b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)

            SQL += " And b.IND_OPER = " & Funcoes.aspas(_IND_OPER)

            If Status = "<todos>" Then
                SQL += " And b.Ano = " & Funcoes.aspas(Ano)
                SQL += " And b.Mes = " & Funcoes.aspas(Mes)
            ElseIf Status = "Já Tomado Crédito - Na Competência" Then
                SQL += " And b.Ano = " & Funcoes.aspas(Ano)
                SQL += " And b.Mes = " & Funcoes.aspas(Mes)
                SQL += " And b.AnoCred = " & Funcoes.aspas(Ano)
                SQL += " And b.MesCred = " & Funcoes.aspas(Mes)
            ElseIf Status = "Não Tomado Crédito - Na Competência" Then
                SQL += " And b.Ano = " & Funcoes.aspas(Ano)
                SQL += " And b.Mes = " & Funcoes.aspas(Mes)
                SQL = SQL & " And b.AnoCred IS NULL"
                SQL = SQL & " And b.MesCred IS NULL"
            End If

            Dim filtrodenotas As String = ""
            Dim i As Integer

            ' Double quotes and dots are stripped, so "1.234" becomes 1234. A single entry is kept
            ' as typed. With several entries, any entry whose Val is 0 (blank, "0" or non-numeric)
            ' is dropped and the trailing comma removed. Example: "1.234, 56,abc" becomes
            ' "1234,56".
            If Not txtFiltroNF.Text.Trim.Length = 0 Then

                txtFiltroNF.Text = txtFiltroNF.Text.Replace("""", "").Trim.Replace(".", "")

                Dim array1() As String = txtFiltroNF.Text.Trim.Split(New Char() {","c})

                If array1.Count = 1 Then
                    filtrodenotas = filtrodenotas & txtFiltroNF.Text.Trim
                Else
                    For i = 0 To array1.Count - 1
                        If Not Val((array1(i)).Trim) = 0 Then
                            filtrodenotas = filtrodenotas & (array1(i)).Trim & ","
                        End If
                    Next
                    If Not filtrodenotas.Trim.Length = 0 Then
                        filtrodenotas = Mid(filtrodenotas, 1, Len(filtrodenotas) - 1)
                    End If

                End If


            End If

            If Not txtFiltroNF.Text.Trim.Length = 0 Then
                ' ParametrosLista adds one numeric parameter per entry to cmd and returns the
                ' matching "?" list.
                SQL = SQL & " and b.NUM_DOC in " & "(" & ParametrosLista(filtrodenotas) & ")"
            End If

            Dim filtrodeitens As String = ""
            Dim o As Integer

            If Not txtFiltroC170_COD_ITEM.Text.Trim.Length = 0 Then

                txtFiltroC170_COD_ITEM.Text = txtFiltroC170_COD_ITEM.Text.Replace("""", "").Trim.Replace(".", "")

                Dim array1() As String = txtFiltroC170_COD_ITEM.Text.Trim.Split(New Char() {","c})

                ' Unlike the numeric filters, item codes keep any non-blank entry, so alphanumeric
                ' codes survive. Example: "A1, ,B2" becomes "A1,B2".
                If array1.Count = 1 Then
                    filtrodeitens = filtrodeitens & txtFiltroC170_COD_ITEM.Text.Trim
                Else
                    For o = 0 To array1.Count - 1
                        If Not (array1(o)).Trim.Length = 0 Then
                            filtrodeitens = filtrodeitens & (array1(o)).Trim & ","
                        End If
                    Next

                    If Not filtrodeitens.Trim.Length = 0 Then
                        filtrodeitens = Mid(filtrodeitens, 1, Len(filtrodeitens) - 1)
                    End If
                End If


            End If

            If Not txtFiltroC170_COD_ITEM.Text.Trim.Length = 0 Then
                ' Item codes go through ParametrosListaTexto as text, so a code is matched as typed.
                SQL = SQL & " and b.C170_COD_ITEM in " & "(" & ParametrosListaTexto(filtrodeitens) & ")"
            End If

            Dim filtrodecfop As String = ""

            ' CFOP entries are parsed like note numbers: dots removed and zero-valued entries
            ' dropped when there are several.
            If Not txtCFOP.Text.Trim.Length = 0 Then

                txtCFOP.Text = txtCFOP.Text.Replace("""", "").Trim.Replace(".", "")

                Dim array1() As String = txtCFOP.Text.Trim.Split(New Char() {","c})

                If array1.Count = 1 Then
                    filtrodecfop = filtrodecfop & txtCFOP.Text.Trim
                Else
                    For i = 0 To array1.Count - 1
                        If Not Val((array1(i)).Trim) = 0 Then
                            filtrodecfop = filtrodecfop & (array1(i)).Trim & ","
                        End If
                    Next

                    If Not filtrodecfop.Trim.Length = 0 Then
                        filtrodecfop = Mid(filtrodecfop, 1, Len(filtrodecfop) - 1)
                    End If
                End If


            End If

            If Not txtCFOP.Text.Trim.Length = 0 Then
                SQL = SQL & " and b.C170_CFOP in " & "(" & ParametrosLista(filtrodecfop) & ")"
            End If

            Dim filtrodecfopnao As String = ""
            If Not txtCFOPNao.Text.Trim.Length = 0 Then

                txtCFOPNao.Text = txtCFOPNao.Text.Replace("""", "").Trim.Replace(".", "")

                Dim array1() As String = txtCFOPNao.Text.Trim.Split(New Char() {","c})

                If array1.Count = 1 Then
                    filtrodecfopnao = filtrodecfopnao & txtCFOPNao.Text.Trim
                Else
                    For i = 0 To array1.Count - 1
                        If Not Val((array1(i)).Trim) = 0 Then
                            filtrodecfopnao = filtrodecfopnao & (array1(i)).Trim & ","
                        End If
                    Next
                    If Not filtrodecfopnao.Trim.Length = 0 Then
                        filtrodecfopnao = Mid(filtrodecfopnao, 1, Len(filtrodecfopnao) - 1)
                    End If
                End If


            End If

            If Not txtCFOPNao.Text.Trim.Length = 0 Then
                ' The excluded CFOP list uses NOT IN against the same outgoing CFOP column, so it
                ' can combine with the inclusion list above.
                SQL = SQL & " and b.C170_CFOP not in " & "(" & ParametrosLista(filtrodecfopnao) & ")"
            End If

            Dim filtrodenotasent As String = ""
            Dim x As Integer

            If Not txtFiltroNF_ENT.Text.Trim.Length = 0 Then

                txtFiltroNF_ENT.Text = txtFiltroNF_ENT.Text.Replace("""", "").Trim.Replace(".", "")

                Dim array1() As String = txtFiltroNF_ENT.Text.Trim.Split(New Char() {","c})

                If array1.Count = 1 Then
                    filtrodenotasent = filtrodenotasent & txtFiltroNF_ENT.Text.Trim
                Else
                    For x = 0 To array1.Count - 1
                        If Not Val((array1(x)).Trim) = 0 Then
                            filtrodenotasent = filtrodenotasent & (array1(x)).Trim & ","
                        End If
                    Next

                    If Not filtrodenotasent.Trim.Length = 0 Then
                        filtrodenotasent = Mid(filtrodenotasent, 1, Len(filtrodenotasent) - 1)
                    End If

                End If


            End If

            If Not txtFiltroNF_ENT.Text.Trim.Length = 0 Then
                ' This filter and the entry item filter test Buffer_RessarcRef columns. Rows
                ' without a reference have nulls there, so these filters drop them.
                SQL = SQL & " and br.R_NUM_DOC in " & "(" & ParametrosLista(filtrodenotasent) & ")"
            End If

            Dim filtrodeitensent As String = ""
            Dim p As Integer

            If Not txtFiltroC170_COD_ITEM_ENT.Text.Trim.Length = 0 Then

                txtFiltroC170_COD_ITEM_ENT.Text = txtFiltroC170_COD_ITEM_ENT.Text.Replace("""", "").Trim.Replace(".", "")

                Dim array1() As String = txtFiltroC170_COD_ITEM_ENT.Text.Trim.Split(New Char() {","c})

                If array1.Count = 1 Then
                    filtrodeitensent = filtrodeitensent & txtFiltroC170_COD_ITEM_ENT.Text.Trim
                Else
                    For p = 0 To array1.Count - 1
                        If Not (array1(p)).Trim.Length = 0 Then
                            filtrodeitensent = filtrodeitensent & (array1(p)).Trim & ","
                        End If
                    Next

                    If Not filtrodeitensent.Trim.Length = 0 Then
                        filtrodeitensent = Mid(filtrodeitensent, 1, Len(filtrodeitensent) - 1)
                    End If
                End If


            End If

            If Not txtFiltroC170_COD_ITEM_ENT.Text.Trim.Length = 0 Then
                SQL = SQL & " and br.R_C170_COD_ITEM in " & "(" & ParametrosListaTexto(filtrodeitensent) & ")"
            End If


            ' By this point every parameter has been added, in the same order as its markers in
            ' SQL.
            cmd.CommandText = SQL

            ' The check box column is bound to "Sel." before the data source is set.
            ' Auto-generation then reuses this column instead of adding a text column for Sel.
            Dim gvch As New DataGridViewCheckBoxColumn()
            gvch.Name = "Sel."
            gvch.HeaderText = "Sel."
            DataGridView1.Columns().Add(gvch)
            DataGridView1.Columns("Sel.").DataPropertyName = "Sel."

            Dim DataSet As New DataSet
            Dim DataAdapter As New OleDb.OleDbDataAdapter

            ' A CommandTimeout of 0 lets the query run with no time limit.
            cmd.CommandTimeout = 0
            DataAdapter.SelectCommand = cmd
            DataAdapter.Fill(DataSet, "Tabela")

            ' Wrapping the table in a DataView lets the grid sort and filter without touching the
            ' DataSet.
            Dim dv As New DataView(DataSet.Tables("Tabela"))

            DataGridView1.DataSource = dv


        Catch ex As OleDb.OleDbException
            ' Only the message is carried forward, prefixed to tell database errors from other
            ' processing errors.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Clearing here leaves cmd empty for the next caller. Closing only when open keeps
            ' Finally from acting on a connection that never opened.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    'Cria um parametro numerico para cada valor da lista e devolve os marcadores separados por virgula
    Private Function ParametrosLista(ByVal Lista As String) As String
        Dim Marcadores As String = ""
        ' Val reads leading digits only, so an entry like "12abc" binds as 12.
        For Each Item As String In Lista.Split(New Char() {","c})
            If Not Item.Trim.Length = 0 Then
                cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, Val(Item.Trim))
                Marcadores = Marcadores & "?,"
            End If
        Next
        If Not Marcadores.Length = 0 Then
            Marcadores = Mid(Marcadores, 1, Len(Marcadores) - 1)
        End If
        Return Marcadores
    End Function

    'Cria um parametro texto para cada valor da lista e devolve os marcadores separados por virgula
    Private Function ParametrosListaTexto(ByVal Lista As String) As String
        Dim Marcadores As String = ""
        For Each Item As String In Lista.Split(New Char() {","c})
            If Not Item.Trim.Length = 0 Then
                cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, Item.Trim)
                Marcadores = Marcadores & "?,"
            End If
        Next
        If Not Marcadores.Length = 0 Then
            Marcadores = Mid(Marcadores, 1, Len(Marcadores) - 1)
        End If
        Return Marcadores
    End Function


End Class
