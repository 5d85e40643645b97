Partial Public Class frmNFSE

    ' The list of the inbox's service invoices (table RFDNFS, filled by the XML import) and the
    ' fields that show the invoice clicked; the participant and city searches are those of the
    ' service-invoice screen of TorreNo (frmA100).

    Private Sub frmNFSE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblStatusUsuario.Text = "Usuário: " & MySettingsUsuarioLogin
        Funcoes.CriaComboUF(cmbUF, False)
        cmbIND_OPER.Items.Clear()
        cmbIND_OPER.Items.Add("0-Serviço Contratado pelo Estabelecimento")
        cmbIND_OPER.Items.Add("1-Serviço Prestado pelo Estabelecimento")
        cmbCOD_SIT.Items.Clear()
        cmbCOD_SIT.Items.Add("00-Documento regular")
        cmbCOD_SIT.Items.Add("02-Documento Cancelado")
        cmbCOD_SIT.SelectedIndex = 0
        txtDe.Value = CDate("01/" & Format(Now, "MM/yyyy"))
        txtAte.Value = Now.Date
        cmbTipoOperacao.Items.Clear()
        cmbTipoOperacao.Items.Add("0-Serviço Contratado")
        cmbTipoOperacao.Items.Add("1-Serviço Prestado")
        ' The first character of the item is the TipoOperacao that btnRefresh reads.
        cmbTipoOperacao.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The inbox's invoices of the operation chosen issued between txtDe and txtAte (only the
    ''' number typed in btnNumero while it runs), in the grid.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        If cmbTipoOperacao.Text.Trim.Length = 0 Then
            MsgBox("Selecione o Tipo de Operação", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            Dim vRFD As New TORROREXFuncoes.RFDNFS(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, My.Settings.ConnectionStringDB, CaixaEntrada)
            Dim DS As New DataSet
            vRFD.CarregaNotasRFDNFSParaExportar(DS, Mid(cmbTipoOperacao.Text, 1, 1), txtDe.Text, txtAte.Text)
            Dim Notas As DataView = DS.Tables(0).DefaultView
            If NumeroEspecifico.Trim.Length <> 0 Then
                Notas.RowFilter = "CONVERT(NumeroNFe, 'System.String') = '" & NumeroEspecifico.Trim.Replace("'", "''") & "'"
            End If
            DataGridView1.DataSource = Notas
            FormataDataGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ' The cancellation date only counts for a cancelled invoice.
    Private Sub cmbCOD_SIT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCOD_SIT.SelectedIndexChanged
        Dim Cancelada As Boolean = (cmbCOD_SIT.SelectedIndex = 1)
        lblDataCancelamento.Visible = Cancelada
        txtDataCancelamento.Visible = Cancelada
    End Sub

    ' No table of this program holds the descriptions of the service codes: the description of the
    ' previous invoice is cleared, so it never shows under another invoice's code.
    Private Sub btnCodigoServico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCodigoServico.Click
        lblCodigoServicoDesc.Text = ""
    End Sub

    ''' <summary>The participant's register (table Participante) into the participant's fields; an unknown code opens them for typing.</summary>
    Private Sub txtCOD_PART_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOD_PART.LostFocus
        LimpaDadosParticipante()
        If txtCOD_PART.Text.Trim.Length = 0 Then Exit Sub
        Try
            Using Conexao As New OleDb.OleDbConnection(My.Settings.ConnectionStringDB)
                Using Comando As New OleDb.OleDbCommand("SELECT * FROM Participante WITH (NOLOCK) WHERE CnpjCpf = ?", Conexao)
                    Comando.Parameters.AddWithValue("@CnpjCpf", txtCOD_PART.Text.Trim)
                    Conexao.Open()
                    Using RS As OleDb.OleDbDataReader = Comando.ExecuteReader
                        If Not RS.Read Then
                            gp.Enabled = True
                            Exit Sub
                        End If
                        txtSuframa.Text = RS("Suframa").ToString.Trim
                        txtRazaoSocial.Text = RS("RazaoSocial").ToString.Trim
                        txtEndereco.Text = RS("Endereco").ToString.Trim
                        txtNro.Text = RS("Numero").ToString.Trim
                        txtBairro.Text = RS("Bairro").ToString.Trim
                        txtComplemento.Text = RS("Complemento").ToString.Trim
                        txtCodigoCidade.Text = RS("CodigoCidade").ToString.Trim
                        txtCidade.Text = RS("Cidade").ToString.Trim
                        txtIE.Text = RS("IE").ToString.Trim
                        cmbUF.Text = RS("UF").ToString.Trim
                    End Using
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub LimpaDadosParticipante()
        txtSuframa.Text = ""
        txtRazaoSocial.Text = ""
        txtEndereco.Text = ""
        txtNro.Text = ""
        txtBairro.Text = ""
        txtComplemento.Text = ""
        txtCodigoCidade.Text = ""
        txtCidade.Text = ""
        txtIE.Text = ""
    End Sub

    Private Sub cmdParticipante_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdParticipante.Click
        LimpaDadosParticipante()

        Dim frm99 As New TORROREXFuncoes.frm99
        frm99.Tabela = "Participante"
        frm99.ConnectionStringDB = My.Settings.ConnectionStringDB
        frm99.ShowDialog()
        If frm99.SelecionadoCodigo.Length <> 0 Then
            txtCOD_PART.Text = frm99.SelecionadoCodigo.Trim
            txtRazaoSocial.Text = frm99.SelecionadoDescricao.Trim.ToUpper
            txtCOD_PART_LostFocus(sender, e)
        End If
    End Sub

    Private Sub cmdMunicipio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMunicipio.Click
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione Primeiro o Estado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim frm99 As New TORROREXFuncoes.frm99
        frm99.UF = cmbUF.Text
        frm99.Tabela = "RFDMunicipio"
        frm99.ConnectionStringDB = My.Settings.ConnectionStringDB
        frm99.DescricaoDefault = txtCidade.Text.Trim.ToUpper
        frm99.ShowDialog()
        If frm99.SelecionadoCodigo.Length <> 0 Then
            txtCodigoCidade.Text = frm99.SelecionadoCodigo.Trim
            txtCidade.Text = frm99.SelecionadoDescricao.Trim
        End If
    End Sub

    ' PCC: the PIS, COFINS and CSLL retained, summed.
    Private Sub txtRetencoesPCC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_PIS_RET.TextChanged, txtVL_COFINS_RET.TextChanged, txtCSLL_RET.TextChanged
        txtTotalPCC.Text = Format(TorreNo.A100.Valor(txtVL_PIS_RET.Text) + TorreNo.A100.Valor(txtVL_COFINS_RET.Text) + TorreNo.A100.Valor(txtCSLL_RET.Text), "#,##0.00")
    End Sub

    ' A retained ISS is the whole ISS of the invoice.
    Private Sub txtVL_ISS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVL_ISS.LostFocus
        txtVL_ISS.Text = Format(TorreNo.A100.Valor(txtVL_ISS.Text), "#,##0.00")
        If optISSRetidoS.Checked Then txtValorISSRetido.Text = txtVL_ISS.Text
    End Sub

    ''' <summary>
    ''' Writes the invoices of DS (services rendered, Tipo "1", or taken, "0") to Arquivo: a header
    ''' line with the column names, then one line per invoice, fields separated by ";".
    ''' </summary>
    Private Sub ExportaArquivo(ByVal Arquivo As String, ByVal DS As DataSet, ByVal Tipo As String)
        Dim Tabela As DataTable = DS.Tables(0)
        Using Saida As New IO.StreamWriter(Arquivo, False, System.Text.Encoding.Default)
            Saida.WriteLine(String.Join(";", Tabela.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            For Each Nota As DataRow In Tabela.Rows
                If Tabela.Columns.Contains("TipoOperacao") AndAlso Nota("TipoOperacao").ToString.Trim <> Tipo Then Continue For
                Saida.WriteLine(String.Join(";", Nota.ItemArray.Select(Function(v) If(IsDBNull(v), "", v.ToString.Replace(";", ",").Replace(vbCr, " ").Replace(vbLf, " ").Trim))))
            Next
        End Using
    End Sub

End Class
