Partial Public Class frmE111

    ''' <summary>
    ''' Reloads the E112 grid with the documents of the adjustment code and origin on screen, for
    ''' the period chosen.
    ''' </summary>
    Private Sub btnE112Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE112Refresh.Click
        LimpaTela("E112")
        PopulaGridFilhoE111(Me.dtgE112, "SELECT COD_AJ_APUR, OrigemTela, NUM_DA, NUM_PROC, IND_PROC, PROC, TXT_COMPL FROM E112 WITH (NOLOCK)", "")
    End Sub

    ''' <summary>
    ''' Reloads the E113 grid with the fiscal documents of the adjustment code and origin on
    ''' screen, for the period chosen.
    ''' </summary>
    Private Sub btnE113Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE113Refresh.Click
        LimpaTela("E113")
        PopulaGridFilhoE111(Me.dtgE113, "SELECT COD_AJ_APUR, OrigemTela, COD_PART, COD_MOD, SER, SUB, NUM_DOC, DT_DOC, COD_ITEM, NUM_ITEM, VL_AJ_ITEM, CHV_DOCe FROM E113 WITH (NOLOCK)", " ORDER BY NUM_DOC, NUM_ITEM")
    End Sub

    ''' <summary>
    ''' Fills dgv with the rows of a child table of E111 (E112, E113) of this entry box, period,
    ''' code (first 8 characters of the combo) and origin.
    ''' </summary>
    Private Sub PopulaGridFilhoE111(ByVal dgv As DataGridView, ByVal SelectFrom As String, ByVal OrderBy As String)
        Try
            dgv.Columns.Clear()
            Using Conexao As New System.Data.OleDb.OleDbConnection(Me.ConnectionStringSPED)
                Using Comando As New System.Data.OleDb.OleDbCommand(SelectFrom & " WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ_APUR = ? AND OrigemTela = ?" & OrderBy, Conexao)
                    Comando.Parameters.AddWithValue("CaixaEntrada", Me.CaixaEntrada)
                    Comando.Parameters.AddWithValue("ANO", Me.dtpCompetencia.Value.Year)
                    Comando.Parameters.AddWithValue("MES", Me.dtpCompetencia.Value.Month)
                    Comando.Parameters.AddWithValue("COD_AJ_APUR", Mid(Me.cmbE111CodigoAjuste.Text, 1, 8))
                    Comando.Parameters.AddWithValue("OrigemTela", CInt(Val(Me.txtOrigemTela.Text)))
                    Dim Tabela As New DataTable
                    Using Adaptador As New System.Data.OleDb.OleDbDataAdapter(Comando)
                        Adaptador.Fill(Tabela)
                    End Using
                    dgv.DataSource = Tabela
                End Using
            End Using
            If dgv.RowCount > 0 Then Me.FormataDataGridView(dgv)
        Catch ObjError As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ObjError.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

End Class
