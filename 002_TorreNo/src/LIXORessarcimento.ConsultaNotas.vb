' Builds and runs a query over Buffer_Ressarc for one inbox and operation type, narrowed by
' period, credit status and comma lists typed into six toolbar text boxes, and hands the rows back
' bound to a new DataGridView. The method reuses the class's DB connection, cmd command and SQL
' string, so it opens the connection itself and closes it in Finally before returning. Each filter
' text box is cleaned in place, so the user sees the normalised text after the call. A filter that
' ends up empty adds no condition to the query.
Imports System.Data
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.TORROREXShared
Imports ValdaNo.ValdaNoFuncoes
Imports TORROREXMonitor
Imports System.Security.Cryptography
Partial Public Class LIXORessarcimento

    'Carregar Dados Ressarcimento Lixo
    Public Function ObterGridNotasRessarc2( _
    ByVal CaixaEntrada As String _
    , ByVal Ano As String _
    , ByVal Mes As String _
    , ByVal _IND_OPER As String _
    , ByVal Status As String _
    , ByRef txtCFOP As ToolStripTextBox _
    , ByRef txtCFOPNao As ToolStripTextBox _
    , ByRef txtFiltroNF As ToolStripTextBox _
    , ByRef txtFiltroC170_COD_ITEM As ToolStripTextBox _
    , ByRef txtFiltroNF_ENT As ToolStripTextBox _
    , ByRef txtFiltroC170_COD_ITEM_ENT As ToolStripTextBox _
    )

        Try

            ' ConnectionString is assigned before the open check, and OleDbConnection rejects a
            ' new connection string while open; this holds because the Finally block closes the
            ' connection at the end of every call.
            Me.DB.ConnectionString = ConnectionStringCENTRALIZADOR
            Me.cmd.Connection = DB

            If (Me.DB.State = ConnectionState.Closed) Then
                Me.DB.Open()
            End If
            ' Parameters are cleared here and again in Finally; the query text is built by
            ' concatenation, so none are added in between.
            Me.cmd.Parameters.Clear()

            ' SQL is class state, and plain assignment here discards whatever a previous call left
            ' in it. The alias = expression form keeps the value columns' names unchanged in the
            ' result.
            SQL = " Select b.Ano"
            SQL &= " ,b.Mes"
            SQL &= " ,b.IND_OPER"
            SQL &= " ,b.IND_EMIT"
            SQL &= " ,b.COD_PART"
            SQL &= " ,b.R150_PART_NOME"
            SQL &= " ,b.Atividade"
            SQL &= " ,b.COD_MOD"
            SQL &= " ,b.COD_SIT"
            SQL &= " ,b.SER"
            SQL &= " ,b.NUM_DOC"
            SQL &= " ,b.C170_NUM_ITEM"
            SQL &= " ,b.C170_COD_ITEM"
            SQL &= " ,b.C170_DESCR_COMPL"
            SQL &= " ,b.DT_DOC"
            SQL &= " ,b.CHV_NFE"
            SQL &= " ,b.C170_CFOP"
            SQL &= " ,b.C170_QTD"
            SQL &= " ,b.C170_UNID"
            SQL &= " ,b.FatorConvEstoque"
            SQL &= " ,C170_VL_ITEM = b.C170_VL_ITEM "
            SQL &= " ,C170_ALIQ_ICMS_CADPROD = b.C170_ALIQ_ICMS_CADPROD"
            SQL &= " ,C170_ALIQ_ICMS_ST_CADPROD = b.C170_ALIQ_ICMS_ST_CADPROD "
            SQL &= " ,C176_VL_ICMS_UNIT = b.C176_VL_ICMS_UNIT "
            SQL &= " ,C176_VL_ICMS_ST_UNIT = b.C176_VL_ICMS_ST_UNIT "
            SQL &= " ,C197_VL_ICMS_UNIT = b.C197_VL_ICMS_UNIT "
            SQL &= " ,C197_VL_ICMS_ST_UNIT = b.C197_VL_ICMS_ST_UNIT "
            SQL &= " ,b.PKNotaSaida"
            SQL &= " ,b.AnoCred"
            SQL &= " ,b.MesCred"
            SQL &= " From Buffer_Ressarc b"
            ' Inbox and operation type apply whatever Status is chosen.
            SQL += " Where b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " And b.IND_OPER = " & Funcoes.aspas(_IND_OPER)

            If (Status = "<Todos>") Then
                SQL += " And b.Ano = " & Funcoes.aspas(Ano)
                SQL += " And b.Mes = " & Funcoes.aspas(Mes)
            Else
                If (Status = "Ressarcidas") Then 'Sim
                    SQL += " And b.Ano = " & Funcoes.aspas(Ano)
                    SQL += " And b.Mes = " & Funcoes.aspas(Mes)
                    SQL += " And b.AnoCred = " & Funcoes.aspas(Ano)
                    SQL += " And b.MesCred = " & Funcoes.aspas(Mes)
                ElseIf (Status = "Ignoradas") Then 'Ignoradas
                    SQL += " And b.Ano = " & Funcoes.aspas(Ano)
                    SQL += " And b.Mes = " & Funcoes.aspas(Mes)
                    SQL &= " And ISNULL(b.AnoCred,0) = 0"
                    SQL &= " And ISNULL(b.MesCred,0) = 0"
                    SQL &= " And exists (select 1 from Buffer_RessarcRef r where b.PKNotaSaida = r.PKNotaSaida)"
                ElseIf (Status = "Sem Ressarcimento") Then 'Nao
                    SQL += " And b.Ano = " & Funcoes.aspas(Ano)
                    SQL += " And b.Mes = " & Funcoes.aspas(Mes)
                    SQL &= " And ISNULL(b.AnoCred,0) = 0"
                    SQL &= " And ISNULL(b.MesCred,0) = 0"
                End If
            End If

            'FiltroNF
            Dim sFiltroNF As String = ""
            ' Quotes are removed and dots dropped before splitting. For example, "1.234, 56, abc"
            ' becomes "1234, 56, abc" and splits into three parts. abc fails the numeric test and
            ' is skipped, and the trailing comma is cut, giving NUM_DOC in (1234,56).
            If (txtFiltroNF.Text.Trim.Length <> 0) Then
                txtFiltroNF.Text = txtFiltroNF.Text.Replace("""", "").Trim
                txtFiltroNF.Text = txtFiltroNF.Text.Replace(".", "")


                Dim arrFiltroNF As String() 'Pode usar virgula
                arrFiltroNF = txtFiltroNF.Text.Trim.Split(",")

                ' A single entry is kept only if IsNumeric accepts it, so 0 passes here. In the
                ' list branch, Val must also be nonzero, so 0 is dropped there.
                If (arrFiltroNF.Count = 1) Then
                    If IsNumeric(txtFiltroNF.Text.Trim) Then
                        sFiltroNF += txtFiltroNF.Text.Trim
                    End If
                Else

                    For k = 0 To arrFiltroNF.Count - 1
                        If Val(arrFiltroNF(k).Trim) <> 0 AndAlso IsNumeric(arrFiltroNF(k).Trim) Then 'É um número
                            sFiltroNF += arrFiltroNF(k).Trim & ","
                        End If
                    Next

                    If sFiltroNF.Trim.Length <> 0 Then
                        sFiltroNF = Mid(sFiltroNF, 1, Len(sFiltroNF) - 1) 'Retirar última vírgula
                    End If

                End If
            End If
            ' sFiltroNF goes into the IN list as raw text, so only entries that passed the numeric
            ' tests reach it.
            If (sFiltroNF.Trim.Length <> 0) Then
                SQL += " and b.NUM_DOC in (" & sFiltroNF & ")"
            End If

            'FiltroItem
            Dim sFiltroC170_COD_ITEM As String = ""
            ' Item codes get no numeric test: any non-empty trimmed piece is kept. Dots are still
            ' stripped, so A.10 is searched as A10. The joined list goes through
            ' ParametrosListaTexto before being placed in the IN clause.
            If (txtFiltroC170_COD_ITEM.Text.Trim.Length <> 0) Then
                txtFiltroC170_COD_ITEM.Text = txtFiltroC170_COD_ITEM.Text.Replace("""", "").Trim
                txtFiltroC170_COD_ITEM.Text = txtFiltroC170_COD_ITEM.Text.Replace(".", "")
                Dim arrFiltroC170_COD_ITEM As String() 'Pode usar virgula
                arrFiltroC170_COD_ITEM = txtFiltroC170_COD_ITEM.Text.Trim.Split(",")

                If (arrFiltroC170_COD_ITEM.Count = 1) Then
                    If (txtFiltroC170_COD_ITEM.Text.Trim.Length <> 0) Then
                        sFiltroC170_COD_ITEM += txtFiltroC170_COD_ITEM.Text.Trim
                    End If
                Else

                    For k = 0 To arrFiltroC170_COD_ITEM.Count - 1
                        If (arrFiltroC170_COD_ITEM(k).Trim.Length <> 0) Then
                            sFiltroC170_COD_ITEM += (arrFiltroC170_COD_ITEM(k).Trim & ",")
                        End If
                    Next

                    If sFiltroC170_COD_ITEM.Trim.Length <> 0 Then
                        sFiltroC170_COD_ITEM = Mid(sFiltroC170_COD_ITEM, 1, Len(sFiltroC170_COD_ITEM) - 1) 'Retirar última vírgula
                    End If

                End If
            End If
            If (sFiltroC170_COD_ITEM.Trim.Length <> 0) Then
                SQL += " and b.C170_COD_ITEM in (" & ParametrosListaTexto(sFiltroC170_COD_ITEM) & ")"
            End If

            Dim sCFOP As String = ""
            ' Included CFOPs follow the same rules as the note number filter. A lone value must
            ' pass IsNumeric, and list items must also have a nonzero Val.
            If (txtCFOP.Text.Trim.Length <> 0) Then
                txtCFOP.Text = txtCFOP.Text.Replace("""", "").Trim
                txtCFOP.Text = txtCFOP.Text.Replace(".", "")

                Dim arrCFOP As String() 'Pode usar virgula
                arrCFOP = txtCFOP.Text.Trim.Split(",")

                If (arrCFOP.Count = 1) Then
                    If IsNumeric(txtCFOP.Text.Trim) Then
                        sCFOP += txtCFOP.Text.Trim
                    End If
                Else

                    For ii = 0 To arrCFOP.Count - 1
                        If Val(arrCFOP(ii).Trim) <> 0 AndAlso IsNumeric(arrCFOP(ii).Trim) Then 'É um número
                            sCFOP += arrCFOP(ii).Trim & ","
                        End If
                    Next

                    If sCFOP.Trim.Length <> 0 Then
                        sCFOP = Mid(sCFOP, 1, Len(sCFOP) - 1) 'Retirar última vírgula
                    End If

                End If
            End If
            If (sCFOP.Trim.Length <> 0) Then
                SQL += " and b.C170_CFOP in (" & sCFOP & ")"
            End If

            ' Excluded CFOPs use the same cleaning and become a NOT IN condition. If a code
            ' appears in both CFOP boxes, both conditions are added, and no row with that CFOP is
            ' returned.
            Dim sCFOPNao As String = ""
            If (txtCFOPNao.Text.Trim.Length <> 0) Then
                txtCFOPNao.Text = txtCFOPNao.Text.Replace("""", "").Trim
                txtCFOPNao.Text = txtCFOPNao.Text.Replace(".", "")

                Dim arrCFOPNao As String() 'Pode usar virgula
                arrCFOPNao = txtCFOPNao.Text.Trim.Split(",")

                If (arrCFOPNao.Count = 1) Then
                    If IsNumeric(txtCFOPNao.Text.Trim) Then
                        sCFOPNao += txtCFOPNao.Text.Trim
                    End If
                Else

                    For ii = 0 To arrCFOPNao.Count - 1
                        If Val(arrCFOPNao(ii).Trim) <> 0 AndAlso IsNumeric(arrCFOPNao(ii).Trim) Then 'É um número
                            sCFOPNao += arrCFOPNao(ii).Trim & ","
                        End If
                    Next

                    If sCFOPNao.Trim.Length <> 0 Then
                        sCFOPNao = Mid(sCFOPNao, 1, Len(sCFOPNao) - 1) 'Retirar última vírgula
                    End If

                End If
            End If
            If (sCFOPNao.Trim.Length <> 0) Then
                SQL += " and b.C170_CFOP not in (" & sCFOPNao & ")"
            End If

            'FiltroNFEnt
            Dim sFiltroNF_ENT As String = ""
            If (txtFiltroNF_ENT.Text.Trim.Length <> 0) Then
                txtFiltroNF_ENT.Text = txtFiltroNF_ENT.Text.Replace("""", "").Trim
                txtFiltroNF_ENT.Text = txtFiltroNF_ENT.Text.Replace(".", "")
                Dim arrFiltroNF_ENT As String() 'Pode usar virgula
                arrFiltroNF_ENT = txtFiltroNF_ENT.Text.Trim.Split(",")

                ' The entry-note filter checks less. A lone value is taken as typed, and list
                ' items need only a nonzero Val. So 12a gives Val 12 and is kept as 12a.
                If (arrFiltroNF_ENT.Count = 1) Then
                    sFiltroNF_ENT += txtFiltroNF_ENT.Text.Trim
                Else

                    For k = 0 To arrFiltroNF_ENT.Count - 1
                        If Val(arrFiltroNF_ENT(k).Trim) <> 0 Then 'É um número
                            sFiltroNF_ENT += (arrFiltroNF_ENT(k).Trim & ",")
                        End If
                    Next

                    If sFiltroNF_ENT.Trim.Length <> 0 Then
                        sFiltroNF_ENT = Mid(sFiltroNF_ENT, 1, Len(sFiltroNF_ENT) - 1) 'Retirar última vírgula
                    End If

                End If
            End If
            If (sFiltroNF_ENT.Trim.Length <> 0) Then
                ' The listed numbers are matched against R_NUM_DOC of the reference rows linked
                ' through PKNotaSaida. An output row appears if any of its references carries one
                ' of them. The list passes through ParametrosLista before insertion.
                SQL += " and exists (select 1 from Buffer_RessarcRef r where b.PKNotaSaida = r.PKNotaSaida and r.R_NUM_DOC in (" & ParametrosLista(sFiltroNF_ENT) & "))"
            End If

            cmd.CommandText = SQL

            'Criando um dataset p/ armazenar a tabela de dados
            Dim dsTabela As New DataSet
            Dim da As New OleDbDataAdapter
            ' A CommandTimeout of 0 lets the query run without a time limit.
            cmd.CommandTimeout = 0
            da.SelectCommand = cmd
            ' Fill loads the rows into a table named Tabela, the name the DataView below reads
            ' back.
            da.Fill(dsTabela, "Tabela")

            Dim dv As New DataView(dsTabela.Tables("Tabela"))

            ' The grid is created here and not attached to any form; the caller places it or reads
            ' its DataSource. The function declares no return type, so the grid is returned as
            ' Object.
            Dim DataGridView As New DataGridView

            DataGridView.DataSource = dv

            Return DataGridView
        Catch ex As OleDbException
            ' Database errors and other errors are rethrown with different message prefixes. The
            ' new exception carries only the message text.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Closing here on success and failure alike leaves the shared connection closed. The
            ' ConnectionString assignment at the start of the next call relies on that.
            Me.cmd.Parameters.Clear()
            If (Me.DB.State = ConnectionState.Open) Then
                Me.DB.Close()
            End If
        End Try
    End Function

End Class
