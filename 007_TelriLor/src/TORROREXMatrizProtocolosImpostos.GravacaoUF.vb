Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

#Region "Declarações Gerais"

    ''Funcões Chamadas

    ''Banco de Dados   

#End Region

#Region "Botão Salvar UF"

    'Salvar o protocolo, os NCMs continuarão vazios
    Private Sub btnSalvarUF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarUF.Click

        Try
            btnSalvarUF.Enabled = False
            DataGridView3.Enabled = False
            If MsgBox("Deseja Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then Exit Sub

            If DB.State = ConnectionState.Closed Then DB.Open()

            'Se estamos Inserindo uma UF faça o comando abaixo
            If Acao = "M" Then

                Dim Linha As Integer
                Dim Transacao As OleDbTransaction = Nothing

                Try

                    If txtProtocoloUF.Text = "" Then

                        MsgBox("Favor Selecionar um Protocolo.", MsgBoxStyle.Critical)

                        Exit Sub

                    End If

                    Transacao = DB.BeginTransaction()
                    cmd.Transaction = Transacao

                    For Linha = 0 To DataGridView3.Rows.Count - 1

                        'Aqui esta uma pequena gambiarra, essa rotina acessa a grid com o numero da linha
                        'e conforme passa pelo for das linhas, a linha linha é incrementada e a rotina funciona
                        DataGridView3.FirstDisplayedScrollingRowIndex = Linha
                        Application.DoEvents()

                        'Consulta
                        SQL = "Insert EFDMatrizProtocolosUF ("
                        SQL &= "Protocolo,"
                        SQL &= "VigenciaInicio,"
                        SQL &= "UFOrigem,"
                        SQL &= "UFDestino,"
                        SQL &= "VigenciaInicioUF,"
                        SQL &= "VigenciaFinalUF,"
                        SQL &= "Ind,"
                        SQL &= "Atc,"
                        SQL &= "Var,"
                        SQL &= "TipoAcordo"
                        SQL &= ") Values ("
                        SQL &= Funcoes.aspas(txtProtocoloUF.Text) & ","
                        SQL &= Funcoes.SQLDate(txtVigenciaInicioProtocoloUF.Text, "S", "DATE") & ","
                        SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("UFOrigem").Value.ToString.Trim) & ","
                        SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("UFDestino").Value.ToString.Trim) & ","
                        SQL &= Funcoes.SQLDate(txtVigenciaInicioUF.Text, "S", "DATE") & ","
                        SQL &= Funcoes.SQLDate(txtVigenciaFinalUF.Text, "S", "DATE") & ","
                        SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("Ind").Value.ToString.Trim) & ","
                        SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("Atc").Value.ToString.Trim) & ","
                        SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("Var").Value.ToString.Trim) & ","
                        SQL &= Funcoes.aspas(cmbTipoAcordoUF.Text)
                        SQL &= ")"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                    Next

                    Transacao.Commit()

                Catch ex As OleDbException
                    If Transacao IsNot Nothing Then Transacao.Rollback()
                    MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                    Exit Sub
                Catch ex As Exception
                    If Transacao IsNot Nothing Then Transacao.Rollback()
                    MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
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

                'Remove a palavra Multiplos do combo
                cmbUFOrigem.Items.Remove("Multiplos")
                cmbUFOrigem.Width = 47

                'Seleciona o item em Branco
                cmbUFOrigem.SelectedIndex = cmbUFOrigem.FindString("")

                'Remove a palavra Multiplos do combo
                cmbUFDestino.Items.Remove("Multiplos")
                cmbUFDestino.Width = 47

                'Seleciona o item em Branco
                cmbUFDestino.SelectedIndex = cmbUFDestino.FindString("")

            ElseIf Acao = "N" Then

                If txtProtocoloUF.Text.Trim = "" Then
                    MsgBox("Favor Selecionar um Protocolo", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If

                If cmbUFOrigem.Text = "" Then
                    MsgBox("Favor Selecionar a UF de Origem.", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                If cmbUFDestino.Text = "" Then
                    MsgBox("Favor Selecionar a UF de Destino.", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                If DB.State = ConnectionState.Closed Then DB.Open()

                SQL = " INSERT EFDMatrizProtocolosUF ("
                SQL &= " Protocolo,"
                SQL &= " VigenciaInicio,"
                SQL &= " UFOrigem,"
                SQL &= " UFDestino,"
                SQL &= " VigenciaInicioUF,"
                SQL &= " VigenciaFinalUF,"
                SQL &= " Ind,"
                SQL &= " Atc,"
                SQL &= " Var,"
                SQL &= " TipoAcordo"
                SQL &= ") Values ("
                SQL &= Funcoes.aspas(txtProtocoloUF.Text.ToString.Trim) & ","
                SQL &= Funcoes.SQLDate(txtVigenciaInicioProtocoloUF.Text.ToString.Trim, "S", "DATE") & ","
                SQL &= Funcoes.aspas(cmbUFOrigem.Text.ToString.Trim) & ","
                SQL &= Funcoes.aspas(cmbUFDestino.Text.ToString.Trim) & ","
                SQL &= Funcoes.SQLDate(txtVigenciaInicioUF.Text.ToString.Trim, "S", "DATE") & ","
                SQL &= Funcoes.SQLDate(txtVigenciaFinalUF.Text.ToString.Trim, "S", "DATE") & ","
                SQL &= Funcoes.aspas(IIf(chkInd.Checked = True, "S", "N")) & ","
                SQL &= Funcoes.aspas(IIf(chkAtc.Checked = True, "S", "N")) & ","
                SQL &= Funcoes.aspas(IIf(chkVar.Checked = True, "S", "N")) & ","
                SQL &= Funcoes.aspas(cmbTipoAcordoUF.Text)
                SQL &= ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            ElseIf Acao = "I" Then

                Dim Linha As Integer

                For Linha = 0 To DataGridView3.RowCount - 1

                    SQL = " DELETE FROM EFDMatrizProtocolosUF"
                    SQL &= " WHERE Protocolo = " & Funcoes.aspas(DataGridView3.Rows(Linha).Cells("Protocolo").Value.ToString.Trim)
                    SQL &= " AND VigenciaInicio = " & Funcoes.SQLDate(DataGridView3.Rows(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "SMALLDATETIME")
                    SQL &= " AND UFOrigem = " & Funcoes.aspas(DataGridView3.Rows(Linha).Cells("UFOrigem").Value.ToString.Trim)
                    SQL &= " AND UFDestino = " & Funcoes.aspas(DataGridView3.Rows(Linha).Cells("UFDestino").Value.ToString.Trim)
                    SQL &= " AND VigenciaInicioUF = " & Funcoes.SQLDate(DataGridView3.Rows(Linha).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "SMALLDATETIME")
                    SQL &= " AND TipoAcordo = " & Funcoes.aspas(DataGridView3.Rows(Linha).Cells("TipoAcordo").Value.ToString.Trim)


                    SQL &= " INSERT EFDMatrizProtocolosUF ("
                    SQL &= " Protocolo,"
                    SQL &= " VigenciaInicio,"
                    SQL &= " UFOrigem,"
                    SQL &= " UFDestino,"
                    SQL &= " VigenciaInicioUF,"
                    SQL &= " VigenciaFinalUF,"
                    SQL &= " Ind,"
                    SQL &= " Atc,"
                    SQL &= " Var,"
                    SQL &= " TipoAcordo"
                    SQL &= " ) Values ( "
                    SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("Protocolo").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDate(DataGridView3.Rows(Linha).Cells("VigenciaInicio").Value.ToString.Trim, "S", "SMALLDATETIME") & ","
                    SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("UFOrigem").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("UFDestino").Value.ToString.Trim) & ","
                    SQL &= Funcoes.SQLDate(DataGridView3.Rows(Linha).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "SMALLDATETIME") & ","
                    SQL &= Funcoes.SQLDate(DataGridView3.Rows(Linha).Cells("VigenciaFinalUF").Value.ToString.Trim, "S", "SMALLDATETIME") & ","
                    SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("Ind").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("Atc").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("Var").Value.ToString.Trim) & ","
                    SQL &= Funcoes.aspas(DataGridView3.Rows(Linha).Cells("TipoAcordo").Value.ToString.Trim)
                    SQL &= " ) "

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                Next

            Else

                SQL = " UPDATE EFDMatrizProtocolosUF "
                SQL &= " SET VigenciaFinalUF = " & Funcoes.SQLDate(txtVigenciaFinalUF.Text, "S", "SMALLDATETIME") & ","
                SQL &= " Ind = " & Funcoes.aspas(IIf(chkInd.Checked = True, "S", "N")) & ","
                SQL &= " Atc = " & Funcoes.aspas(IIf(chkAtc.Checked = True, "S", "N")) & ","
                SQL &= " Var = " & Funcoes.aspas(IIf(chkVar.Checked = True, "S", "N"))
                SQL &= " WHERE Protocolo = " & Funcoes.aspas(txtProtocoloUF.Text.Trim)
                SQL &= " AND VigenciaInicio = " & Funcoes.SQLDate(txtVigenciaInicioProtocoloUF.Text.Trim, "S", "SMALLDATETIME")
                SQL &= " AND UFOrigem = " & Funcoes.aspas(cmbUFOrigem.Text)
                SQL &= " AND UFDestino = " & Funcoes.aspas(cmbUFDestino.Text)
                SQL &= " AND VigenciaInicioUF = " & Funcoes.SQLDate(txtVigenciaInicioUF.Text, "S", "SMALLDATETIME")
                SQL &= " AND TipoAcordo = " & Funcoes.aspas(cmbTipoAcordoUF.Text)

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                txtProtocoloExp.Text = txtPesquisarProtocoloUF.Text

                cmbPesqUFOrigemImp.Text = ""
                cmbPesqUFDestinoImp.Text = ""
                txtPesquisaNCM.Text = ""

                Call btnRefreshExp_Click(sender, e)


                If DataGridView5.RowCount = 0 Then

                    MsgBox("UF Salva Com Sucesso, Porém Não Existem Produtos Vinculados ao Protocolo.", MsgBoxStyle.Information, "MENSAGEM")

                    Exit Sub

                End If

                'Grava a Vigencia Final no item, aqui há problemas pois quando salvamos 
                'o protocolo pela segunda vez, a nova linha da tabela não tem as informações
                'sobre a UF de destino e origem, ou ambas. Esta rotina irá atualizar para toda a tabela que tenha a mesma UF de origem
                'enquanto uma nova UF deverá ser relacionada com os ncms também, pois as alíquotas podem ter sofrido alterações
                'para outras ufs diferentes das ja existentes, desta forma não seria preciso fazer o update desta forma
                'os dados da grid estão carregados com todas as informações necessários e podem ser recuperados da grid DataGridView5
                Dim Linha As Integer

                For Linha = 0 To DataGridView5.RowCount - 1

                    SQL = " UPDATE EFDMatrizProtocolosProdutos "
                    SQL &= " SET VigenciaFinalProduto = " & Funcoes.SQLDate(txtVigenciaFinalUF.Text.Trim, "S", "DATE")
                    SQL &= " WHERE Protocolo = " & Funcoes.aspas(txtProtocoloUF.Text.Trim)
                    SQL &= " AND VigenciaInicio = " & Funcoes.SQLDate(txtVigenciaInicioProtocoloUF.Text.Trim, "S", "SMALLDATETIME")
                    SQL &= " AND TipoAcordo = " & Funcoes.aspas(cmbTipoAcordoUF.Text.Trim)
                    SQL &= " AND UFOrigem = " & Funcoes.aspas(DataGridView5.Rows(Linha).Cells("UFOrigem").Value.ToString.Trim)
                    SQL &= " AND UFDestino = " & Funcoes.aspas(DataGridView5.Rows(Linha).Cells("UFDestino").Value.ToString.Trim)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                Next

            End If

            MsgBox("Registro Salvo com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            'Atualiza todas as unidades da federação que foram relacionadas
            Call btnRefreshUF_Click(sender, e)

            btnMultiplosUF.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            btnSalvarUF.Enabled = True
            DataGridView3.Enabled = True
        End Try



    End Sub

#End Region

End Class
