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
            SQL &= " where f.Produto like ?"
            cmd.Parameters.AddWithValue("@Produto", txtNCM.Text.Trim & "%")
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
End Class
