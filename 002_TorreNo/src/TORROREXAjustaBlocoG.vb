''' <summary>
''' Picks the item of an entry document (Buffer_C100/C170 of the inbox) that gives an asset its
''' G130/G140 data. The caller sets the context, ObjetoCIAP and Filtro (the document key), calls
''' btnRefresh_Click and, with several items, shows the screen; btnSelecionar_Click copies the
''' chosen item into ObjetoCIAP.
''' </summary>
Public Class TORROREXAjustaBlocoG
    Inherits System.Windows.Forms.Form

    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public EstaServidorHistorico As String = ""
    Public CriterioPeriodoCalculoBlocoG As String = ""
    Public UF As String = ""
    Public IndAtiv As String = ""
    Public ObjetoCIAP As CIAP
    Public Filtro As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public CaixaEntrada As String = ""
    ''' <summary>With False, items without ICMS are left out of the list.</summary>
    Public ConsiderarNotaSemValorICMS As Boolean

    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSelecionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    Public Sub New()
        ts = New System.Windows.Forms.ToolStrip
        btnSelecionar = New System.Windows.Forms.ToolStripButton("Selecionar")
        btnSair = New System.Windows.Forms.ToolStripButton("Sair")
        DataGridView1 = New System.Windows.Forms.DataGridView
        ts.Name = "ts"
        btnSelecionar.Name = "btnSelecionar"
        btnSair.Name = "btnSair"
        DataGridView1.Name = "DataGridView1"
        ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {btnSelecionar, btnSair})
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.MultiSelect = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
        DataGridView1.BindingContext = New BindingContext
        Controls.Add(DataGridView1)
        Controls.Add(ts)
        ClientSize = New System.Drawing.Size(900, 400)
        StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>Lists the items of the document whose access key (or number) is Filtro.</summary>
    Public Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim SQL As String = "SELECT IND_EMIT, COD_PART, COD_MOD, SER, NUM_DOC, DT_DOC, DT_E_S, CHV_NFE, C170_NUM_ITEM, C170_COD_ITEM, C170_QTD," &
            " C170_UNID = ISNULL(C170_UNID,'UN'), ValorICMS = CONVERT(decimal(12,2), ISNULL(C170_VL_ICMS,0))," &
            " ValorICMS_ST = CONVERT(decimal(12,2), ISNULL(C170_VL_ICMS_ST,0)), ValorFrete = CONVERT(decimal(12,2), ISNULL(C170_VL_FRT,0))" &
            " FROM Buffer_C100 WITH (NOLOCK) WHERE CaixaEntrada = ? AND (CHV_NFE = ? OR NUM_DOC = ?)"
        If Not ConsiderarNotaSemValorICMS Then SQL &= " AND ISNULL(C170_VL_ICMS,0) > 0"
        SQL &= " ORDER BY C170_NUM_ITEM"
        Dim Tabela As New DataTable
        Try
            Using DB As New OleDb.OleDbConnection(MySettingsConnectionStringCENTRALIZADOR)
                Using cmd As New OleDb.OleDbCommand(SQL, DB)
                    cmd.Parameters.AddWithValue("?", CaixaEntrada)
                    cmd.Parameters.AddWithValue("?", Filtro.Trim)
                    cmd.Parameters.AddWithValue("?", Filtro.Trim)
                    DB.Open()
                    Using dtAdapter As New OleDb.OleDbDataAdapter(cmd)
                        dtAdapter.Fill(Tabela)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        DataGridView1.DataSource = Tabela
    End Sub

    ''' <summary>Copies the selected item into ObjetoCIAP and closes.</summary>
    Public Sub btnSelecionar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelecionar.Click
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        Dim Linha As DataGridViewRow = DataGridView1.SelectedRows(0)
        With ObjetoCIAP
            .IND_EMIT = Linha.Cells("IND_EMIT").Value.ToString.Trim
            .COD_PART = Linha.Cells("COD_PART").Value.ToString.Trim
            .COD_MOD = Linha.Cells("COD_MOD").Value.ToString.Trim
            .SERIE = Linha.Cells("SER").Value.ToString.Trim
            .NUM_DOC = Linha.Cells("NUM_DOC").Value.ToString.Trim
            .DT_DOC = Linha.Cells("DT_DOC").Value.ToString.Trim
            .DT_E_S = Linha.Cells("DT_E_S").Value.ToString.Trim
            .CHV_NFE_CTE = Linha.Cells("CHV_NFE").Value.ToString.Trim
            .NUM_ITEM = Linha.Cells("C170_NUM_ITEM").Value.ToString.Trim
            .COD_ITEM = Linha.Cells("C170_COD_ITEM").Value.ToString.Trim
            .QTDE = Linha.Cells("C170_QTD").Value.ToString.Trim
            .UNID = Linha.Cells("C170_UNID").Value.ToString.Trim
            .VL_IMOB_ICMS_OP = CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Linha.Cells("ValorICMS").Value))
            .VL_IMOB_ICMS_ST = CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Linha.Cells("ValorICMS_ST").Value))
            .VL_IMOB_ICMS_FRT = CDec(TORROREXFuncoes.TORROREXMonitorFuncoes.MyVal(Linha.Cells("ValorFrete").Value))
            .VL_IMOB_ICMS_DIF = 0
        End With
        Me.Close()
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
