' Added to bring the form into the build: the refresh of the association tab and the format of
' its grids, which the other pieces call and no file holds.
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    Private Sub btnRefreshAss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAss.Click
        Dim DS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter

        dtgProtocolosAss.Columns.Clear()
        dtgProtocolosAss.DataSource = Nothing
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = " SELECT Protocolo,"
            SQL &= " VigenciaInicio,"
            SQL &= " VigenciaFinal,"
            SQL &= " TipoAcordo"
            SQL &= " FROM EFDMatrizProtocolos WITH (NOLOCK)"
            If Me.txtPesquisaProtocoloAss.Text.Length > 0 Then
                SQL &= " WHERE Protocolo LIKE ?"
                cmd.Parameters.AddWithValue("@Protocolo", "%" & Me.txtPesquisaProtocoloAss.Text.Trim & "%")
            End If
            SQL &= " ORDER BY Protocolo, VigenciaInicio"
            cmd.CommandText = SQL
            DA.SelectCommand = cmd
            DA.Fill(DS)
            dtgProtocolosAss.DataSource = New DataView(DS.Tables("Table"))
            Call FormataDataGridViewAss(dtgProtocolosAss)
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub FormataDataGridViewAss(ByRef dgv As DataGridView)
        For colIndex As Integer = 0 To dgv.ColumnCount - 1
            dgv.Columns(colIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False
        Dim dgvStyle As New DataGridViewCellStyle()
        dgvStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = dgvStyle
        ' The association is saved for every selected product with every selected UF pair.
        dgv.MultiSelect = (dgv.Name = "dtgProtocolosProdutos" Or dgv.Name = "dtgProtocolosUF")
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    End Sub
End Class
