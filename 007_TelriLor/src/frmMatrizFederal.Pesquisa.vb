' Added to bring the form into the build: the load, the search and the grid clearing that the
' other pieces call and no file holds.
Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DB.ConnectionString = Diversos.ConnectionStringRFDCAT
        cmd.Connection = DB

        btnUploadExcel.Visible = False
        btnExportExcel.Visible = False
        If New MatrizProdutos(Diversos.ConnectionStringRFDCAT).UsuarioMatrizPRD(My.Settings.UsuarioLogin) = True Then
            btnUploadExcel.Visible = True
            btnExportExcel.Visible = True
        End If

        btnSalvar.Enabled = False
        btnEditar.Enabled = False
        btnAplicarParaProducao.Visible = False
        pesquisafederal = CByte("0")

        cmbFiltroData.Items.Clear()
        cmbFiltroData.Items.Add("<nenhum>")
        cmbFiltroData.Items.Add("Vigencia Iniciando em ...")
        cmbFiltroData.Items.Add("Vigencia Finalizando em ...")
        cmbFiltroData.Items.Add("Última Vigência em ...")
        cmbFiltroData.Items.Add("Vigencia Inicial Posterior a...")
        cmbFiltroData.Items.Add("Vigencia Final Posterior a...")
        cmbFiltroData.Items.Add("Não Aplicados para Produção")
        cmbFiltroData.SelectedIndex = 0

        If Not FiltroNCMTelaReadOnly.Trim.Length = 0 Then
            txtNCM.Text = FiltroNCMTelaReadOnly
        End If
        btnPesquisar_Click(btnPesquisar, e)

        FormFiltro.MontaEstruturaFiltros(btnFiltros, DataGridView1, "Produto|VigenciaInicioPK|FlagSalvar|")
    End Sub

    ''' <summary>
    ''' Removes the columns as well as the data, and the descriptions of the referential shown.
    ''' </summary>
    Private Sub LimpaGrid()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        lblDescricaoCapitulo.Text = ""
        lblDescricaoItem.Text = ""
        lblBebida.Text = ""
        lblDataHoraRevisaoIntegral.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the federal matrix rows whose referential starts with the NCM typed, narrowed by the
    ''' date filter chosen.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        LimpaGrid()
        Dim ds As New DataSet
        Dim DataAdapter As New OleDb.OleDbDataAdapter
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = New MatrizProdutos(Diversos.ConnectionStringRFDCAT).MontaColunasSelectSQLProdutosFederal("")
            SQL &= " from EFDMatrizProdutosFederal f (nolock)"
            SQL &= " where 1 = 1"
            SQL &= FiltroReferenciaisSQL(cmd)
            SQL &= FiltroDataSQL(cmd)
            If cmbFiltroData.Text = "Não Aplicados para Produção" Then
                SQL &= " and isnull(f.FlagProducao, '') <> 'S'"
            End If
            SQL &= " order by f.Produto, f.VigenciaInicio"
            cmd.CommandText = SQL
            DataAdapter.SelectCommand = cmd
            DataAdapter.Fill(ds, "EFDMatrizProdutosFederal")
            Dim DadosBindingSource As New BindingSource
            DadosBindingSource.DataSource = ds.Tables("EFDMatrizProdutosFederal")
            DataGridView1.DataSource = DadosBindingSource
            If DataGridView1.Columns.Count <> 0 Then
                FormataDataGridView()
            End If
            btnEditar.Enabled = True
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

    ''' <summary>
    ''' Checks the grid rows for the federal rules: the start of a period not after its end and the
    ''' IPI framework code (cEnq) matching the IPI CST of each segment (ValidarEnqIPI). Each fault found is added to
    ''' ListaErroGeral; empty means none.
    ''' </summary>
    Private Sub ConsisteDados(ByRef ListaErroGeral As String, ByVal Salvando As Boolean)
        ListaErroGeral = ""
        For Each Linha As DataGridViewRow In DataGridView1.Rows
            ' Saving checks only the rows marked to be saved.
            If Salvando AndAlso Linha.Cells("FlagSalvar").Value.ToString.Trim <> "S" Then Continue For
            Dim Inicio As String = Linha.Cells("VigenciaInicio").Value.ToString.Trim
            Dim Final As String = Linha.Cells("VigenciaFinal").Value.ToString.Trim
            If Not IsDate(Inicio) Or Not IsDate(Final) Then
                ListaErroGeral &= AdicionaMensagemErro(Linha, " - Vigência Inválida")
            ElseIf CDate(Inicio) > CDate(Final) Then
                ListaErroGeral &= AdicionaMensagemErro(Linha, " - Vigência Inicial Posterior à Final")
            End If
            ' The framework code is one per row and must suit the IPI CST of every segment filled
            ' (CSTIpi0 industry, CSTIpi2 wholesale, CSTIpi retail).
            Dim cEnq As String = Linha.Cells("cEnq").Value.ToString.Trim
            For Each Coluna As String In New String() {"CSTIpi0", "CSTIpi2", "CSTIpi"}
                Dim CSTIpi As String = Linha.Cells(Coluna).Value.ToString.Trim
                If cEnq.Length <> 0 AndAlso CSTIpi.Length <> 0 AndAlso Not ValidarEnqIPI(cEnq, CSTIpi) Then
                    ListaErroGeral &= AdicionaMensagemErro(Linha, " - Enquadramento IPI " & cEnq & " Inválido para o " & Coluna & " " & CSTIpi)
                End If
            Next
        Next
    End Sub
End Class
