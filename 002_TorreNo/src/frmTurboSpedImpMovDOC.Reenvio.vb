Imports TORROREXFuncoes.Funcoes
Imports TORROREXFuncoes

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    Private Sub btnReenviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReenviar.Click

        If OperacaoProibida Then MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        If Me.DataGridView1.SelectedRows.Count = 0 Then MsgBox("Não Existem Registro(s) Relacionados para Reenviar", MsgBoxStyle.Critical, "MENSAGEM") : Exit Sub
        If MsgBox("Reenviar o(s) Registro(s) Agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim Ano, Mes As String
        Dim strIndEmit, strCodPart, strSer, strNumDoc As String

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            Ano = Format(Me.txtCompetencia.Value.Year, "0000")
            Mes = Format(Me.txtCompetencia.Value.Month, "00")

            strIndEmit = ""
            strCodPart = ""
            strSer = ""
            strNumDoc = ""
            Me.ProgressBar1.Visible = True
            Me.ProgressBar1.Maximum = Me.DataGridView1.Rows.Count - 1
            Application.DoEvents()

            Dim Empresa As String = ""
            Dim sCompl As String = ""

            If TipoDocumento = "55" Then

                For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1

                    Dim Achei As Boolean = False

                    Dim arrIndEmit() As String = strIndEmit.Split("|")
                    Dim arrCodPart() As String = strCodPart.Split("|")
                    Dim arrSer() As String = strSer.Split("|")
                    Dim arrNumDoc() As String = strNumDoc.Split("|")

                    For Ocorrencia As Integer = 0 To arrIndEmit.Count - 1
                        If arrIndEmit(Ocorrencia) = Me.DataGridView1.SelectedRows(i).Cells("IND_EMIT").Value.ToString.Trim Then
                            If arrCodPart(Ocorrencia) = Me.DataGridView1.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim Then
                                If arrSer(Ocorrencia) = Me.DataGridView1.SelectedRows(i).Cells("SER").Value.ToString.Trim Then
                                    If arrNumDoc(Ocorrencia) = Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim Then
                                        Achei = True
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next

                    If Not Achei Then

                        SQL = "SELECT Registro = 'E113', OrigemTela, Qtde = COUNT(*) FROM e113"
                        SQL = SQL + " WHERE Ano = " & Val(Ano)
                        SQL = SQL + " AND   Mes = " & Val(Mes)
                        SQL = SQL + " AND   IND_OPER = " & aspas(IND_OPER)
                        SQL = SQL + " AND   CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL + " AND   COD_PART = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim)
                        SQL = SQL + " AND   IND_OPER = " & aspas(IND_OPER)
                        SQL = SQL + " AND   COD_MOD = " & aspas(TipoDocumento)
                        SQL = SQL + " AND   SER = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("SER").Value.ToString.Trim)
                        SQL = SQL + " AND   NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim)
                        SQL = SQL + " AND OrigemTela not in ('98','99')"
                        SQL = SQL + " group by OrigemTela"

                        SQL = SQL + " UNION "

                        SQL = SQL + " SELECT Registro = 'C197', OrigemTela, Qtde = COUNT(*) FROM C197"
                        SQL = SQL + " WHERE Ano = " & Val(Ano)
                        SQL = SQL + " AND   Mes = " & Val(Mes)
                        SQL = SQL + " AND   IND_OPER = " & aspas(IND_OPER)
                        SQL = SQL + " AND   CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL + " AND   COD_PART = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim)
                        SQL = SQL + " AND   IND_OPER = " & aspas(IND_OPER)
                        SQL = SQL + " AND   COD_MOD = " & aspas(TipoDocumento)
                        SQL = SQL + " AND   SER = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("SER").Value.ToString.Trim)
                        SQL = SQL + " AND   NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim)
                        SQL = SQL + " AND OrigemTela not in ('98','99')"
                        SQL = SQL + " group by OrigemTela"

                        cmd.CommandTimeout = 600
                        cmd.CommandText = SQL
                        RS = cmd.ExecuteReader
                        Do While RS.Read
                            If RS("Qtde") > 0 Then
                                sCompl = sCompl + "NUM_DOC: " & Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim & " - Ajuste: " & RS("Registro") & " - OrigemTela: " & RS("OrigemTela") & vbNewLine
                            End If
                        Loop
                        RS.Close()

                    End If

                    Dim Complemento As String = ""

                    If strIndEmit.Trim.Length = 0 Then
                        Complemento = ""
                    Else
                        Complemento = "|"
                    End If
                    strIndEmit = strIndEmit & Complemento & Me.DataGridView1.SelectedRows(i).Cells("IND_EMIT").Value.ToString.Trim
                    strCodPart = strCodPart & Complemento & Me.DataGridView1.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                    strSer = strSer & Complemento & Me.DataGridView1.SelectedRows(i).Cells("SER").Value.ToString.Trim
                    strNumDoc = strNumDoc & Complemento & Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                Next

                If sCompl.Trim <> "" Then
                    MsgBox("Aviso!" & vbNewLine & " Algumas Notas Selecionadas Possuem Lançamentos de Ajustes!", MsgBoxStyle.Exclamation, "AVISO")
                    Dim objMsg As New frmMsg
                    objMsg.Texto = sCompl
                    objMsg.ShowDialog()
                    If MsgBox("Deseja Prosseguir com a Ação?", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

            End If

            If TipoDocumento <> "2D" Then

                strIndEmit = ""
                strCodPart = ""
                strSer = ""
                strNumDoc = ""

                For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1
                    Me.ProgressBar1.Value = i
                    Application.DoEvents()

                    Dim Achei As Boolean = False

                    Dim arrIndEmit() As String = strIndEmit.Split("|")
                    Dim arrCodPart() As String = strCodPart.Split("|")
                    Dim arrSer() As String = strSer.Split("|")
                    Dim arrNumDoc() As String = strNumDoc.Split("|")

                    For Ocorrencia As Integer = 0 To arrIndEmit.Count - 1
                        If arrIndEmit(Ocorrencia) = Me.DataGridView1.SelectedRows(i).Cells("IND_EMIT").Value.ToString.Trim Then
                            If arrCodPart(Ocorrencia) = Me.DataGridView1.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim Then
                                If arrSer(Ocorrencia) = Me.DataGridView1.SelectedRows(i).Cells("SER").Value.ToString.Trim Then
                                    If arrNumDoc(Ocorrencia) = Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim Then
                                        Achei = True
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next

                    If Not Achei Then
                        SQL = "insert Buffer_C100_Erros (Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, DataHoraValidacao, ColecaoErros)"
                        SQL = SQL + " select Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, getdate(), "
                        SQL = SQL + " ColecaoErros = '<Erro:X:099> Reenviado Novamente Por Opçao do Operador'"
                        SQL = SQL + " from Buffer_C100"
                        SQL = SQL + " where CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL + " and Ano = " & aspas(Ano)
                        SQL = SQL + " and Mes = " & aspas(Mes)
                        SQL = SQL + " and Status = " & aspas("C")
                        SQL = SQL + " and COD_MOD = " & aspas(TipoDocumento)
                        SQL = SQL + " and IND_EMIT = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("IND_EMIT").Value.ToString.Trim)
                        SQL = SQL + " and COD_PART = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim)
                        SQL = SQL + " and SER = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("SER").Value.ToString.Trim)
                        SQL = SQL + " and NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim)
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        SQL = "update Buffer_C100 with (rowlock) set "
                        SQL = SQL + "Status = " & aspas("I")
                        SQL = SQL + " where CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL + " and Ano = " & aspas(Ano)
                        SQL = SQL + " and Mes = " & aspas(Mes)
                        SQL = SQL + " and Status = " & aspas("C")
                        SQL = SQL + " and COD_MOD = " & aspas(TipoDocumento)
                        SQL = SQL + " and IND_EMIT = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("IND_EMIT").Value.ToString.Trim)
                        SQL = SQL + " and COD_PART = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim)
                        SQL = SQL + " and SER = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("SER").Value.ToString.Trim)
                        SQL = SQL + " and NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim)
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        Dim Complemento As String = ""

                        If strIndEmit.Trim.Length = 0 Then
                            Complemento = ""
                        Else
                            Complemento = "|"
                        End If
                        strIndEmit = strIndEmit & Complemento & Me.DataGridView1.SelectedRows(i).Cells("IND_EMIT").Value.ToString.Trim
                        strCodPart = strCodPart & Complemento & Me.DataGridView1.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                        strSer = strSer & Complemento & Me.DataGridView1.SelectedRows(i).Cells("SER").Value.ToString.Trim
                        strNumDoc = strNumDoc & Complemento & Me.DataGridView1.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim

                    End If

                Next

            End If


            If TipoDocumento = "2D" Then
                For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1

                    Me.ProgressBar1.Value = i
                    Application.DoEvents()

                    Dim Achei As Boolean = False

                    SQL = "SELECT 1 FROM Buffer_C400_Erros"
                    SQL += " WHERE Ano = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("Ano").Value.ToString.Trim)
                    SQL += " AND Mes = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("Mes").Value.ToString.Trim)
                    SQL += " AND CaixaEntrada = " & aspas(CaixaEntrada)
                    SQL = SQL + " AND C405_DT_DOC = " & SQLDate(Me.DataGridView1.SelectedRows(i).Cells("C405_DT_DOC").Value.ToString.Trim, "S", "")
                    SQL += " AND ECF_FAB = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("ECF_FAB").Value.ToString.Trim)
                    SQL += " AND C420_COD_TOT_PAR = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C420_COD_TOT_PAR").Value.ToString.Trim)
                    SQL += " AND C460_NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C460_NUM_DOC").Value.ToString.Trim)
                    SQL += " AND C470_COD_ITEM = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C470_COD_ITEM").Value.ToString.Trim)
                    cmd.CommandText = SQL
                    RS = cmd.ExecuteReader
                    If RS.Read Then
                        Achei = True
                    End If
                    RS.Close()
                    If Not Achei Then
                        SQL = "insert Buffer_C400_Erros (Ano, Mes, CaixaEntrada, COD_MOD, ECF_FAB, C405_DT_DOC, C420_COD_TOT_PAR, C460_NUM_DOC, C470_COD_ITEM, DataHoraValidacao, ColecaoErros)"
                        SQL = SQL + " select Ano, Mes, CaixaEntrada, COD_MOD, ECF_FAB, C405_DT_DOC, C420_COD_TOT_PAR, C460_NUM_DOC, C470_COD_ITEM, getdate(), "
                        SQL = SQL + " ColecaoErros = '<Erro:X:099> Reenviado Novamente Por Opçao do Operador'"
                        SQL = SQL + " from Buffer_C400"
                        SQL = SQL + " where CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL + " and Ano = " & aspas(Ano)
                        SQL = SQL + " and Mes = " & aspas(Mes)
                        SQL = SQL + " and Status = " & aspas("C")
                        SQL = SQL + " and COD_MOD = " & aspas(TipoDocumento)
                        SQL = SQL + " AND C405_DT_DOC = " & SQLDate(Me.DataGridView1.SelectedRows(i).Cells("C405_DT_DOC").Value.ToString.Trim, "S", "")
                        SQL += " AND ECF_FAB = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("ECF_FAB").Value.ToString.Trim)
                        SQL += " AND C420_COD_TOT_PAR = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C420_COD_TOT_PAR").Value.ToString.Trim)
                        SQL += " AND C460_NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C460_NUM_DOC").Value.ToString.Trim)
                        SQL += " AND C470_COD_ITEM = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C470_COD_ITEM").Value.ToString.Trim)
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        SQL = "update Buffer_C400 with (rowlock) set "
                        SQL = SQL + "Status = " & aspas("I")
                        SQL = SQL + " where CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL + " and Ano = " & aspas(Ano)
                        SQL = SQL + " and Mes = " & aspas(Mes)
                        SQL = SQL + " and Status = " & aspas("C")
                        SQL = SQL + " and COD_MOD = " & aspas(TipoDocumento)
                        SQL = SQL + " AND C405_DT_DOC = " & SQLDate(Me.DataGridView1.SelectedRows(i).Cells("C405_DT_DOC").Value.ToString.Trim, "S", "")
                        SQL += " AND ECF_FAB = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("ECF_FAB").Value.ToString.Trim)
                        SQL += " AND C420_COD_TOT_PAR = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C420_COD_TOT_PAR").Value.ToString.Trim)
                        SQL += " AND C460_NUM_DOC = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C460_NUM_DOC").Value.ToString.Trim)
                        SQL += " AND C470_COD_ITEM = " & aspas(Me.DataGridView1.SelectedRows(i).Cells("C470_COD_ITEM").Value.ToString.Trim)
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                Next
            End If
            MsgBox("Registro Re-enviados com Sucesso", MsgBoxStyle.Information, "MENSAGEM")
            AjustaTabsBotoes()

        Catch err As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & err.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.ProgressBar1.Visible = False

        End Try

        Me.ProgressBar1.Visible = False

    End Sub


End Class
