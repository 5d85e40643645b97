' Sets up the SEFAZ matrix form when it loads. It binds the shared connection and command, then
' shows the Excel buttons only to users that MatrizProdutos approves, and starts with save, edit
' and UF copy disabled. It fills the date-filter and authorized-UF lists, runs a first search, and
' builds the grid's filter structure.
Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form


    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DB.ConnectionString = Diversos.ConnectionStringRFDCAT
        cmd.Connection = DB

        ' Both buttons are hidden first, so they stay hidden unless the user check below returns
        ' True.
        btnUploadExcel.Visible = False
        btnExportExcel.Visible = False

        If New MatrizProdutos(Diversos.ConnectionStringRFDCAT).UsuarioMatrizPRD(My.Settings.UsuarioLogin) = True Then
            btnUploadExcel.Visible = True
            btnExportExcel.Visible = True
        End If

        btnSalvar.Enabled = False
        btnEditar.Enabled = False
        btnCopyPasteUF.Enabled = False
        btnAplicarParaProducao.Visible = False

        GroupBox3.Enabled = True
        GroupBox4.Enabled = True
        chkInter.Enabled = True

        ' Both search and import flags start at zero on every load.
        pesquisasefaz = CByte("0")
        importsefaz = CByte("0")
        dtpData.Value = Date.Now
        '
        cmbFiltroData.Items.Clear()
        cmbFiltroData.Items.Add("<nenhum>")
        cmbFiltroData.Items.Add("Vigencia Iniciando em ...")
        cmbFiltroData.Items.Add("Vigencia Finalizando em ...")
        cmbFiltroData.Items.Add("Última Vigência em ...")
        cmbFiltroData.Items.Add("Vigencia Inicial Posterior a...")
        cmbFiltroData.Items.Add("Vigencia Final Posterior a...")
        cmbFiltroData.Items.Add("CST com 'XX' Pendentes ...")
        cmbFiltroData.Items.Add("Sem Vigência em ...")
        cmbFiltroData.Items.Add("Vigencia Quebradas, Truncada ou Ausente")
        cmbFiltroData.Items.Add("Não Aplicados para Produção")
        cmbFiltroData.SelectedIndex = 0
        '
        cmbUF.Items.Clear()
        cmbUF.Items.Add("<*>")
        ' MatrizUFAutorizado is split on "|" and blank pieces are skipped, so "SP|RJ|" yields
        ' "<*>", "SP", "RJ".
        For i As Integer = 0 To Diversos.MatrizUFAutorizado.Split("|"c).Length - 1
            If Not Diversos.MatrizUFAutorizado.Split("|"c)(i).Trim.Length = 0 Then
                cmbUF.Items.Add(Diversos.MatrizUFAutorizado.Split("|"c)(i).Trim)
            End If
        Next
        If Not cmbUF.Items.Count = 0 Then
            cmbUF.SelectedIndex = 0
        Else
            cmbUF.SelectedIndex = -1
        End If
        cmbUF.Text = "SP"
        '
        '
        If Not FiltroNCMTelaReadOnly.Trim.Length = 0 Then
            ' FindString does a prefix match, and a -1 result leaves no UF selected.
            cmbUF.SelectedIndex = cmbUF.FindString(FiltroUFTelaReadOnly)
            txtNCM.Text = FiltroNCMTelaReadOnly
            ' The preset NCM path passes btnPesquisar as sender, while the other path passes the
            ' form's own sender.
            btnPesquisar_Click(btnPesquisar, e)
        Else
            btnPesquisar_Click(sender, e)
        End If
        '
        '
        FormFiltro.MontaEstruturaFiltros(btnFiltros, DataGridView1, "UF|Produto|VigenciaInicioPK|FlagSalvar|Segmentos|BuscarProtocolo|ProtocolosSalvos|")
    End Sub

End Class
