' Looks up the certificate type for the current identification and handles several invoice-grid,
' date, XML-folder and filter controls of the form. The lookup opens its own OleDb connection on
' each call and always closes it in Finally. The event handlers change only control state on the
' form, and some of them re-raise themselves by setting the Checked property of the box they
' handle.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the trimmed TipoCertificado column of one certificate row, or an empty string when
    ''' no row matches or the query fails, in which case the error is shown in a message box.
    ''' </summary>
    Private Function RetornaTipoCertificado() As String
        Dim TipoCertificado As String = ""
        Dim ConexaoDB2 As System.Data.OleDb.OleDbConnection
        Dim Comando2 As OleDb.OleDbCommand
        Dim DataReader As OleDb.OleDbDataReader
        Dim Comando As String = ""

        ConexaoDB2 = New System.Data.OleDb.OleDbConnection
        Comando2 = New OleDb.OleDbCommand

        ConexaoDB2.ConnectionString = ConnectionStringDB2
        Comando2.Connection = ConexaoDB2
        Comando2.CommandTimeout = 60

        Try
            If ConexaoDB2.State = System.Data.ConnectionState.Closed Then
                ConexaoDB2.Open()
            End If
            Dim mds As String = ""
            Dim vHASH As Byte() = {}
            ' The query keeps certificates whose validity window includes the current server time
            ' and whose CaixaEntrada matches. Among those it keeps only the lowest CNPJ. For
            ' example, valid rows for two CNPJs yield a row for the smaller one.
            Comando = "select top 1 * from RFDCertificadosPublicosClientes with (nolock)"
            Comando &= " where DataFinalValidade >= getdate()"
            Comando &= " and DataInicioValidade <= getdate()"
            Comando &= " and CaixaEntrada = ?"
            Comando &= " and CNPJ = (select min(CNPJ) from RFDCertificadosPublicosClientes with (nolock)"
            Comando &= " where DataFinalValidade >= getdate()"
            Comando &= " and DataInicioValidade <= getdate()"
            Comando &= " and CaixaEntrada = ?)"

            Comando2.CommandText = Comando
            Comando2.Parameters.Clear()
            ' OleDb placeholders are positional, so the same value is added once for each "?" in
            ' the query, in order. Mid takes the first eight characters, or the whole string if it
            ' is shorter.
            Comando2.Parameters.AddWithValue("?", Mid(Identificacao, 1, 8))
            Comando2.Parameters.AddWithValue("?", Mid(Identificacao, 1, 8))
            DataReader = Comando2.ExecuteReader
            If DataReader.Read Then
                TipoCertificado = DataReader.Item("TipoCertificado").ToString.Trim
            End If
            DataReader.Close()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If ConexaoDB2.State = System.Data.ConnectionState.Open Then
                ConexaoDB2.Close()
            End If
        End Try

        Return TipoCertificado

    End Function

    Private Sub btnExcluirFatura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirFatura.Click
        If DataGridFaturas.Rows.Count > 0 Then
            'Excluir?
            If DataGridFaturas.CurrentRow.IsNewRow = False Then
                If MsgBox("Excluir Linha?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = MsgBoxResult.Yes Then
                    DataGridFaturas.Rows.RemoveAt(DataGridFaturas.CurrentCell.RowIndex)
                End If
            End If
            ' Runs whenever the grid has rows, even if the user answered No, so the invoice text
            ' is always rebuilt from the grid.
            txtFaturas.Text = Funcoes.FaturaAjustaParaStringPodendoTrocaNumeroFaturaNFE(DataGridFaturas, "", "")
        End If
    End Sub

    Private Sub txtDataEntradaSaidaApuracao_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDataEntradaSaidaApuracao.TextChanged
        ' TextChanged and Leave both copy the date, so the two fields stay equal while typing and
        ' after leaving the field.
        txtDataEntradaSaida.Text = txtDataEntradaSaidaApuracao.Text
    End Sub

    Private Sub txtDataEntradaSaidaApuracao_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDataEntradaSaidaApuracao.Leave
        txtDataEntradaSaida.Text = txtDataEntradaSaidaApuracao.Text
    End Sub

    Private Sub chkSalvarXML_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSalvarXML.CheckedChanged
        ' Cleared first, so an unchecked box or a cancelled dialog leaves no path. The trailing
        ' backslash lets file names be appended directly.
        lblPathSalvarXML.Text = ""
        If chkSalvarXML.Checked = True Then
            fbd.Description = "Diretorio Para Salvar os XMLs Validados"
            If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                lblPathSalvarXML.Text = fbd.SelectedPath & "\"
            Else
                MsgBox("Nenhuma Pasta/Diretório Selecionado para Gerar os XMLs!", MsgBoxStyle.Information, "MENSAGEM")
                ' Unchecking re-raises this handler, which then only clears the label.
                chkSalvarXML.Checked = False
            End If
        End If
    End Sub

    Private Sub chkFiltroEANTrib_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFiltroEANTrib.CheckedChanged
        If EANCorrente.Trim.Length = 0 Then
            chkFiltroEAN.Checked = False
            Exit Sub
        End If
        If EANTribCorrente.Trim.Length = 0 Then
            ' Unchecking re-enters this handler. The EAN value is still empty, so the handler
            ' exits again.
            chkFiltroEANTrib.Checked = False
            Exit Sub
        End If
        ' The tributary EAN filter excludes the NCM and description filters. Unchecking it
        ' re-enables both checkboxes, but the description text box stays disabled.
        If chkFiltroEANTrib.Checked = True Then
            chkFiltroNCM.Checked = False
            chkFiltroDesc.Checked = False
            txtFiltroDesc.Text = ""
            chkFiltroNCM.Enabled = False
            chkFiltroDesc.Enabled = False
            txtFiltroDesc.Enabled = False
        Else
            chkFiltroNCM.Enabled = True
            chkFiltroDesc.Enabled = True
        End If
    End Sub

End Class
