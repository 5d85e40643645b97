Partial Public Class TORROREXMonitorClienteSAT

    ' The screen's start, its exit, the refresh of the CF-e SAT grid and the items of the chosen
    ' coupon. The situation view (RaldaTorSATMapaRes) opens it on one equipment and one day.

    Public Identificacao As String = ""
    Public VisaoSit As Boolean = False
    Public NSerieSAT As String = ""
    Public dataSAT As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub TORROREXMonitorClienteSAT_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' The situation view hands over the end date before the form opens; setting txtDe moves
        ' txtAte (txtDe_ValueChanged), so the handed date is put back after.
        Dim AteInformado As Date = txtAte.Value
        If VisaoSit AndAlso IsDate(dataSAT) Then
            txtDe.Value = CDate(dataSAT)
            txtAte.Value = AteInformado
        Else
            txtDe.Value = New Date(Now.Year, Now.Month, 1)
            txtAte.Value = Now.Date
        End If

        DataGridView1.AutoGenerateColumns = True

        ' The first character is the status the query filters on ("<" = every status).
        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("4-Processadas pela SEFAZ")
        cmbStatus.Items.Add("7-Canceladas")
        cmbStatus.Items.Add("<todos os status>")
        cmbStatus.SelectedIndex = IIf(VisaoSit, cmbStatus.Items.Count - 1, 0)

        If VisaoSit Then btnRefresh_Click(btnRefresh, e)

    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid for the inbox, status and period; NSerieSAT (situation view) and
    ''' NumeroEspecifico (set by btnNumero just before it calls here) narrow it.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            DataGridItens.DataSource = Nothing
            Dim Arquivo As New ArquivoSAT
            Arquivo.PopulaGridSAT(DataGridView1, Identificacao, Mid$(cmbStatus.Text, 1, 1), NSerieSAT, NumeroEspecifico, txtDe.Value, txtAte.Value)

            If DataGridView1.Columns.Count > 0 Then FormataDataGridSAT()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If e.RowIndex < 0 Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Arquivo As New ArquivoSAT
            Arquivo.PopulaGridItensSAT(DataGridItens, Identificacao, DataGridView1.Rows(e.RowIndex).Cells("ChaveAcessoNFE").Value.ToString.Trim)
            If DataGridItens.Columns.Count > 0 Then FormataDataGridItens()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
