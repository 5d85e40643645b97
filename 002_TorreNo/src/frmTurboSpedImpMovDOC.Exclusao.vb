Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports TORROREXFuncoes


Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    Private Sub btnExcluirDocSPED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirDocSPED.Click, btnExcluirEcfSPED.Click, btnExcluirSAT.Click
        If OperacaoProibida Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim DataFinal As String = ""
        Dim DataInicio As String = ""

        Dim lastChave As String
        Dim lastNumDoc As String

        If sender.name = "btnExcluirDocSPED" Then
            If DataGridView1.SelectedRows.Count = 0 Then
                MsgBox("Nenhuma Linha Está Selecionada para Esta Operação", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            If MsgBox("Todos os Itens do Documento Selecionado serão Excluídos dos Registros da Movimentação Importada para o SPED!" & vbNewLine & vbNewLine & _
                      "Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        ElseIf sender.name = "btnExcluirEcfSPED" Then
            If txtDe.Text.Trim.Length = 0 Then
                MsgBox("Operações com ECFs exige um Dia ou Faixa de Dias no Filtro", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            DefineRangeDatas(DataInicio, DataFinal)
            If MsgBox("Todos os Itens das ECFs no Período de " & DataInicio & " até " & DataFinal & " serão Excluídos da Movimentação Importada para o SPED!" & vbNewLine & vbNewLine & _
                      "Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        ElseIf sender.name = "btnExcluirSAT" Then
            If DataGridView1.SelectedRows.Count = 0 Then
                MsgBox("Nenhum Registro Está Selecionada para Esta Operação", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            If MsgBox("Todos os Itens do Documento Selecionado serão Excluídos dos Registros da Movimentação Importada para o SPED!" & vbNewLine & vbNewLine & _
                      "Confirma?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.CommandTimeout = 600

            Dim TotalItensExcluidos As String = 0

            If sender.name = "btnExcluirDocSPED" Then

                ProgressBar1.Visible = True
                ProgressBar1.Maximum = DataGridView1.SelectedRows.Count - 1

                lastNumDoc = ""
                lastChave = ""
                Dim lstNotasPresentesCIAP As String = ""
                Dim lastDocKey As String = ""

                For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                    Dim docKey As String = DataGridView1.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim & "|" & _
                                           DataGridView1.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim & "|" & _
                                           DataGridView1.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim & "|" & _
                                           DataGridView1.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim & "|" & _
                                           DataGridView1.SelectedRows.Item(i).Cells("IND_OPER").Value.ToString.Trim & "|" & _
                                           DataGridView1.SelectedRows.Item(i).Cells("IND_EMIT").Value.ToString.Trim & "|" & _
                                           DataGridView1.SelectedRows.Item(i).Cells("Ano").Value.ToString.Trim & "|" & _
                                           DataGridView1.SelectedRows.Item(i).Cells("Mes").Value.ToString.Trim & "|" & _
                                           DataGridView1.SelectedRows.Item(i).Cells("CHV_NFE").Value.ToString.Trim

                    If lastDocKey <> docKey Then

                        lastDocKey = docKey
                        lastNumDoc = DataGridView1.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim
                        lastChave = DataGridView1.SelectedRows.Item(i).Cells("CHV_NFE").Value.ToString.Trim

                        'Verifica se existe Bens vinculado a essa chave
                        Dim Ciap As New CIAP(Diversos.ConnectionStringDB2, _
                                             Diversos.ConnectionStringDB, _
                                             ConnectionStringSPED, _
                                             CaixaEntrada)

                        Dim BemVinculado As String = Ciap.VerificaBemUsoCIAP(lastNumDoc, lastChave)
                        If BemVinculado.Length Then
                            If Not lstNotasPresentesCIAP.Contains(lastChave) Then
                                lstNotasPresentesCIAP &= BemVinculado & vbNewLine
                            End If
                        Else

                            SQL = "exec PrTurboSPEDExcluirDOC "
                            SQL += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                            SQL += " @Ano           = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Ano").Value.ToString.Trim) & ","
                            SQL += " @Mes           = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Mes").Value.ToString.Trim) & ","
                            SQL += " @IND_OPER      = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("IND_OPER").Value.ToString.Trim) & ","
                            SQL += " @IND_EMIT      = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("IND_EMIT").Value.ToString.Trim) & ","
                            SQL += " @COD_PART      = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim) & ","
                            SQL += " @COD_MOD       = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim) & ","
                            SQL += " @SER           = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim) & ","
                            SQL += " @NUM_DOC       = " & Val(DataGridView1.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim) & ","
                            SQL += " @ChaveAcessoDOC = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("CHV_NFE").Value.ToString.Trim) & ","
                            SQL += " @UsuarioImpSPED = " & Funcoes.aspas(Diversos.UsuarioLogin)
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            'Gera Log da Exclusao da Nota na Conferência
                            SQL = "insert into Buffer_C100_LogAlteracao ("
                            SQL += "Usuario,"
                            SQL += "DataHora,"
                            SQL += "Ano,"
                            SQL += "Mes,"
                            SQL += "IND_OPER,"
                            SQL += "COD_PART,"
                            SQL += "COD_MOD,"
                            SQL += "COD_SIT,"
                            SQL += "SER,"
                            SQL += "NUM_DOC,"
                            SQL += "CaixaEntrada,"
                            SQL += "CamposSalvos"
                            SQL += ") values ("
                            SQL += Funcoes.aspas(Diversos.UsuarioLogin) & ","
                            SQL += "GETDATE(),"
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Ano").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Mes").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("IND_OPER").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim) & ","
                            SQL += Val(DataGridView1.SelectedRows.Item(i).Cells("COD_SIT").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim) & ","
                            SQL += Val(DataGridView1.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(CaixaEntrada) & ","
                            SQL += Funcoes.aspas("NOTA EXCLUÍDA - CHAVE DE ACESSO: " & DataGridView1.SelectedRows.Item(i).Cells("CHV_NFE").Value.ToString.Trim)
                            SQL += ")"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            'Remove da Lista de Conferidos para ter que reconferir
                            SQL = "DELETE Buffer_C100_Alteracao_Escrituracao"
                            SQL += " WHERE Ano = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Ano").Value.ToString.Trim)
                            SQL += " AND Mes = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Mes").Value.ToString.Trim)
                            SQL += " AND IND_OPER = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("IND_OPER").Value.ToString.Trim)
                            SQL += " AND COD_PART = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim)
                            SQL += " AND COD_MOD = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim)
                            SQL += " AND COD_SIT = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_SIT").Value.ToString.Trim)
                            SQL += " AND SER = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim)
                            SQL += " AND NUM_DOC = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim)
                            SQL += " AND CaixaEntrada = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("CaixaEntrada").Value.ToString.Trim)
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            'Loga como Alterado
                            SQL = "insert into Buffer_C100_Alteracao_Escrituracao ("
                            SQL += "Usuario,"
                            SQL += "DataHora,"
                            SQL += "Ano,"
                            SQL += "Mes,"
                            SQL += "IND_OPER,"
                            SQL += "COD_PART,"
                            SQL += "COD_MOD,"
                            SQL += "COD_SIT,"
                            SQL += "SER,"
                            SQL += "NUM_DOC,"
                            SQL += "CaixaEntrada,"
                            SQL += "C170_COD_ITEM,"
                            SQL += "C170_DESCR_COMPL,"
                            SQL += "CamposSalvos"
                            SQL += ") values ("
                            SQL += Funcoes.aspas(Diversos.UsuarioLogin) & ","
                            SQL += "GETDATE(),"
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Ano").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Mes").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("IND_OPER").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_PART").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_MOD").Value.ToString.Trim) & ","
                            SQL += Val(DataGridView1.SelectedRows.Item(i).Cells("COD_SIT").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("SER").Value.ToString.Trim) & ","
                            SQL += Val(DataGridView1.SelectedRows.Item(i).Cells("NUM_DOC").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(CaixaEntrada) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("C170_COD_ITEM").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("C170_DESCR_COMPL").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas("NOTA EXCLUÍDA - CHAVE DE ACESSO: " & DataGridView1.SelectedRows.Item(i).Cells("CHV_NFE").Value.ToString.Trim)
                            SQL += ")"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            TotalItensExcluidos += 1
                        End If
                    End If

                    ProgressBar1.Value = i
                    Application.DoEvents()

                Next
                'Reconstitui o Total do Bloco E111 - Para Atualizar os Blocos H010
                Dim E111 As New TORROREXFuncoes.E111(Diversos.ConnectionStringDB2, _
                                   Diversos.ConnectionStringDB, _
                                   ConnectionStringSPED, _
                                   CaixaEntrada)
                E111.ANO = Ano
                E111.MES = Mes
                E111.ReconstituiRegistroE111Geral()

                ProgressBar1.Visible = False
                lblStatus.Visible = False

                If lstNotasPresentesCIAP.Trim.Length Then

                    Dim Msg As Object
                    Msg = "====================================================================================================================" & vbNewLine
                    Msg += "NOTAS PRESENTES DO CIAP - Não é permitida a exclusão" & vbNewLine
                    Msg += "====================================================================================================================" & vbNewLine
                    Msg += vbNewLine
                    Msg += "O Bem precisa estar com o último Tipo do Movimento entre os movimentos de Baixa (BA, AT, PE ou OT)" & vbNewLine
                    Msg += vbNewLine
                    Msg += "--------------------------------------------------------------------------------------------------------------------" & vbNewLine
                    Msg += "NUM. DOC. - CHAVE - COD. ITEM - COD. BEM - TIPO DO BEM - DATA DA IMOBILIZAÇÃO - DESCRIÇÃO " & vbNewLine
                    Msg += "--------------------------------------------------------------------------------------------------------------------" & vbNewLine
                    Msg += lstNotasPresentesCIAP
                    Msg += vbNewLine
                    Msg += vbNewLine

                    Dim frm As New TORROREXFuncoes.frmMsg()
                    frm.TituloTela = "MENSAGEM"
                    frm.Texto = Msg
                    frm.ShowDialog()

                End If

            ElseIf sender.name = "btnExcluirSAT" Then

                ProgressBar1.Visible = True
                ProgressBar1.Maximum = DataGridView1.SelectedRows.Count - 1

                Dim lstNotasPresentesCIAP As String = ""
                Dim NumCFE As String = ""
                Dim NumECF As String = ""

                For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                    If NumCFE <> DataGridView1.SelectedRows.Item(i).Cells("CHV_CFE").Value.ToString.Trim Then

                        NumCFE = DataGridView1.SelectedRows.Item(i).Cells("CHV_CFE").Value.ToString.Trim
                        NumECF = DataGridView1.SelectedRows.Item(i).Cells("NR_SAT").Value.ToString.Trim

                        Dim Ciap As New CIAP(Diversos.ConnectionStringDB2, _
                                             Diversos.ConnectionStringDB, _
                                             ConnectionStringSPED, _
                                             CaixaEntrada)

                        Dim BemVinculado As String = Ciap.VerificaBemUsoCIAP(NumECF, NumCFE)
                        If BemVinculado.Length Then
                            If Not lstNotasPresentesCIAP.Contains(NumCFE) Then
                                lstNotasPresentesCIAP &= BemVinculado & vbNewLine
                            End If
                        Else

                            SQL = "exec PrTurboSPEDExcluirDOC "
                            SQL += " @CaixaEntrada  = " & Funcoes.aspas(CaixaEntrada) & ","
                            SQL += " @COD_MOD       = '59',"
                            SQL += " @ChaveAcessoDOC= " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("CHV_CFE").Value.ToString.Trim) & ","
                            SQL += " @UsuarioImpSPED= " & Funcoes.aspas(Diversos.UsuarioLogin)
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            'Gera Log da Exclusao da Nota na Conferência
                            SQL = "insert into Buffer_C800_LogAlteracao ("
                            SQL += "Usuario,"
                            SQL += "DataHora,"
                            SQL += "Ano,"
                            SQL += "Mes,"
                            SQL += "CaixaEntrada,"
                            SQL += "CHV_CFE,"
                            SQL += "NR_SAT,"
                            SQL += "NUM_CFE,"
                            SQL += "CamposSalvos, "
                            SQL += "COD_SIT,"
                            SQL += "COD_ITEM,"
                            SQL += "Descricao"
                            SQL += ") values ("
                            SQL += Funcoes.aspas(Diversos.UsuarioLogin) & ","
                            SQL += "GETDATE(),"
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Ano").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Mes").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(CaixaEntrada) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("CHV_CFE").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("NR_SAT").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("NUM_CFE").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas("SAT EXCLUÍDO") & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_SIT").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_ITEM").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Descricao").Value.ToString.Trim)
                            SQL += ")"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            'Remove da Lista de Conferidos para ter que reconferir
                            SQL = "DELETE Buffer_C800_Alteracao_Escrituracao "
                            SQL += "WHERE Ano = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Ano").Value.ToString.Trim)
                            SQL += "AND Mes = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Mes").Value.ToString.Trim)
                            SQL += "AND CaixaEntrada = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("CaixaEntrada").Value.ToString.Trim)
                            SQL += "AND CHV_CFE = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("CHV_CFE").Value.ToString.Trim)
                            SQL += "AND NR_SAT = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("NR_SAT").Value.ToString.Trim)
                            SQL += "AND NUM_CFE = " & Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("NUM_CFE").Value.ToString.Trim)
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            'Loga como Alterado
                            SQL = "insert into Buffer_C800_Alteracao_Escrituracao ("
                            SQL += "Usuario,"
                            SQL += "DataHora,"
                            SQL += "Ano,"
                            SQL += "Mes,"
                            SQL += "CaixaEntrada,"
                            SQL += "CHV_CFE,"
                            SQL += "NR_SAT,"
                            SQL += "NUM_CFE,"
                            SQL += "CamposSalvos, "
                            SQL += "COD_SIT,"
                            SQL += "COD_ITEM,"
                            SQL += "Descricao"
                            SQL += ") values ("
                            SQL += Funcoes.aspas(Diversos.UsuarioLogin) & ","
                            SQL += "GETDATE(),"
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Ano").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Mes").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(CaixaEntrada) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("CHV_CFE").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("NR_SAT").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("NUM_CFE").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas("SAT EXCLUÍDO") & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_SIT").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("COD_ITEM").Value.ToString.Trim) & ","
                            SQL += Funcoes.aspas(DataGridView1.SelectedRows.Item(i).Cells("Descricao").Value.ToString.Trim)
                            SQL += ")"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()
                        End If
                    End If

                    TotalItensExcluidos += 1

                    ProgressBar1.Value = i
                    Application.DoEvents()

                Next


                If lstNotasPresentesCIAP.Trim.Length Then

                    Dim Msg As Object
                    Msg = "====================================================================================================================" & vbNewLine
                    Msg += "NOTAS PRESENTES DO CIAP - Não é permitida a exclusão" & vbNewLine
                    Msg += "====================================================================================================================" & vbNewLine
                    Msg += vbNewLine
                    Msg += "O Bem precisa estar com o último Tipo do Movimento entre os movimentos de Baixa (BA, AT, PE ou OT)" & vbNewLine
                    Msg += vbNewLine
                    Msg += "--------------------------------------------------------------------------------------------------------------------" & vbNewLine
                    Msg += "DOC - CHAVE - ITEM - BEM - TIPO - DATA DA IMOBILIZAÇÃO - DESCRIÇÃO " & vbNewLine
                    Msg += "--------------------------------------------------------------------------------------------------------------------" & vbNewLine
                    Msg += lstNotasPresentesCIAP
                    Msg += vbNewLine
                    Msg += vbNewLine

                    Dim frm As New TORROREXFuncoes.frmMsg()
                    frm.TituloTela = "MENSAGEM"
                    frm.Texto = Msg
                    frm.ShowDialog()

                End If

                ProgressBar1.Visible = False
                lblStatus.Visible = False

            ElseIf sender.name = "btnExcluirEcfSPED" Then
                SQL = "exec PrTurboSPEDExcluirDOC "
                SQL += " @CaixaEntrada  = " & Funcoes.aspas(CaixaEntrada) & ","
                SQL += " @COD_MOD       = '2D',"
                SQL += " @Ano           = " & Funcoes.aspas(Ano) & ","
                SQL += " @Mes           = " & Funcoes.aspas(Mes) & ","
                SQL += " @DataInicio    = " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd")) & ","
                SQL += " @DataFinal     = " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd")) & ","
                SQL += " @UsuarioImpSPED= " & Funcoes.aspas(Diversos.UsuarioLogin)
                If txtNroFabricacao.Text.Trim.Length Then
                    SQL += " ,@ECF_FAB = " & Funcoes.aspas(txtNroFabricacao.Text.Trim)
                End If
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            End If

            LimpaGrid()

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

End Class
