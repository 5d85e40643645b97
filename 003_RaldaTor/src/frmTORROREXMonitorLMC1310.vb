''' <summary>
''' Daily movement of each tank (R1310) of the inbox through the LMC class: the month, the product
''' and the tank pick the days, which are edited in the grid and saved back.
''' </summary>
Public Class frmTORROREXMonitorLMC1310
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public CaixaEntrada As String = ""
    Public MySettingsEstaServidorHistorico As String = ""

    Private Sub frmTORROREXMonitorLMC1310_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaProdutos()
    End Sub

    Private Sub dtpCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        CarregaProdutos()
    End Sub

    ''' <summary>The products with readings in the month ("&lt;todos&gt;" first); the tanks wait for a product.</summary>
    Private Sub CarregaProdutos()
        cmbTanque.Items.Clear()
        DataGridView1.DataSource = Nothing
        If Not TemConexao() Then Exit Sub
        RegistroDaTela().PopulaComboProdutosTanquesFiltro(cmbProduto, "")
    End Sub

    Private Sub cmbProduto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProduto.SelectedIndexChanged
        DataGridView1.DataSource = Nothing
        If Not TemConexao() Then Exit Sub
        RegistroDaTela().PopulaComboProdutosTanquesFiltro(cmbTanque, cmbProduto.Text)
    End Sub

    Private Sub cmbTanque_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTanque.SelectedIndexChanged
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim Mensagem As String = Consistencias()
        If Mensagem.Length <> 0 Then
            MsgBox(Mensagem, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        DataGridView1.DataSource = Nothing
        If Not TemConexao() Then Exit Sub
        RegistroDaTela().PopulaGridR1310(DataGridView1, cmbTanque.Text.Trim, cmbProduto.Text.Trim)
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        If MsgBox("Deseja Salvar os Registros?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If RegistroDaTela().SalvarRegistroR1310(DataGridView1, "", Me.Name) Then btnRefresh_Click(sender, e)
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If e.RowIndex >= 0 Then CalculaEstoque(DataGridView1.Rows(e.RowIndex))
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        MsgBox("Valor Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The day's stock of the tank: available = opening + receipts; book stock = available - sales;
    ''' the physical closing over the book stock is a gain, under it a loss.
    ''' </summary>
    Private Sub CalculaEstoque(ByVal Linha As DataGridViewRow)
        Dim Disponivel As Decimal = CDec(Funcoes.MyVal(Linha.Cells("ESTQ_ABERTO").Value) + Funcoes.MyVal(Linha.Cells("VOL_ENTR").Value))
        Dim Escritural As Decimal = Disponivel - CDec(Funcoes.MyVal(Linha.Cells("VOL_SAIDAS").Value))
        Dim Diferenca As Decimal = CDec(Funcoes.MyVal(Linha.Cells("FECH_FISICO").Value)) - Escritural
        Linha.Cells("VOL_DISP").Value = Disponivel
        Linha.Cells("ESTQ_ESCR").Value = Escritural
        Linha.Cells("VAL_AJ_PERDA").Value = If(Diferenca < 0, -Diferenca, 0D)
        Linha.Cells("VAL_AJ_GANHO").Value = If(Diferenca > 0, Diferenca, 0D)
    End Sub

    ''' <summary>The LMC of the inbox for the month picked.</summary>
    Private Function RegistroDaTela() As LMC
        Return New LMC(CaixaEntrada, dtpCompetencia.Value.ToString("yyyy"), dtpCompetencia.Value.ToString("MM"))
    End Function

    ''' <summary>The first rule the filter breaks, as the message to show, or "".</summary>
    Private Function Consistencias() As String
        If cmbProduto.Text.Trim.Length = 0 Then Return "Selecione o Produto!"
        If cmbTanque.Text.Trim.Length = 0 Then Return "Selecione o Tanque!"
        Return ""
    End Function

    Private Function TemConexao() As Boolean
        Return My.Settings.ConnectionStringDB.Trim.Length <> 0
    End Function
End Class
