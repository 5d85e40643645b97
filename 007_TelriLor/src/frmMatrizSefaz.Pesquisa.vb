' Added to bring the form into the build: the search that the load and the other pieces call and
' no file holds.
Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the SEFAZ matrix rows of the UF chosen ("&lt;*&gt;" for all) whose referential starts
    ''' with the NCM typed, narrowed by the date filter chosen.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        LimpaGrid()
        Dim ds As New DataSet
        Dim DataAdapter As New OleDb.OleDbDataAdapter
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = New MatrizProdutos(Diversos.ConnectionStringRFDCAT).MontaColunasSelectSQLProdutosSefaz("")
            SQL &= " from EFDMatrizProdutosSefaz f (nolock)"
            SQL &= " where 1 = 1"
            SQL &= FiltroReferenciaisSQL(cmd)
            If cmbUF.Text <> "<*>" Then
                SQL &= " and f.UF = ?"
                cmd.Parameters.AddWithValue("@UF", cmbUF.Text.Trim)
            End If
            SQL &= FiltroDataSQL(cmd)
            If cmbFiltroData.Text = "Não Aplicados para Produção" Then
                SQL &= " and isnull(f.FlagProducao, '') <> 'S'"
            End If
            SQL &= " order by f.UF, f.Produto, f.VigenciaInicio"
            cmd.CommandText = SQL
            DataAdapter.SelectCommand = cmd
            DataAdapter.Fill(ds, "EFDMatrizProdutosSefaz")
            CriaColunasDataGrid(DataGridView1)
            Dim DadosBindingSource As New BindingSource
            DadosBindingSource.DataSource = ds.Tables("EFDMatrizProdutosSefaz")
            DataGridView1.DataSource = DadosBindingSource
            Dim MatrizProdutos As New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
            MatrizProdutos.AtivarColunasGrid(DataGridView1, chkInter, chkIndustria, chkAtacado, chkVarejo, chkIndustriaInter, chkVarejoInter, chkAtacadoInter)
            btnEditar.Enabled = True
            ' The rows shown are the referential as stored in one UF: they can be copied to another.
            btnCopyPasteUF.Enabled = (DataGridView1.Rows.Count <> 0 And cmbUF.Text <> "<*>")
            Acao = ""
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The date condition of the search for the option chosen in cmbFiltroData, with the date
    ''' typed in txtData as its parameter; empty when no option or no valid date is given.
    ''' </summary>
    Private Function FiltroDataSQL(ByVal Comando As OleDb.OleDbCommand) As String
        ' Periods of the same referential and UF that do not follow one another: a later period
        ' that does not start the day after the end (broken), one that starts before the end
        ' (truncated), or a period without an end (absent). It needs no date.
        If cmbFiltroData.Text = "Vigencia Quebradas, Truncada ou Ausente" Then
            Return " and (f.VigenciaFinal is null" & _
                   " or exists (select 1 from EFDMatrizProdutosSefaz p (nolock) where p.Produto = f.Produto and p.UF = f.UF" & _
                   " and p.VigenciaInicio > f.VigenciaInicio and p.VigenciaInicio <= f.VigenciaFinal)" & _
                   " or (exists (select 1 from EFDMatrizProdutosSefaz p (nolock) where p.Produto = f.Produto and p.UF = f.UF and p.VigenciaInicio > f.VigenciaInicio)" & _
                   " and not exists (select 1 from EFDMatrizProdutosSefaz p (nolock) where p.Produto = f.Produto and p.UF = f.UF and p.VigenciaInicio = dateadd(day, 1, f.VigenciaFinal))))"
        End If
        If Not IsDate(txtData.Text.Trim) Then Return ""
        Dim Data As String = Format(CDate(txtData.Text.Trim), "yyyy-MM-dd")
        Dim Condicao As String = ""
        Select Case cmbFiltroData.Text
            Case "Vigencia Iniciando em ..."
                Condicao = " and f.VigenciaInicio = ?"
            Case "Vigencia Finalizando em ..."
                Condicao = " and f.VigenciaFinal = ?"
            Case "Última Vigência em ..."
                Condicao = " and ? between f.VigenciaInicio and f.VigenciaFinal"
            Case "Vigencia Inicial Posterior a..."
                Condicao = " and f.VigenciaInicio > ?"
            Case "Vigencia Final Posterior a..."
                Condicao = " and f.VigenciaFinal > ?"
            Case "CST com 'XX' Pendentes ..."
                ' Periods in force on the date whose ICMS CST of a segment is still 'XX'.
                Condicao = " and ? between f.VigenciaInicio and f.VigenciaFinal" & _
                           " and 'XX' in (f.SaidaCST0, f.SaidaCST2, f.SaidaCST, f.SaidaCSTInterEst, f.CSTInd, f.CSTAtc, f.CSTVar)"
            Case "Sem Vigência em ..."
                ' Referentials of the UF with no period in force on the date.
                Condicao = " and not exists (select 1 from EFDMatrizProdutosSefaz v (nolock) where v.Produto = f.Produto and v.UF = f.UF" & _
                           " and ? between v.VigenciaInicio and v.VigenciaFinal)"
            Case Else
                Return ""
        End Select
        Comando.Parameters.AddWithValue("@Data", Data)
        Return Condicao
    End Function

    ''' <summary>
    ''' The referential condition of the search: those that start with the NCM typed, or with one
    ''' of the list read by btnMultiplos (txtNCM "&lt;multiplos&gt;"); leaving out those that start
    ''' with the NCM of txtNCMDesconsiderar or one of the list read by btnDesconsiderar.
    ''' </summary>
    Private Function FiltroReferenciaisSQL(ByVal Comando As OleDb.OleDbCommand) As String
        Dim Condicao As String = ""
        Dim Lista As New List(Of String)
        If txtNCM.Text.Trim = "<multiplos>" Then
            Lista = ValoresPrimeiraColuna(DataGridView2)
        Else
            Lista.Add(txtNCM.Text.Trim)
        End If
        If Lista.Count <> 0 Then
            Condicao &= " and (1 = 0"
            For Each Produto As String In Lista
                Condicao &= " or f.Produto like ?"
                Comando.Parameters.AddWithValue("@Produto", Produto & "%")
            Next
            Condicao &= ")"
        End If
        Lista = New List(Of String)
        If txtNCMDesconsiderar.Text.Trim = "<multiplos>" Then
            Lista = ValoresPrimeiraColuna(DataGridView3)
        ElseIf txtNCMDesconsiderar.Text.Trim.Length <> 0 Then
            Lista.Add(txtNCMDesconsiderar.Text.Trim)
        End If
        For Each Produto As String In Lista
            Condicao &= " and f.Produto not like ?"
            Comando.Parameters.AddWithValue("@Desconsiderar", Produto & "%")
        Next
        Return Condicao
    End Function

    ''' <summary>The non-blank values of the first column of a sheet grid, trimmed.</summary>
    Private Function ValoresPrimeiraColuna(ByVal Grid As DataGridView) As List(Of String)
        Dim Valores As New List(Of String)
        If Grid.Columns.Count = 0 Then Return Valores
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow OrElse Linha.Cells(0).Value Is Nothing Then Continue For
            If Linha.Cells(0).Value.ToString.Trim.Length <> 0 Then Valores.Add(Linha.Cells(0).Value.ToString.Trim)
        Next
        Return Valores
    End Function
End Class
