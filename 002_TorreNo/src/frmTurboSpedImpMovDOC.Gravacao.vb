Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports RaldaTor

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

#Region "Botões do Grid"


    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Dim LinhasAlteradas As Boolean

        Dim ExecutarFRecalculoPIS_COFINS As String
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra " & _
                   "Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Salvar", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If TipoDocumento = "59" Then
            Dim i As Integer
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                If Me.DataGridView1.Rows(i).Cells("FlagSalvar").Value.ToString.Trim = "S" Then
                    If Me.DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim = "" Then
                        MsgBox("Não é Possivel Salvar o Campo COD_ITEM em Branco, Favor Revisar o Mesmo.", vbInformation, "MENSAGEM")
                        Exit Sub
                    End If
                End If
            Next
        ElseIf TipoDocumento <> "2D" Then
            Dim i As Integer
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                If Me.DataGridView1.Rows(i).Cells("FlagSalvar").Value.ToString.Trim = "S" Then
                    If Me.DataGridView1.Rows(i).Cells("C170_COD_ITEM").Value.ToString.Trim = "" Then
                        MsgBox("Não é Possivel Salvar o Campo C170_COD_ITEM em Branco, Favor Revisar o Mesmo.", vbInformation, "MENSAGEM")
                        Exit Sub
                    End If
                End If
            Next
        End If

        If MsgBox("Deseja Salvar as alterações ?", MsgBoxStyle.Question +
        MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ExecutarFRecalculoPIS_COFINS = "N"
        If cmbStatus.Text = "Intervenção" And IND_OPER = "1" Then
            Dim sResposta As Integer = MsgBox("Deseja ao Salvar Recalcular o PIS/COFINS de Todos os Itens de Saídas deste Tipo de Documento ?", MsgBoxStyle.Question +
            MsgBoxStyle.YesNo, "MENSAGEM")
            If sResposta = MsgBoxResult.Yes Then
                ExecutarFRecalculoPIS_COFINS = "S"
            End If
        End If

        Cursor = Cursors.WaitCursor
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            If Me.DataGridView1.Columns.Contains("C170_VL_ICMS") Then
                Dim LinhaICMS As Integer
                For LinhaICMS = 0 To Me.DataGridView1.Rows.Count - 1
                    SQL = "SELECT C170_VL_ICMS FROM Buffer_C100"
                    SQL = SQL & " where CaixaEntrada = " & aspas(CaixaEntrada)
                    SQL = SQL & " and Ano           = " & aspas(Me.DataGridView1.Rows(LinhaICMS).Cells("Ano").Value.ToString.Trim)
                    SQL = SQL & " and Mes           = " & aspas(Me.DataGridView1.Rows(LinhaICMS).Cells("Mes").Value.ToString.Trim)
                    SQL = SQL & " and IND_OPER      = " & aspas(Me.DataGridView1.Rows(LinhaICMS).Cells("IND_OPER").Value.ToString.Trim)
                    SQL = SQL & " and IND_EMIT      = " & aspas(Me.DataGridView1.Rows(LinhaICMS).Cells("IND_EMIT").Value.ToString.Trim)
                    SQL = SQL & " and COD_PART      = " & aspas(Me.DataGridView1.Rows(LinhaICMS).Cells("COD_PART").Value.ToString.Trim)
                    SQL = SQL & " and COD_MOD       = " & aspas(Me.DataGridView1.Rows(LinhaICMS).Cells("COD_MOD").Value.ToString.Trim)
                    SQL = SQL & " and COD_SIT       = " & Val(Me.DataGridView1.Rows(LinhaICMS).Cells("COD_SIT").Value.ToString.Trim)
                    SQL = SQL & " and SER           = " & aspas(Me.DataGridView1.Rows(LinhaICMS).Cells("SER").Value.ToString.Trim)
                    SQL = SQL & " and NUM_DOC       = " & Val(Me.DataGridView1.Rows(LinhaICMS).Cells("NUM_DOC").Value.ToString.Trim)
                    SQL = SQL & " and C170_NUM_ITEM = " & Val(Me.DataGridView1.Rows(LinhaICMS).Cells("C170_NUM_ITEM").Value.ToString.Trim)
                    cmd.CommandText = SQL
                    RS = cmd.ExecuteReader
                    Do While RS.Read
                        If RS("C170_VL_ICMS") <> Me.DataGridView1.Rows(LinhaICMS).Cells("C170_VL_ICMS").Value.ToString.Trim Then
                            If CDbl(Me.DataGridView1.Rows(LinhaICMS).Cells("C170_VL_ICMS").Value.ToString.Trim) > 0 And Me.DataGridView1.Rows(LinhaICMS).Cells("RF_TomarCreditoICMS").Value.ToString.Trim = "N" Then
                                MsgBox("Valor de ICMS Maior que 0 (Zero), e Tomar Crédito ICMS = Não. Impossivel Salvar.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO.")
                                RS.Close()
                                Exit Sub
                            End If
                        End If
                    Loop
                    RS.Close()
                Next
            End If
            LinhasAlteradas = False
            Dim CHV_AuxiliarCFE As String
            CHV_AuxiliarCFE = ""
            ProgressBar1.Visible = True
            ProgressBar1.Maximum = Me.DataGridView1.Rows.Count - 1
            Dim Linha As Integer
            For Linha = 0 To Me.DataGridView1.Rows.Count - 1
                If Me.DataGridView1.Rows(Linha).Visible = True Then
                    Me.DataGridView1.FirstDisplayedScrollingRowIndex = Linha
                End If
                If Me.DataGridView1.Rows(Linha).Cells("FlagSalvar").Value.ToString.Trim = "S" Then
                    'Rotina de Gravação Grid_03=C890, Grid_02 = C800 (SAT), Grid_01 = C100 (C170) 
                    If TipoDocumento = "59" Then
                        Dim ColecaoErros_CFE As String
                        ColecaoErros_CFE = MontaCamposLogAlteracao("Buffer_C800", Me.DataGridView1.Rows(Linha))
                        If ColecaoErros_CFE.Length > 0 Then
                            SQL = "insert into Buffer_C800_LogAlteracao ("
                            SQL = SQL & "Usuario,"
                            SQL = SQL & "DataHora,"
                            SQL = SQL & "Ano,"
                            SQL = SQL & "Mes,"
                            SQL = SQL & "CaixaEntrada,"
                            SQL = SQL & "CHV_CFE,"
                            SQL = SQL & "NR_SAT,"
                            SQL = SQL & "NUM_CFE,"
                            SQL = SQL & "CamposSalvos,"
                            SQL = SQL & "COD_SIT,"
                            SQL = SQL & "COD_ITEM,"
                            SQL = SQL & "Descricao"
                            SQL = SQL & ") values ("
                            SQL = SQL & aspas(Diversos.UsuarioLogin) & ","
                            SQL = SQL & "GETDATE(),"
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(CaixaEntrada) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("CHV_CFE").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("NR_SAT").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("NUM_CFE").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(ColecaoErros_CFE) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_SIT").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_ITEM").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Descricao").Value.ToString.Trim)
                            SQL = SQL & ")"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            SQL = "insert into Buffer_C800_Alteracao_Escrituracao ("
                            SQL = SQL & "Usuario,"
                            SQL = SQL & "DataHora,"
                            SQL = SQL & "Ano,"
                            SQL = SQL & "Mes,"
                            SQL = SQL & "CaixaEntrada,"
                            SQL = SQL & "CHV_CFE,"
                            SQL = SQL & "NR_SAT,"
                            SQL = SQL & "NUM_CFE,"
                            SQL = SQL & "CamposSalvos,"
                            SQL = SQL & "COD_SIT,"
                            SQL = SQL & "COD_ITEM,"
                            SQL = SQL & "Descricao"
                            SQL = SQL & ") values ("
                            SQL = SQL & aspas(Diversos.UsuarioLogin) & ","
                            SQL = SQL & "GETDATE(),"
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(CaixaEntrada) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("CHV_CFE").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("NR_SAT").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("NUM_CFE").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(ColecaoErros_CFE) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_SIT").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_ITEM").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Descricao").Value.ToString.Trim)
                            SQL = SQL & ")"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                        End If

                        SQL = "update Buffer_C800 with (rowlock) set "
                        SQL = SQL & "Status = " & aspas("N") & ","

                        SQL = SQL & "COD_SIT = " & Val(Me.DataGridView1.Rows(Linha).Cells("COD_SIT").Value.ToString.Trim) & ","
                        SQL = SQL & "COD_ITEM = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_ITEM").Value.ToString.Trim) & ","
                        SQL = SQL & "COD_ITEM_REF_SPED = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_ITEM").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_ITEM = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_ITEM").Value.ToString.Trim) & ","
                        SQL = SQL & "C800_VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C800_VL_DESC").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_DESC").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_BC_ICMS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_BC_ICMS").Value.ToString.Trim) & ","
                        SQL = SQL & "ALIQ_ICMS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("ALIQ_ICMS").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_ICMS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_ICMS").Value.ToString.Trim) & ","

                        SQL = SQL & "CFOP = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CFOP").Value.ToString.Trim) & ","
                        SQL = SQL & "CST_ICMS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CST_ICMS").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_BC_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_BC_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_BC_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_BC_COFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "ALIQ_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("ALIQ_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "ALIQ_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("ALIQ_COFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "QUANT_BC_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("QUANT_BC_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "QUANT_BC_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("QUANT_BC_COFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "CST_PIS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CST_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "CST_COFINS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CST_COFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_COFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "COD_CTA = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_CTA").Value.ToString.Trim) & ","
                        SQL = SQL & "NatRec = " & aspas(Me.DataGridView1.Rows(Linha).Cells("NatRec").Value.ToString.Trim) & ","
                        SQL = SQL & "CodContribuicao = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CodContribuicao").Value.ToString.Trim) & ","
                        SQL = SQL & "CNPJ_CPF = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CNPJ_CPF").Value.ToString.Trim) & ","
                        SQL = SQL & "ALIQ_PIS_QUANT = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("ALIQ_PIS_QUANT").Value.ToString.Trim)
                        If DeduzirICMSdePisConfinsSATNFC <> "" Then
                            SQL = SQL & ", C870_VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_ICMS").Value.ToString.Trim)
                        End If
                        If ColecaoErros_CFE.Length > 0 Then
                            SQL = SQL & ", ColecaoErros = rtrim(ColecaoErros) + " & aspas(" // alterado por: " & Diversos.UsuarioLogin & " em: " & Format(Now, "dd/MM/yyyy HH:mm"))
                        End If
                        SQL = SQL & " where CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL & " and Ano           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim)
                        SQL = SQL & " and Mes           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim)
                        SQL = SQL & " and CHV_CFE       = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CHV_CFE").Value.ToString.Trim)
                        SQL = SQL & " AND COD_ITEM = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_ITEM").Value.ToString.Trim)
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        LinhasAlteradas = True
                        'Executa Somarização para Atualizar C890
                        If CHV_AuxiliarCFE.Contains(Me.DataGridView1.Rows(Linha).Cells("CHV_CFE").Value.ToString.Trim) = False Then
                            CHV_AuxiliarCFE = CHV_AuxiliarCFE & Me.DataGridView1.Rows(Linha).Cells("CHV_CFE").Value.ToString.Trim & "|"
                        End If
                    ElseIf TipoDocumento <> "2D" Then
                        If cmbFiltroErros.Text.IndexOf("CNPJ Fornecedor/Cliente em Branco. Campo de Preenchimento Obrigatório.") >= 0 Then
                            Dim xLinha As Integer
                            For xLinha = 0 To Me.DataGridView1.Rows.Count - 1
                                SQL = " SELECT 1 FROM Participante WHERE cnpjcpf = " _
                                    & aspas(Me.DataGridView1.Rows(xLinha).Cells("COD_PART").Value.ToString.Trim)
                                cmd.CommandText = SQL
                                RS = cmd.ExecuteReader
                                Do While Not RS.Read
                                    MsgBox("Participante Informado Não Consta no Cadastro, Não Serão Salvas as Alterações.", 64, "MENSAGEM DE ERRO")
                                    RS.Close()
                                    Exit Sub
                                Loop
                                RS.Close()
                            Next
                        End If

                        Dim ColecaoErros_NFE As String
                        ColecaoErros_NFE = MontaCamposLogAlteracao("Buffer_C100", Me.DataGridView1.Rows(Linha))
                        If ColecaoErros_NFE.Length > 0 Then
                            SQL = "insert into Buffer_C100_LogAlteracao ("
                            SQL = SQL & "Usuario,"
                            SQL = SQL & "DataHora,"
                            SQL = SQL & "Ano,"
                            SQL = SQL & "Mes,"
                            SQL = SQL & "IND_OPER,"
                            SQL = SQL & "COD_PART,"
                            SQL = SQL & "COD_MOD,"
                            SQL = SQL & "COD_SIT,"
                            SQL = SQL & "SER,"
                            SQL = SQL & "NUM_DOC,"
                            SQL = SQL & "C170_NUM_ITEM,"
                            SQL = SQL & "CaixaEntrada,"
                            SQL = SQL & "CamposSalvos"
                            SQL = SQL & ") values ("
                            SQL = SQL & aspas(Diversos.UsuarioLogin) & ","
                            SQL = SQL & "GETDATE(),"
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("IND_OPER").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_MOD").Value.ToString.Trim) & ","
                            SQL = SQL & Val(Me.DataGridView1.Rows(Linha).Cells("COD_SIT").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("SER").Value.ToString.Trim) & ","
                            SQL = SQL & Val(Me.DataGridView1.Rows(Linha).Cells("NUM_DOC").Value.ToString.Trim) & ","
                            SQL = SQL & Val(Me.DataGridView1.Rows(Linha).Cells("C170_NUM_ITEM").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(CaixaEntrada) & ","
                            SQL = SQL & aspas(ColecaoErros_NFE)
                            SQL = SQL & ")"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()

                            SQL = "insert into Buffer_C100_Alteracao_Escrituracao ("
                            SQL = SQL & "Usuario,"
                            SQL = SQL & "DataHora,"
                            SQL = SQL & "Ano,"
                            SQL = SQL & "Mes,"
                            SQL = SQL & "IND_OPER,"
                            SQL = SQL & "COD_PART,"
                            SQL = SQL & "COD_MOD,"
                            SQL = SQL & "COD_SIT,"
                            SQL = SQL & "SER,"
                            SQL = SQL & "NUM_DOC,"
                            SQL = SQL & "C170_NUM_ITEM,"
                            SQL = SQL & "CaixaEntrada,"
                            SQL = SQL & "C170_COD_ITEM,"
                            SQL = SQL & "C170_DESCR_COMPL,"
                            SQL = SQL & "CamposSalvos"
                            SQL = SQL & ") values ("
                            SQL = SQL & aspas(Diversos.UsuarioLogin) & ","
                            SQL = SQL & "GETDATE(),"
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("IND_OPER").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_MOD").Value.ToString.Trim) & ","
                            SQL = SQL & Val(Me.DataGridView1.Rows(Linha).Cells("COD_SIT").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("SER").Value.ToString.Trim) & ","
                            SQL = SQL & Val(Me.DataGridView1.Rows(Linha).Cells("NUM_DOC").Value.ToString.Trim) & ","
                            SQL = SQL & Val(Me.DataGridView1.Rows(Linha).Cells("C170_NUM_ITEM").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(CaixaEntrada) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_COD_ITEM").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_DESCR_COMPL").Value.ToString.Trim) & ","
                            SQL = SQL & aspas(ColecaoErros_NFE)
                            SQL = SQL & ")"
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()
                        End If

                        SQL = "update Buffer_C100 with (rowlock) set "
                        SQL = SQL & "Status = " & aspas("N") & ","
                        'Correção Em 03/07/2023
                        SQL = SQL & "C170_QTD = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_QTD").Value.ToString.Trim) & ","
                        'Fim Correção
                        SQL = SQL & "UsoNFEntrada = " & aspas(Me.DataGridView1.Rows(Linha).Cells("UsoNFEntrada").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_COD_ITEM = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_COD_ITEM").Value.ToString.Trim) & ","
                        SQL = SQL & "R200_COD_NCM = " & aspas(Me.DataGridView1.Rows(Linha).Cells("R200_COD_NCM").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_ITEM = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_ITEM").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_BC_ICMS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_BC_ICMS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_ALIQ_ICMS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_ICMS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_ICMS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_ICMS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_BC_ICMS_ST = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_BC_ICMS_ST").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_ICMS_ST = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_ICMS_ST").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_ALIQ_ST = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_ST").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_CFOP = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_CFOP").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_COD_NAT = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_CFOP").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_CST_ICMS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_CST_ICMS").Value.ToString.Trim) & ","

                        If TipoDocumento <> "66" And TipoDocumento <> "62" Then
                            SQL = SQL & "AliqCredICMSSimplesNac = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("AliqCredICMSSimplesNac").Value.ToString.Trim) & ","
                            SQL = SQL & "ValorCredICMSSimplesNac = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("ValorCredICMSSimplesNac").Value.ToString.Trim) & ","
                        End If
                        SQL = SQL & "C170_CST_IPI = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_CST_IPI").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_BC_IPI = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_BC_IPI").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_ALIQ_IPI = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_IPI").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_ALIQ_IPI_CADPROD = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_IPI_CADPROD").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_IPI = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_IPI").Value.ToString.Trim) & ","
                        If TipoDocumento <> "66" And TipoDocumento <> "62" Then
                            SQL = SQL & "C170_VL_FRT = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_FRT").Value.ToString.Trim) & ","
                            SQL = SQL & "C170_VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_DESC").Value.ToString.Trim) & ","
                            SQL = SQL & "C170_VL_SEG = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_SEG").Value.ToString.Trim) & ","
                        End If
                        SQL = SQL & "C170_VL_OUT_DA = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_OUT_DA").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_BC_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_BC_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_BC_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_BC_COFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_ALIQ_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_ALIQ_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_COFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_ALIQ_PIS_CADPROD = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_PIS_CADPROD").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_ALIQ_COFINS_CADPROD = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_COFINS_CADPROD").Value.ToString.Trim) & ","
                        'Alteração 04/11/2021
                        If TipoDocumento <> "66" And TipoDocumento <> "62" Then
                            SQL = SQL & "C170_QUANT_BC_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_QUANT_BC_PIS").Value.ToString.Trim) & ","
                            SQL = SQL & "C170_QUANT_BC_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_QUANT_BC_COFINS").Value.ToString.Trim) & ","
                            SQL = SQL & "C170_ALIQ_PIS_V = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_PIS_V").Value.ToString.Trim) & ","
                            SQL = SQL & "C170_ALIQ_COFINS_V = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ALIQ_COFINS_V").Value.ToString.Trim) & ","
                        End If
                        SQL = SQL & "C170_CST_PIS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_CST_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_CST_COFINS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_CST_COFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_PIS").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_VL_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_COFINS").Value.ToString.Trim) & ","
                        If TipoDocumento <> "66" And TipoDocumento <> "62" Then
                            SQL = SQL & " VL_FCP_UF_DEST = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_FCP_UF_DEST").Value.ToString.Trim) & ","
                            SQL = SQL & " VL_ICMS_UF_DEST = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_ICMS_UF_DEST").Value.ToString.Trim) & ","
                            SQL = SQL & " VL_ICMS_UF_REM = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("VL_ICMS_UF_REM").Value.ToString.Trim) & ","
                        End If
                        If IND_OPER = "1" Then
                            SQL = SQL & "NatRec = " & aspas(Me.DataGridView1.Rows(Linha).Cells("NatRec").Value.ToString.Trim) & ","
                            SQL = SQL & "CodContribuicao = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CodContribuicao").Value.ToString.Trim) & ","
                        Else
                            SQL = SQL & "NatBCCred = " & aspas(Me.DataGridView1.Rows(Linha).Cells("NatBCCred").Value.ToString.Trim) & ","
                            SQL = SQL & "CodCred = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CodCred").Value.ToString.Trim) & ","
                        End If
                        SQL = SQL & "R150_PART_NOME = " & aspas(Me.DataGridView1.Rows(Linha).Cells("R150_PART_NOME").Value.ToString.Trim) & ","
                        SQL = SQL & "C170_COD_CTA = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_COD_CTA").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_BC_ICMS_ST_FCP = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("BC do FCP ST").Value.ToString.Trim) & ","
                        SQL = SQL & "ALIQ_ICMS_ST_FCP = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("Alíquota do FCP ST").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_ICMS_ST_FCP = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("Valor do FCP ST").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_BC_ICMS_FCP = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("Base do FCP").Value.ToString.Trim) & ","
                        SQL = SQL & "ALIQ_ICMS_FCP = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("Alíquota do FCP").Value.ToString.Trim) & ","
                        SQL = SQL & "VL_ICMS_FCP = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("Valor do FCP").Value.ToString.Trim) & ","


                        SQL = SQL & "OKNaoConverteDePara = " & aspas(Me.DataGridView1.Rows(Linha).Cells("OKNaoConverteDePara").Value.ToString.Trim) & ","
                        SQL = SQL & "EditadoDadosCadastroFederais = " & aspas(Me.DataGridView1.Rows(Linha).Cells("EditadoDadosCadastroFederais").Value.ToString.Trim) & ","
                        SQL = SQL & "RF_TomarCreditoIPI = " & aspas(Me.DataGridView1.Rows(Linha).Cells("RF_TomarCreditoIPI").Value.ToString.Trim) & ","
                        SQL = SQL & "RF_TomarCreditoPIS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("RF_TomarCreditoPIS").Value.ToString.Trim) & ","
                        SQL = SQL & "RF_TomarCreditoCOFINS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("RF_TomarCreditoCOFINS").Value.ToString.Trim) & ","
                        SQL = SQL & "RF_TomarCreditoICMS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("RF_TomarCreditoICMS").Value.ToString.Trim) & ","
                        SQL = SQL & "RF_TomarCreditoICMSST = " & aspas(Me.DataGridView1.Rows(Linha).Cells("RF_TomarCreditoICMSST").Value.ToString.Trim)
                        If TipoDocumento <> "66" And TipoDocumento <> "62" Then
                            SQL = SQL & ", C170_ValorII = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_ValorII").Value.ToString.Trim)
                            '28/09/2020
                            'Campos Adicionados
                            SQL = SQL & ", vBCFCPSTRet = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("BC do FCP Retido ").Value.ToString.Trim)
                            SQL = SQL & ", pFCPSTRet = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("Alíquota do FCP Retido").Value.ToString.Trim)
                            SQL = SQL & ", vFCPSTRet = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("Valor do FCP Retido").Value.ToString.Trim)
                        End If
                        'Caso, Altere o Cod Participante
                        If cmbFiltroErros.Text.IndexOf("CNPJ Fornecedor/Cliente em Branco. Campo de Preenchimento Obrigatório.") >= 0 Then
                            SQL = SQL & ", COD_PART = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim)
                        End If

                        If TipoDocumento = "55" Then
                            If IND_OPER = "0" And
                                (DeduzirICMSdePisConfinsNFEEntradas <> "" Or
                                 DeduzirICMSdePisConfinsDevolucoesEntradas <> "" Or
                                    DeduzirICMSdePisConfinsCTESaidas <> "") Then
                                SQL = SQL & ", C191_VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_ICMS").Value.ToString.Trim)
                                SQL = SQL & ", C195_VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_ICMS").Value.ToString.Trim)
                            ElseIf IND_OPER = "1" And
                                (DeduzirICMSdePisConfinsNFESaidas <> "" Or
                                 DeduzirICMSdePisConfinsDevolucoesSaidas <> "") Then
                                SQL = SQL & ", C181_VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_ICMS").Value.ToString.Trim)
                                SQL = SQL & ", C185_VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_ICMS").Value.ToString.Trim)
                            End If
                        ElseIf TipoDocumento = "65" And DeduzirICMSdePisConfinsSATNFC <> "" Then
                            SQL = SQL & ", C175_VL_DESC = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C170_VL_ICMS").Value.ToString.Trim)
                        End If
                        LinhasAlteradas = True
                        If ColecaoErros_NFE.Length > 0 Then
                            SQL = SQL & ", ColecaoErros = rtrim(ColecaoErros) + " & aspas(" // alterado por: " & Diversos.UsuarioLogin & " em: " & Format(Now, "dd/MM/yyyy HH:mm"))
                        End If
                        SQL = SQL & " where CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL & " and Ano           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim)
                        SQL = SQL & " and Mes           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim)
                        SQL = SQL & " and IND_OPER      = " & aspas(Me.DataGridView1.Rows(Linha).Cells("IND_OPER").Value.ToString.Trim)
                        SQL = SQL & " and IND_EMIT      = " & aspas(Me.DataGridView1.Rows(Linha).Cells("IND_EMIT").Value.ToString.Trim)
                        If cmbFiltroErros.Text.IndexOf("CNPJ Fornecedor/Cliente em Branco. Campo de Preenchimento Obrigatório.") < 0 Then
                            SQL = SQL & " and COD_PART      = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim)
                        End If
                        SQL = SQL & " and COD_MOD       = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_MOD").Value.ToString.Trim)
                        SQL = SQL & " and COD_SIT       = " & Val(Me.DataGridView1.Rows(Linha).Cells("COD_SIT").Value.ToString.Trim)
                        SQL = SQL & " and SER           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("SER").Value.ToString.Trim)
                        SQL = SQL & " and NUM_DOC       = " & Val(Me.DataGridView1.Rows(Linha).Cells("NUM_DOC").Value.ToString.Trim)
                        SQL = SQL & " and C170_NUM_ITEM = " & Val(Me.DataGridView1.Rows(Linha).Cells("C170_NUM_ITEM").Value.ToString.Trim)
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        If cmbFiltroErros.Text.IndexOf("CNPJ Fornecedor/Cliente em Branco. Campo de Preenchimento Obrigatório.") >= 0 Then
                            SQL = "update Buffer_C100_Erros with (rowlock) set "
                            SQL = SQL & " COD_PART = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim)
                            SQL = SQL & " where CaixaEntrada = " & aspas(CaixaEntrada)
                            SQL = SQL & " and Ano           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim)
                            SQL = SQL & " and Mes           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim)
                            SQL = SQL & " and IND_OPER      = " & aspas(Me.DataGridView1.Rows(Linha).Cells("IND_OPER").Value.ToString.Trim)
                            SQL = SQL & " and IND_EMIT      = " & aspas(Me.DataGridView1.Rows(Linha).Cells("IND_EMIT").Value.ToString.Trim)
                            SQL = SQL & " and COD_MOD       = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_MOD").Value.ToString.Trim)
                            SQL = SQL & " and COD_SIT       = " & Val(Me.DataGridView1.Rows(Linha).Cells("COD_SIT").Value.ToString.Trim)
                            SQL = SQL & " and SER           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("SER").Value.ToString.Trim)
                            SQL = SQL & " and NUM_DOC       = " & Val(Me.DataGridView1.Rows(Linha).Cells("NUM_DOC").Value.ToString.Trim)
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()
                        End If

                        If ExecutarFRecalculoPIS_COFINS = "S" Then
                            SQL = "update Buffer_C100 with (rowlock) set "
                            SQL = SQL & "C170_VL_PIS = case "
                            SQL = SQL & " when C170_CST_PIS <> '03' then ( C170_VL_BC_PIS * C170_ALIQ_PIS ) / 100 "
                            SQL = SQL & " when C170_CST_PIS	= '03' then ( C170_QTD * C170_ALIQ_PIS_V ) "
                            SQL = SQL & " else C170_VL_PIS"
                            SQL = SQL & " end,"

                            SQL = SQL & " C170_VL_COFINS = case "
                            SQL = SQL & " when C170_CST_COFINS <> '03' then ( C170_VL_BC_COFINS * C170_ALIQ_COFINS ) / 100"
                            SQL = SQL & " when C170_CST_COFINS = '03' then ( C170_QTD * C170_ALIQ_COFINS_V )"
                            SQL = SQL & " else C170_VL_COFINS"
                            SQL = SQL & " end"

                            SQL = SQL & " where CaixaEntrada = " & aspas(CaixaEntrada)
                            SQL = SQL & " and Ano           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim)
                            SQL = SQL & " and Mes           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim)
                            SQL = SQL & " and IND_OPER      = " & aspas(Me.DataGridView1.Rows(Linha).Cells("IND_OPER").Value.ToString.Trim)
                            SQL = SQL & " and IND_EMIT      = " & aspas(Me.DataGridView1.Rows(Linha).Cells("IND_EMIT").Value.ToString.Trim)
                            SQL = SQL & " and COD_PART      = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim)
                            SQL = SQL & " and COD_MOD       = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_MOD").Value.ToString.Trim)
                            SQL = SQL & " and COD_SIT       = " & Val(Me.DataGridView1.Rows(Linha).Cells("COD_SIT").Value.ToString.Trim)
                            SQL = SQL & " and SER           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("SER").Value.ToString.Trim)
                            SQL = SQL & " and NUM_DOC       = " & Val(Me.DataGridView1.Rows(Linha).Cells("NUM_DOC").Value.ToString.Trim)
                            SQL = SQL & " and C170_NUM_ITEM = " & Val(Me.DataGridView1.Rows(Linha).Cells("C170_NUM_ITEM").Value.ToString.Trim)
                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()
                        End If

                        If SalvaUsoEntrada Then
                            SQL = "update ProdutoEmitente with (rowlock) set "
                            SQL = SQL & " UsoNFEntrada = " & aspas(Me.DataGridView1.Rows(Linha).Cells("UsoNFEntrada").Value.ToString.Trim)
                            SQL = SQL & " where Produto           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C170_COD_ITEM").Value.ToString.Trim)
                            SQL = SQL & " and cnpjcpf           = " & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim)

                            cmd.CommandText = SQL
                            cmd.ExecuteNonQuery()
                        End If


                    End If
                End If
                ProgressBar1.Value = Linha
                System.Windows.Forms.Application.DoEvents()

                If TipoDocumento = "2D" And Me.DataGridView1.Rows(Linha).Cells("FlagSalvar").Value.ToString.Trim = "S" Then
                    Dim ColecaoErros_NFE As String
                    ColecaoErros_NFE = MontaCamposLogAlteracao("Buffer_C400", Me.DataGridView1.Rows(Linha))
                    If ColecaoErros_NFE.Length > 0 Then
                        SQL = "insert into Buffer_C400_LogAlteracao ("
                        SQL = SQL & "Usuario,"
                        SQL = SQL & "DataHora,"
                        SQL = SQL & "Ano,"
                        SQL = SQL & "Mes,"
                        SQL = SQL & "CaixaEntrada,"
                        SQL = SQL & "COD_MOD,"
                        SQL = SQL & "ECF_FAB,"
                        SQL = SQL & "C420_COD_TOT_PAR,"
                        SQL = SQL & "C460_NUM_DOC,"
                        SQL = SQL & "C405_CRZ,"
                        SQL = SQL & "C470_COD_ITEM,"
                        SQL = SQL & "DescricaoECF,"
                        SQL = SQL & "CamposSalvos"
                        SQL = SQL & ") values ("
                        SQL = SQL & aspas(Diversos.UsuarioLogin) & ","
                        SQL = SQL & "GETDATE(),"
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(CaixaEntrada) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_MOD").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("ECF_FAB").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C420_COD_TOT_PAR").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C460_NUM_DOC").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C405_CRZ").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C470_COD_ITEM").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("DescricaoECF").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(ColecaoErros_NFE)
                        SQL = SQL & ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        SQL = "insert into Buffer_C400_Alteracao_Escrituracao ("
                        SQL = SQL & "Usuario,"
                        SQL = SQL & "DataHora,"
                        SQL = SQL & "Ano,"
                        SQL = SQL & "Mes,"
                        SQL = SQL & "CaixaEntrada,"
                        SQL = SQL & "COD_MOD,"
                        SQL = SQL & "ECF_FAB,"
                        SQL = SQL & "C420_COD_TOT_PAR,"
                        SQL = SQL & "C460_NUM_DOC,"
                        SQL = SQL & "C405_CRZ,"
                        SQL = SQL & "C470_COD_ITEM,"
                        SQL = SQL & "DescricaoECF,"
                        SQL = SQL & "CamposSalvos"
                        SQL = SQL & ") values ("
                        SQL = SQL & aspas(Diversos.UsuarioLogin) & ","
                        SQL = SQL & "GETDATE(),"
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(CaixaEntrada) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("COD_MOD").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("ECF_FAB").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C420_COD_TOT_PAR").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C460_NUM_DOC").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C405_CRZ").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("C470_COD_ITEM").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(Me.DataGridView1.Rows(Linha).Cells("DescricaoECF").Value.ToString.Trim) & ","
                        SQL = SQL & aspas(ColecaoErros_NFE)
                        SQL = SQL & ")"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    End If
                    SQL = "update Buffer_C400 with (rowlock) set "
                    SQL = SQL & "Status = " & aspas("N") & ","
                    SQL = SQL & "C481_CST_PIS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C481_CST_PIS").Value.ToString.Trim) & ","
                    SQL = SQL & "C481_ALIQ_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C481_ALIQ_PIS").Value.ToString.Trim) & ","
                    SQL = SQL & "C481_QUANT_BC_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C481_QUANT_BC_PIS").Value.ToString.Trim) & ","
                    SQL = SQL & "C481_VL_BC_PIS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C481_VL_BC_PIS").Value.ToString.Trim) & ","
                    SQL = SQL & "CodContribuicao = " & aspas(Me.DataGridView1.Rows(Linha).Cells("CodContribuicao").Value.ToString.Trim) & ","

                    SQL = SQL & "C485_CST_COFINS = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C485_CST_COFINS").Value.ToString.Trim) & ","
                    SQL = SQL & "C485_ALIQ_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C485_ALIQ_COFINS").Value.ToString.Trim) & ","
                    SQL = SQL & "C485_VL_BC_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C485_VL_BC_COFINS").Value.ToString.Trim) & ","
                    SQL = SQL & "C485_ALIQ_COFINS_QUANT = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C485_ALIQ_COFINS_QUANT").Value.ToString.Trim) & ","
                    SQL = SQL & "C485_QUANT_BC_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C485_QUANT_BC_COFINS").Value.ToString.Trim) & ","


                    SQL = SQL & "C470_VL_COFINS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C470_VL_COFINS").Value.ToString.Trim) & ","
                    SQL = SQL & "NatRec = " & aspas(Me.DataGridView1.Rows(Linha).Cells("NatRec").Value.ToString.Trim) & ","
                    SQL = SQL & "NCM = " & aspas(Me.DataGridView1.Rows(Linha).Cells("NCM").Value.ToString.Trim) & ","
                    SQL = SQL & "C470_ALIQ_ICMS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C470_ALIQ_ICMS").Value.ToString.Trim) & ","
                    SQL = SQL & "C470_VL_ICMS = " & SQLDecimal(Me.DataGridView1.Rows(Linha).Cells("C470_VL_ICMS").Value.ToString.Trim)
                    SQL = SQL & " where CaixaEntrada = " & aspas(CaixaEntrada)
                    SQL = SQL & " and Ano = " & aspas(Ano)
                    SQL = SQL & " and Mes = " & aspas(Mes)
                    SQL = SQL & " and COD_MOD = " & aspas(TipoDocumento)
                    SQL = SQL & " AND C405_DT_DOC = " & SQLDate(Me.DataGridView1.Rows(Linha).Cells("C405_DT_DOC").Value.ToString.Trim, "S", "")
                    SQL = SQL & " AND ECF_FAB = " & aspas(Me.DataGridView1.Rows(Linha).Cells("ECF_FAB").Value.ToString.Trim)
                    SQL = SQL & " AND C420_COD_TOT_PAR = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C420_COD_TOT_PAR").Value.ToString.Trim)
                    SQL = SQL & " AND C460_NUM_DOC = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C460_NUM_DOC").Value.ToString.Trim)
                    SQL = SQL & " AND C470_COD_ITEM = " & aspas(Me.DataGridView1.Rows(Linha).Cells("C470_COD_ITEM").Value.ToString.Trim)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If
            Next Linha
            Dim sMens As String
            sMens = ""
            If LinhasAlteradas = True Then
                MsgBox("ATENÇÃO: A partir desta alteração o ajuste automatico de " &
                "informações com base no cadastro ( ex. alíquotas, CSTs, etc... ) " &
                "fica desabilitado." & vbCrLf &
                vbCrLf &
                "Toda e qualquer outra alteração destes itens nestes documentos, deverão " &
                "ser feitos e continuados através da interveção", MsgBoxStyle.Exclamation, "MENSAGEM")
                sMens = "Registros Salvos. Execute 'Reclassificar/Revalidar Todos os Registros em Intervenção' no menu de Opções"
                Dim sMes, sAno As String
                sMes = Format(txtCompetencia.Value.Month, "00")
                sAno = Format(txtCompetencia.Value.Year, "0000")
                If TipoDocumento = "57" Or TipoDocumento = "67" Then
                    SQL = "Exec PrTurboSPEDSalvarCTE "
                    SQL = SQL & "@CaixaEntrada = " & aspas(CaixaEntrada) & ","
                    SQL = SQL & "@Ano = " & Val(sAno) & ","
                    SQL = SQL & "@Mes = " & Val(sMes) & ","
                    SQL = SQL & "@IND_OPER = " & aspas(IND_OPER) & ","
                    SQL = SQL & "@COD_MOD = " & aspas(TipoDocumento) & ","
                    SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
                    cmd.CommandTimeout = 600
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                ElseIf TipoDocumento = "59" Then
                    If Not (CHV_AuxiliarCFE.Trim.Length = 0) Then
                        CHV_AuxiliarCFE = Mid(CHV_AuxiliarCFE, 1, CHV_AuxiliarCFE.Trim.Length - 1)
                    End If
                    Dim vetor() As String
                    vetor = CHV_AuxiliarCFE.Split("|"c)
                    Dim A As Integer
                    For A = 0 To vetor.Length - 1
                        SQL = "update Buffer_C800 with (rowlock) set "
                        SQL = SQL & " buffer_c800.C800_VL_ICMS = Somarizador.SumICMS,"
                        SQL = SQL & " C800_VL_PIS = Somarizador.SumPIS,"
                        SQL = SQL & " C800_VL_COFINS = Somarizador.SumCofins "
                        SQL = SQL & " FROM buffer_c800 t1"
                        SQL = SQL & " INNER JOIN (select ANO, MES, CHV_CFE,"
                        SQL = SQL & " sum(VL_ICMS) as SumICMS,"
                        SQL = SQL & " sum(VL_PIS) as SumPIS,"
                        SQL = SQL & " sum(VL_COFINS) as SumCofins"
                        SQL = SQL & " from buffer_c800 group by ANO, MES, CHV_CFE) as Somarizador"
                        SQL = SQL & " on Somarizador.ANO = t1.ANO"
                        SQL = SQL & " AND Somarizador.MES = T1.MES"
                        SQL = SQL & " AND Somarizador.CHV_CFE = T1.CHV_CFE"
                        SQL = SQL & " and t1.CaixaEntrada = " & aspas(CaixaEntrada)
                        SQL = SQL & " and t1.Ano           = " & aspas(sAno)
                        SQL = SQL & " and t1.Mes           = " & aspas(sMes)
                        SQL = SQL & " and t1.CHV_CFE       = " & aspas(vetor(A).Trim)
                        cmd.CommandTimeout = 600
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        SQL = "Exec PrTurboSPEDSalvarSAT "
                        SQL = SQL & "@CaixaEntrada = " & aspas(CaixaEntrada) & ","
                        SQL = SQL & "@Ano = " & Val(sAno) & ","
                        SQL = SQL & "@Mes = " & Val(sMes) & ","
                        SQL = SQL & "@CHV_CFE = " & aspas(vetor(A).Trim) & ","
                        SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin) & ","
                        SQL = SQL & "@Origem = " & aspas("V")
                        cmd.CommandTimeout = 600
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                        SQL = "Exec PrTurboSPEDValidarSAT "
                        SQL = SQL & "@CaixaEntrada = " & aspas(CaixaEntrada) & ","
                        SQL = SQL & "@Ano = " & Val(sAno) & ","
                        SQL = SQL & "@Mes = " & Val(sMes) & ","
                        SQL = SQL & "@CHV_CFE = " & aspas(vetor(A).Trim) & ","
                        SQL = SQL & "@Origem  = 'V'," 'Indica que esta Validando os Dados Crus Buffer_C800
                        SQL = SQL & "@PRD = " & aspas(PRD) & ","
                        SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin)
                        cmd.CommandTimeout = 600
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()

                    Next A
                ElseIf TipoDocumento = "66" Then
                    SQL = "Exec PrTurboSPEDSalvarNF3e "
                    SQL = SQL & "@CaixaEntrada = " & aspas(CaixaEntrada) & ","
                    SQL = SQL & "@Ano = " & Val(sAno) & ","
                    SQL = SQL & "@Mes = " & Val(sMes) & ","
                    SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
                    cmd.CommandTimeout = 600
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                ElseIf TipoDocumento = "62" Then
                    SQL = "Exec PrTurboSPEDSalvarNFCom "
                    SQL = SQL & "@CaixaEntrada = " & aspas(CaixaEntrada) & ","
                    SQL = SQL & "@Ano = " & Val(sAno) & ","
                    SQL = SQL & "@Mes = " & Val(sMes) & ","
                    SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
                    cmd.CommandTimeout = 600
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                Else
                    'Alteração 08/12/2023
                    'Inclusão de Novos Parametros de Entradas na Procedure
                    SQL = "Exec PrTurboSPEDSalvarDOC "
                    SQL = SQL & "@CaixaEntrada = " & aspas(CaixaEntrada) & ","
                    SQL = SQL & "@Ano = " & Val(sAno) & ","
                    SQL = SQL & "@Mes = " & Val(sMes) & ","
                    SQL = SQL & "@IND_OPER = " & aspas(IND_OPER) & ","
                    SQL = SQL & "@COD_MOD = " & aspas(TipoDocumento) & ","
                    SQL = SQL & "@UsuarioImpSPED = " & aspas(Diversos.UsuarioLogin.Trim)
                    cmd.CommandTimeout = 600
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If
                Me.Cursor = Cursors.Default
                MsgBox(sMens, vbInformation, "ESTATÍSTICA")
                btnStatusTipoDocumento_Click(sender, e)
                btnRefresh_Click(sender, e)
            Else
                If TipoDocumento = "2D" Then
                    Me.Cursor = Cursors.Default
                    sMens = "Registros Salvos. Execute 'Reclassificar/Revalidar Todos os Registros em Intervenção' no menu de Opções"
                    btnStatusTipoDocumento_Click(sender, e)
                    btnRefresh_Click(sender, e)
                Else
                    sMens = "Nenhum Item Foi Alterado/Salvo"
                End If
                MsgBox(sMens, vbInformation, "MENSAGEM")
            End If
            ProgressBar1.Visible = False
            lblStatus.Visible = False
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, vbCritical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            Me.Cursor = Cursors.Default
        End Try
        'Tratamento de Travamento de Colunas
        TrataTravamentoColunas(True)
    End Sub

#End Region

End Class
