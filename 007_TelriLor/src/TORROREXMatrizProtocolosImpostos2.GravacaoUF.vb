Imports System.Data.OleDb
Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    Private Sub btnSalvarUF_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarUF.Click
        Try
            btnSalvarUF.Enabled = False
            DataGridView3.Enabled = False
            If DB.State = ConnectionState.Closed Then DB.Open()

            If Acao = "M" Then
                Dim Transacao As OleDbTransaction = Nothing
                Try
                    If txtProtocoloUF.Text = "" Then
                        MsgBox("Favor Selecionar um Protocolo.", vbCritical)
                        Exit Sub
                    End If

                    Transacao = DB.BeginTransaction()
                    cmd.Transaction = Transacao
                    For x = 0 To DataGridView3.Rows.Count - 1
                        DataGridView3.FirstDisplayedScrollingRowIndex = x
                        Application.DoEvents()

                        SQL = "Insert EFDMatrizProtocolosUF ("
                        SQL = SQL & "Protocolo,"
                        SQL = SQL & "VigenciaInicio,"
                        SQL = SQL & "UFOrigem,"
                        SQL = SQL & "UFDestino,"
                        SQL = SQL & "VigenciaInicioUF,"
                        SQL = SQL & "VigenciaFinalUF,"
                        SQL = SQL & "Ind,"
                        SQL = SQL & "Atc,"
                        SQL = SQL & "Var,"
                        SQL = SQL & "TipoAcordo,"
                        SQL = SQL & "Usuario,"
                        SQL = SQL & "DataHoraAlteracao"
                        SQL = SQL & ") Values ("

                        SQL = SQL + Funcoes.aspas(txtProtocoloUF.Text) & ","
                        SQL = SQL + Funcoes.SQLDate(txtVigenciaInicioProtocoloUF.Text, "S", "DATE") & ","
                        SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("UFOrigem").Value.ToString.Trim) & ","
                        SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("UFDestino").Value.ToString.Trim) & ","
                        SQL = SQL + Funcoes.SQLDate(txtVigenciaInicioUF.Text, "S", "DATE") & ","
                        SQL = SQL + Funcoes.SQLDate(txtVigenciaFinalUF.Text, "S", "DATE") & ","
                        SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("Ind").Value.ToString.Trim) & ","
                        SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("Atc").Value.ToString.Trim) & ","
                        SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("Var").Value.ToString.Trim) & ","
                        SQL = SQL + Funcoes.aspas(cmbTipoAcordoUF.Text) & ","
                        SQL = SQL + Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                        SQL = SQL & "Getdate()"
                        SQL = SQL & ")"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    Next
                    Transacao.Commit()
                Catch ex As OleDbException
                    If Transacao IsNot Nothing Then Transacao.Rollback()
                    MsgBox("Mensagem do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM DE ERRO")
                    Exit Sub
                Catch ex As Exception
                    If Transacao IsNot Nothing Then Transacao.Rollback()
                    MsgBox("Mensagem: " & ex.Message, vbCritical, "MENSAGEM DE ERRO")
                    Exit Sub
                Finally
                    cmd.Transaction = Nothing
                End Try
                btnSalvarExp.Enabled = False
                btnRefreshExp.Enabled = True
                btnExportExcelExp.Enabled = True
                btnUploadExcelExp.Enabled = True

                DataGridView5.Columns.Clear()

                If DB.State = ConnectionState.Open Then DB.Close()

                cmbUFOrigem.Items.Remove("Multiplos")
                cmbUFOrigem.Width = 47
                cmbUFOrigem.SelectedIndex = cmbUFOrigem.FindString("")

                cmbUFDestino.Items.Remove("Multiplos")
                cmbUFDestino.Width = 47
                cmbUFDestino.SelectedIndex = cmbUFDestino.FindString("")

            ElseIf Acao = "N" Then
                If txtProtocoloUF.Text.Trim.Length = 0 Then
                    MsgBox("Favor Selecionar um Protocolo", vbExclamation, )
                    Exit Sub
                End If

                If cmbUFOrigem.Text = "" Then
                    MsgBox("Favor Selecionar a UF de Origem.", vbCritical)
                    Exit Sub
                End If

                If cmbUFDestino.Text = "" Then
                    MsgBox("Favor Selecionar a UF de Destino.", vbCritical)
                    Exit Sub
                End If

                If DB.State = ConnectionState.Closed Then DB.Open()

                SQL = " INSERT EFDMatrizProtocolosUF ("
                SQL = SQL & " Protocolo,"
                SQL = SQL & " VigenciaInicio,"
                SQL = SQL & " UFOrigem,"
                SQL = SQL & " UFDestino,"
                SQL = SQL & " VigenciaInicioUF,"
                SQL = SQL & " VigenciaFinalUF,"
                SQL = SQL & " Ind,"
                SQL = SQL & " Atc,"
                SQL = SQL & " Var,"
                SQL = SQL & " TipoAcordo,"
                SQL = SQL & " Usuario,"
                SQL = SQL & " DataHoraAlteracao"
                SQL = SQL & ") Values ("
                SQL = SQL + Funcoes.aspas(txtProtocoloUF.Text.ToString.Trim) & ","
                SQL = SQL + Funcoes.SQLDate(txtVigenciaInicio.Text.ToString.Trim, "S", "DATE") & ","
                SQL = SQL + Funcoes.aspas(cmbUFOrigem.Text.ToString.Trim) & ","
                SQL = SQL + Funcoes.aspas(cmbUFDestino.Text.ToString.Trim) & ","
                SQL = SQL + Funcoes.SQLDate(txtVigenciaInicioUF.Text.ToString.Trim, "S", "DATE") & ","
                SQL = SQL + Funcoes.SQLDate(txtVigenciaFinalUF.Text.ToString.Trim, "S", "DATE") & ","
                SQL = SQL + Funcoes.aspas(IIf(chkInd.Checked = True, "S", "N")) & ","
                SQL = SQL + Funcoes.aspas(IIf(chkAtc.Checked = True, "S", "N")) & ","
                SQL = SQL + Funcoes.aspas(IIf(chkVar.Checked = True, "S", "N")) & ","
                SQL = SQL + Funcoes.aspas(cmbTipoAcordoUF.Text) & ","
                SQL = SQL + Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                SQL = SQL & "Getdate()"
                SQL = SQL & ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            ElseIf Acao = "I" Then
                For x = 0 To DataGridView3.RowCount - 1
                    SQL = " DELETE FROM EFDMatrizProtocolosUF"
                    SQL = SQL + " WHERE Protocolo = " + Funcoes.aspas(DataGridView3.Rows(x).Cells("Protocolo").Value.ToString.Trim)
                    SQL = SQL + " AND VigenciaInicio = " + Funcoes.SQLDate(DataGridView3.Rows(x).Cells("VigenciaInicio").Value.ToString.Trim, "S", "SMALLDATETIME")
                    SQL = SQL + " AND UFOrigem = " + Funcoes.aspas(DataGridView3.Rows(x).Cells("UFOrigem").Value.ToString.Trim)
                    SQL = SQL + " AND UFDestino = " + Funcoes.aspas(DataGridView3.Rows(x).Cells("UFDestino").Value.ToString.Trim)
                    SQL = SQL + " AND VigenciaInicioUF = " + Funcoes.SQLDate(DataGridView3.Rows(x).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "SMALLDATETIME")
                    SQL = SQL + " AND TipoAcordo = " + Funcoes.aspas(DataGridView3.Rows(x).Cells("TipoAcordo").Value.ToString.Trim)

                    SQL = SQL + " INSERT EFDMatrizProtocolosUF ("
                    SQL = SQL + " Protocolo,"
                    SQL = SQL + " VigenciaInicio,"
                    SQL = SQL + " UFOrigem,"
                    SQL = SQL + " UFDestino,"
                    SQL = SQL + " VigenciaInicioUF,"
                    SQL = SQL + " VigenciaFinalUF,"
                    SQL = SQL + " Ind,"
                    SQL = SQL + " Atc,"
                    SQL = SQL + " Var,"
                    SQL = SQL + " TipoAcordo,"
                    SQL = SQL + " Usuario,"
                    SQL = SQL + " DataHoraAlteracao"
                    SQL = SQL + " ) Values ( "

                    SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("Protocolo").Value.ToString.Trim) & ","
                    SQL = SQL + Funcoes.SQLDate(DataGridView3.Rows(x).Cells("VigenciaInicio").Value.ToString.Trim, "S", "SMALLDATETIME") & ","
                    SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("UFOrigem").Value.ToString.Trim) & ","
                    SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("UFDestino").Value.ToString.Trim) & ","
                    SQL = SQL + Funcoes.SQLDate(DataGridView3.Rows(x).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "SMALLDATETIME") & ","
                    SQL = SQL + Funcoes.SQLDate(DataGridView3.Rows(x).Cells("VigenciaFinalUF").Value.ToString.Trim, "S", "SMALLDATETIME") & ","
                    SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("Ind").Value.ToString.Trim) & ","
                    SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("Atc").Value.ToString.Trim) & ","
                    SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("Var").Value.ToString.Trim) & ","
                    SQL = SQL + Funcoes.aspas(DataGridView3.Rows(x).Cells("TipoAcordo").Value.ToString.Trim) & ","
                    SQL = SQL + Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                    SQL = SQL & "Getdate()"
                    SQL = SQL & " ) "

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Next
            Else
                SQL = " UPDATE EFDMatrizProtocolosUF "
                SQL = SQL + " SET VigenciaFinalUF = " + Funcoes.SQLDate(txtVigenciaFinalUF.Text, "S", "SMALLDATETIME") & ","
                SQL = SQL + " Ind = " + Funcoes.aspas(IIf(chkInd.Checked = True, "S", "N")) & ","
                SQL = SQL + " Atc = " + Funcoes.aspas(IIf(chkAtc.Checked = True, "S", "N")) & ","
                SQL = SQL + " Var = " + Funcoes.aspas(IIf(chkVar.Checked = True, "S", "N")) & ","
                SQL = SQL + " Usuario                         =" + Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                SQL = SQL + " DataHoraAlteracao               = Getdate() "
                SQL = SQL + " WHERE Protocolo = " + Funcoes.aspas(txtProtocoloUF.Text.Trim)
                SQL = SQL + " AND VigenciaInicio = " + Funcoes.SQLDate(txtVigenciaInicio.Text.Trim, "S", "SMALLDATETIME")
                SQL = SQL + " AND UFOrigem = " + Funcoes.aspas(cmbUFOrigem.Text)
                SQL = SQL + " AND UFDestino = " + Funcoes.aspas(cmbUFDestino.Text)
                SQL = SQL + " AND VigenciaInicioUF = " + Funcoes.SQLDate(txtVigenciaInicioUF.Text, "S", "SMALLDATETIME")
                SQL = SQL + " AND TipoAcordo = " + Funcoes.aspas(cmbTipoAcordoUF.Text)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                txtProtocoloExp.Text = txtPesquisarProtocoloUF.Text
                cmbPesqUFOrigemImp.Text = ""
                cmbPesqUFDestinoImp.Text = ""
                txtPesquisaNCM.Text = ""
                If DataGridView5.RowCount = 0 Then
                    MsgBox("Registro Salvo com Sucesso!", vbInformation, "MENSAGEM")
                    Exit Sub
                Else
                    For x = 0 To DataGridView5.RowCount - 1
                        SQL = " UPDATE EFDMatrizProtocolosProdutos "
                        SQL = SQL + " SET VigenciaFinalProduto = " + Funcoes.SQLDate(txtVigenciaFinalUF.Text.Trim, "S", "DATE") & ","
                        SQL = SQL + " Usuario                         =" + Funcoes.aspas(My.Settings.UsuarioLogin) & ","
                        SQL = SQL + " DataHoraAlteracao               = Getdate() "
                        SQL = SQL + " WHERE Protocolo = " + Funcoes.aspas(txtProtocoloUF.Text.Trim)
                        SQL = SQL + " AND VigenciaInicio = " + Funcoes.SQLDate(txtVigenciaInicio.Text.Trim, "S", "SMALLDATETIME")
                        SQL = SQL + " AND TipoAcordo = " + Funcoes.aspas(cmbTipoAcordoUF.Text.Trim)
                        SQL = SQL + " AND UFOrigem = " + Funcoes.aspas(DataGridView5.Rows(x).Cells("UFOrigem").Value.ToString.Trim)
                        SQL = SQL + " AND UFDestino = " + Funcoes.aspas(DataGridView5.Rows(x).Cells("UFDestino").Value.ToString.Trim)
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    Next
                End If
            End If
            MsgBox("Registro Salvo com Sucesso!", vbInformation, "MENSAGEM")
            btnMultiplosUF.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            btnSalvarUF.Enabled = True
            DataGridView3.Enabled = True
        End Try
    End Sub
End Class
