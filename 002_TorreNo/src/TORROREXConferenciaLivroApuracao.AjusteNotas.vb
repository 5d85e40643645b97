Imports TORROREXFuncoes

Partial Public Class TORROREXConferenciaLivroApuracao
    Inherits System.Windows.Forms.Form

    Private Sub btnAjustarNotasSelecionadas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAjustarNotasSelecionadas.Click
        If MsgBox("Deseja efetuar o ajuste nas Notas selecionadas ?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim DS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter
        Dim sSQL As String = ""

        Try
            Cursor = Cursors.WaitCursor
            btnAjustarNotasSelecionadas.Enabled = False

            If ConnectionStringSPED.Trim.Length = 0 Then
                ConnectionStringSPED = ConnectionStringCENTRALIZADOR
            End If
            DB.ConnectionString = ConnectionStringSPED
            cmd.Connection = DB

            DB2.ConnectionString = ConnectionStringSPED
            cmd2.Connection = DB2

            If DB.State = ConnectionState.Closed Then DB.Open()
            If DB2.State = ConnectionState.Closed Then DB2.Open()

            Dim lMsgHumana As Boolean = False
            Dim sModelo As String = ""
            Dim sCodEmit As String = ""
            Dim sCodPart As String = ""
            Dim sSer As String = ""
            Dim iNumDoc As String = ""
            Dim sCFOP As String = ""
            Dim iItem As String = ""
            Dim ValorContabil_Menor As Decimal = 0
            Dim ValorContabil_Maior As Decimal = 0

            lblStatus.Text = "Status:"
            lblStatus.Visible = True
            For I = 0 To DataGridView1.SelectedRows.Count - 1
                lblStatus.Text = "Status: Processamento " & (I + 1) & " / " & DataGridView1.SelectedRows.Count
                Application.DoEvents()

                If DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Existe No Sistema mas não Existe no Livro." Then
                    '--------------------------------------------------------------------------------------------------------------------------------------------------
                    'DELETAR NOTA DO SISTEMA - EXISTE NO SISTEMA MAS NÃO EXISTE NO LIVRO
                    '
                    sSQL = " Select distinct b.IND_OPER, b.IND_EMIT, b.COD_MOD, b.COD_PART, b.SER, b.CHV_NFE, b.NUM_DOC "
                    sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                    sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                    sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART").Value.ToString.Replace("'", "").Trim)
                    sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC").Value.ToString.Replace("'", "").Trim)
                    cmd.CommandText = sSQL
                    RS = cmd.ExecuteReader

                    While RS.Read
                        sSQL = "exec PrTurboSPEDExcluirDOC "
                        sSQL = sSQL & " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
                        sSQL = sSQL & " @Ano           = " & Year(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @Mes           = " & Month(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @IND_OPER      = " + Funcoes.aspas(RS("IND_OPER").ToString) + ","
                        sSQL = sSQL & " @IND_EMIT      = " + Funcoes.aspas(RS("IND_EMIT").ToString) + ","
                        sSQL = sSQL & " @COD_PART      = " + Funcoes.aspas(RS("COD_PART").ToString) + ","
                        sSQL = sSQL & " @COD_MOD       = " + Funcoes.aspas(RS("COD_MOD").ToString) + ","
                        sSQL = sSQL & " @SER           = " + Funcoes.aspas(RS("SER").ToString.Trim) + ","
                        sSQL = sSQL & " @NUM_DOC       = " + NumeroSQL(RS("NUM_DOC").ToString) + ","
                        sSQL = sSQL & " @ChaveAcessoDOC = " + Funcoes.aspas(RS("CHV_NFE").ToString) + ","
                        sSQL = sSQL & " @UsuarioImpSPED = " + Funcoes.aspas(UsuarioLogin)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        'marca a nota como Disponível para ser Importada novamente
                        sSQL = "update RFDNFE set "
                        sSQL = sSQL & "Status = 'X', "
                        sSQL = sSQL & "LogObs = " + Funcoes.aspas("Movido p/ [X] - " & UsuarioLogin & " - " & Format(Now, "dd/MM/yyyy HH:mm") & " (Rotina para bater Apuracao com o Livro)")
                        sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()
                    End While
                    RS.Close()
                    iNumDoc = DataGridView1.SelectedRows(I).Cells("NUM_DOC").Value.ToString.Replace("'", "").Trim

                ElseIf DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Nota Existe Livro e nao Existe no Sistema." Then
                    '--------------------------------------------------------------------------------------------------------------------------------------------------
                    'DELETAR NOTA DO SISTEMA - NOTA EXISTE LIVRO E NÃO EXISTE NO SISTEMA
                    '
                    sSQL = " Select distinct b.IND_OPER, b.IND_EMIT, b.COD_MOD, b.COD_PART, b.SER, b.CHV_NFE, b.NUM_DOC "
                    sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                    sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                    sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_livro").Value.ToString.Replace("'", "").Trim)
                    sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_livro").Value.ToString.Replace("'", "").Trim)
                    cmd.CommandText = sSQL
                    RS = cmd.ExecuteReader

                    While RS.Read
                        sSQL = "exec PrTurboSPEDExcluirDOC "
                        sSQL = sSQL & " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
                        sSQL = sSQL & " @Ano           = " & Year(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @Mes           = " & Month(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @IND_OPER      = " + Funcoes.aspas(RS("IND_OPER").ToString) + ","
                        sSQL = sSQL & " @IND_EMIT      = " + Funcoes.aspas(RS("IND_EMIT").ToString) + ","
                        sSQL = sSQL & " @COD_PART      = " + Funcoes.aspas(RS("COD_PART").ToString) + ","
                        sSQL = sSQL & " @COD_MOD       = " + Funcoes.aspas(RS("COD_MOD").ToString) + ","
                        sSQL = sSQL & " @SER           = " + Funcoes.aspas(RS("SER").ToString.Trim) + ","
                        sSQL = sSQL & " @NUM_DOC       = " + NumeroSQL(RS("NUM_DOC").ToString) + ","
                        sSQL = sSQL & " @ChaveAcessoDOC = " + Funcoes.aspas(RS("CHV_NFE").ToString) + ","
                        sSQL = sSQL & " @UsuarioImpSPED = " + Funcoes.aspas(UsuarioLogin)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()
                    End While
                    RS.Close()

                    sSQL = "update RFDNota1_Buffer SET "
                    sSQL = sSQL & " Status = " + Funcoes.aspas("P") + ","
                    sSQL = sSQL & " Motivo = " + Funcoes.aspas("") + ","
                    sSQL = sSQL & " AcaoAnalisada = " + Funcoes.aspas("I") + ","
                    sSQL = sSQL & " AcaoEfetivada = " + Funcoes.aspas("S") + ","
                    sSQL = sSQL & " ModeloDocumento = " + Funcoes.aspas("01") + ","
                    sSQL = sSQL & " ChaveAcessoNFE = " + Funcoes.aspas("")
                    sSQL = sSQL & " where Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and Numero = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Replace("'", "").Trim)
                    If IND_OPER = "0" Then
                        sSQL = sSQL & " and TipoEntrada = 'X'"
                        sSQL = sSQL & " and CNPJCPFEmitente = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_livro").Value.ToString.Replace("'", "").Trim)
                    Else
                        sSQL = sSQL & " and TipoSaida = 'X'"
                        sSQL = sSQL & " and CnpjCpf = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_livro").Value.ToString.Replace("'", "").Trim)
                    End If
                    cmd2.CommandText = sSQL
                    cmd2.ExecuteNonQuery()

                    iNumDoc = DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Replace("'", "").Trim

                ElseIf DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Nota Duplicada no sistema." Then
                    '--------------------------------------------------------------------------------------------------------------------------------------------------
                    'NOTA DUPLICADA NO SISTEMA
                    '
                    sSQL = " Select distinct b.IND_OPER, b.IND_EMIT, b.COD_MOD, b.COD_PART, b.SER, b.CHV_NFE, b.NUM_DOC "
                    sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                    sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                    sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Replace("'", "").Trim)
                    sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Replace("'", "").Trim)
                    cmd.CommandText = sSQL
                    RS = cmd.ExecuteReader

                    While RS.Read
                        sSQL = "exec PrTurboSPEDExcluirDOC "
                        sSQL = sSQL & " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
                        sSQL = sSQL & " @Ano           = " & Year(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @Mes           = " & Month(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @IND_OPER      = " + Funcoes.aspas(RS("IND_OPER").ToString) + ","
                        sSQL = sSQL & " @IND_EMIT      = " + Funcoes.aspas(RS("IND_EMIT").ToString) + ","
                        sSQL = sSQL & " @COD_PART      = " + Funcoes.aspas(RS("COD_PART").ToString) + ","
                        sSQL = sSQL & " @COD_MOD       = " + Funcoes.aspas(RS("COD_MOD").ToString) + ","
                        sSQL = sSQL & " @SER           = " + Funcoes.aspas(RS("SER").ToString.Trim) + ","
                        sSQL = sSQL & " @NUM_DOC       = " + NumeroSQL(RS("NUM_DOC").ToString) + ","
                        sSQL = sSQL & " @ChaveAcessoDOC = " + Funcoes.aspas(RS("CHV_NFE").ToString) + ","
                        sSQL = sSQL & " @UsuarioImpSPED = " + Funcoes.aspas(UsuarioLogin)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "delete RFDNota1Item"
                        sSQL = sSQL & " where  RFDNota1Item.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and    RFDNota1Item.CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                        sSQL = sSQL & " and    RFDNota1Item.Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "delete RFDNota1"
                        sSQL = sSQL & " where	RFDNota1.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and    RFDNota1.CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                        sSQL = sSQL & " and    RFDNota1.Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "update RFDNota1_Buffer SET "
                        sSQL = sSQL & " Status = " + Funcoes.aspas("P") + ","
                        sSQL = sSQL & " Motivo = " + Funcoes.aspas("") + ","
                        sSQL = sSQL & " AcaoAnalisada = " + Funcoes.aspas("I") + ","
                        sSQL = sSQL & " AcaoEfetivada = " + Funcoes.aspas("S")
                        sSQL = sSQL & " where Ano = " & Year(txtCompetencia.Value)
                        sSQL = sSQL & " and Mes  = " & Month(txtCompetencia.Value)
                        sSQL = sSQL & " and Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        sSQL = sSQL & " and ModeloDocumento = " + NumeroSQL(RS("COD_MOD").ToString)
                        sSQL = sSQL & " and ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                        If IND_OPER = "0" Then
                            sSQL = sSQL & " and TipoEntrada = 'X'"
                        Else
                            sSQL = sSQL & " and TipoSaida = 'X'"
                        End If
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()
                    End While
                    RS.Close()
                    iNumDoc = DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Replace("'", "").Trim

                ElseIf DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Diferença no Valor Contabil: Valor Contabil do Livro Menor que o Valor Contabil Escriturado." _
                Or DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Diferença no Valor Contabil: Valor Contabil do Livro Maior que o Valor Contabil Escriturado." Then

                    '--------------------------------------------------------------------------------------------------------------------------------------------------
                    'DIFERENÇA NO VALOR CONTABIL
                    '
                    ValorContabil_Menor = 0
                    ValorContabil_Maior = 0
                    sModelo = ""
                    sCodEmit = ""
                    sCodPart = ""
                    sSer = ""
                    iNumDoc = ""
                    sCFOP = DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim
                    iItem = ""
                    sSQL = " Select * "
                    sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                    sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                    sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Trim)
                    sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Trim)
                    sSQL = sSQL & " and	b.C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim)
                    cmd.CommandText = sSQL
                    RS = cmd.ExecuteReader
                    If RS.Read = True Then
                        sModelo = RS("COD_MOD").ToString
                        sCodEmit = RS("IND_EMIT").ToString
                        sCodPart = RS("COD_PART").ToString
                        sSer = RS("SER").ToString
                        iNumDoc = RS("NUM_DOC").ToString

                        'Lanco Erro de NF Pendente na Tabela de Erros 
                        sSQL = "insert Buffer_C100_Erros (Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, DataHoraValidacao, ColecaoErros)"
                        sSQL = sSQL & " select Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, getdate(), "
                        sSQL = sSQL & " ColecaoErros = '<Erro:X:099> Reenviado Novamente Por Opçao do Operador'"
                        sSQL = sSQL & " from Buffer_C100"
                        sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and Ano = " + Funcoes.aspas(Ano)
                        sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                        sSQL = sSQL & " and COD_MOD = " + Funcoes.aspas(sModelo)
                        sSQL = sSQL & " and IND_EMIT = " + Funcoes.aspas(sCodEmit)
                        sSQL = sSQL & " and COD_PART = " + Funcoes.aspas(sCodPart)
                        sSQL = sSQL & " and SER = " + Funcoes.aspas(sSer)
                        sSQL = sSQL & " and NUM_DOC = " + Funcoes.aspas(iNumDoc)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()


                        sSQL = "update Buffer_C100 with (rowlock) set "
                        sSQL = sSQL & "Status = " + Funcoes.aspas("I") + ","
                        If DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Diferença no Valor Contabil: Valor Contabil do Livro Menor que o Valor Contabil Escriturado." Then
                            ValorContabil_Menor = Funcoes.MyVal(Format((DataGridView1.SelectedRows(I).Cells("ValorContabil_Livro").Value - Funcoes.MyVal(DataGridView1.SelectedRows(I).Cells("ValorContabil").Value)), "#0.0000"))
                            If ValorContabil_Menor < 0 Then ValorContabil_Menor = ValorContabil_Menor * (-1)
                            sSQL = sSQL & " VL_DESC = Buffer_C100.VL_DESC + " & Funcoes.SQLDecimal(ValorContabil_Menor) & ","
                        Else
                            ValorContabil_Maior = Funcoes.MyVal(Format((DataGridView1.SelectedRows(I).Cells("ValorContabil_Livro").Value - Funcoes.MyVal(DataGridView1.SelectedRows(I).Cells("ValorContabil").Value)), "#0.0000"))
                            sSQL = sSQL & " VL_OUT_DA = Buffer_C100.VL_OUT_DA + " & Funcoes.SQLDecimal(ValorContabil_Maior) & ","
                        End If
                        sSQL = sSQL & " VL_DOC = VL_DOC "
                        sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and Ano = " + Funcoes.aspas(Ano)
                        sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                        sSQL = sSQL & " and COD_MOD = " + Funcoes.aspas(sModelo)
                        sSQL = sSQL & " and IND_EMIT = " + Funcoes.aspas(sCodEmit)
                        sSQL = sSQL & " and COD_PART = " + Funcoes.aspas(sCodPart)
                        sSQL = sSQL & " and SER = " + Funcoes.aspas(sSer)
                        sSQL = sSQL & " and NUM_DOC = " + Funcoes.aspas(iNumDoc)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        Dim iQtdeLinhas As Integer = 0
                        If ValorContabil_Maior + ValorContabil_Menor > 5 Then
                            sSQL = " Select count(*) QtdeLinhas "
                            sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                            sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                            sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                            sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                            sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " and	b.C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " and    b.COD_MOD = " + Funcoes.aspas(sModelo)
                            cmd2.CommandText = sSQL
                            RS2 = cmd2.ExecuteReader
                            If RS2.Read = True Then
                                iQtdeLinhas = Val(RS2("QtdeLinhas").ToString)
                            End If
                            RS2.Close()
                        Else
                            sSQL = " Select top 1 *  "
                            sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                            sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                            sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                            sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                            sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " and	b.C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " and    b.COD_MOD = " + Funcoes.aspas(sModelo)
                            cmd2.CommandText = sSQL
                            RS2 = cmd2.ExecuteReader
                            If RS2.Read = True Then
                                iItem = RS2("C170_NUM_ITEM").ToString
                            End If
                            RS2.Close()
                        End If

                        sSQL = "update Buffer_C100 with (rowlock) set "
                        If DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Diferença no Valor Contabil: Valor Contabil do Livro Menor que o Valor Contabil Escriturado." Then
                            If iQtdeLinhas > 0 Then ValorContabil_Menor = ValorContabil_Menor / iQtdeLinhas
                            sSQL = sSQL & " C170_VL_DESC = Buffer_C100.C170_VL_DESC + " & Funcoes.SQLDecimal(ValorContabil_Menor) & ","
                        Else
                            If iQtdeLinhas > 0 Then ValorContabil_Maior = ValorContabil_Maior / iQtdeLinhas
                            sSQL = sSQL & " C170_VL_OUT_DA = Buffer_C100.C170_VL_OUT_DA + " & Funcoes.SQLDecimal(ValorContabil_Maior) & ","
                        End If
                        sSQL = sSQL & " VL_DOC = VL_DOC "
                        sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and Ano = " + Funcoes.aspas(Ano)
                        sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                        sSQL = sSQL & " and COD_MOD = " + Funcoes.aspas(sModelo)
                        sSQL = sSQL & " and IND_EMIT = " + Funcoes.aspas(sCodEmit)
                        sSQL = sSQL & " and COD_PART = " + Funcoes.aspas(sCodPart)
                        sSQL = sSQL & " and SER = " + Funcoes.aspas(sSer)
                        sSQL = sSQL & " and NUM_DOC = " + Funcoes.aspas(iNumDoc)
                        If iQtdeLinhas = 0 Then
                            sSQL = sSQL & " and C170_NUM_ITEM = " + Funcoes.aspas(iItem)
                        End If
                        sSQL = sSQL & " and C170_CFOP = " + Funcoes.aspas(sCFOP)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()
                    End If
                    RS.Close()

                ElseIf DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Diferença na Base de Calculo e/ou Valor de ICMS." Then
                    If Val(DataGridView1.SelectedRows(I).Cells("BaseCalculoICMS_Livro").Value) = 0 Or Val(DataGridView1.SelectedRows(I).Cells("DiferencaBaseICMS").Value) > 0 Then
                        'SE A BASE DE CALCULO DO ICMS NO LIVRO FOR ZERADA
                        sModelo = ""
                        sCodEmit = ""
                        sCodPart = ""
                        sSer = ""
                        iNumDoc = ""
                        sCFOP = DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim
                        iItem = ""
                        sSQL = " Select * "
                        sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                        sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                        sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                        sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                        sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Trim)
                        sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Trim)
                        sSQL = sSQL & " and	b.C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim)
                        cmd.CommandText = sSQL
                        RS = cmd.ExecuteReader
                        If RS.Read = True Then
                            sModelo = RS("COD_MOD").ToString
                            sCodEmit = RS("IND_EMIT").ToString
                            sCodPart = RS("COD_PART").ToString
                            sSer = RS("SER").ToString
                            iNumDoc = RS("NUM_DOC").ToString

                            'Lanco Erro de NF Pendente na Tabela de Erros 
                            sSQL = "insert Buffer_C100_Erros (Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, DataHoraValidacao, ColecaoErros)"
                            sSQL = sSQL & " select Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, getdate(), "
                            sSQL = sSQL & " ColecaoErros = '<Erro:X:099> Reenviado Novamente Por Opçao do Operador'"
                            sSQL = sSQL & " from Buffer_C100"
                            sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and Ano = " + Funcoes.aspas(Ano)
                            sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                            sSQL = sSQL & " and COD_MOD = " + Funcoes.aspas(sModelo)
                            sSQL = sSQL & " and IND_EMIT = " + Funcoes.aspas(sCodEmit)
                            sSQL = sSQL & " and COD_PART = " + Funcoes.aspas(sCodPart)
                            sSQL = sSQL & " and SER = " + Funcoes.aspas(sSer)
                            sSQL = sSQL & " and NUM_DOC = " + Funcoes.aspas(iNumDoc)
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()

                            sSQL = "update Buffer_C100 with (rowlock) set "
                            sSQL = sSQL & "Status = " + Funcoes.aspas("I") + ","
                            If Val(DataGridView1.SelectedRows(I).Cells("BaseCalculoICMS_Livro").Value) = 0 Then
                                sSQL = sSQL & " VL_BC_ICMS = " & Funcoes.SQLDecimal(0) & ","
                                sSQL = sSQL & " VL_ICMS = " & Funcoes.SQLDecimal(0)
                            ElseIf Val(DataGridView1.SelectedRows(I).Cells("DiferencaBaseICMS").Value) > 0 Then
                                sSQL = sSQL & " VL_BC_ICMS = " & Funcoes.SQLDecimal(DataGridView1.SelectedRows(I).Cells("C170_VL_ITEM").Value)
                            End If
                            sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and Ano = " + Funcoes.aspas(Ano)
                            sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                            sSQL = sSQL & " and COD_MOD = " + Funcoes.aspas(sModelo)
                            sSQL = sSQL & " and IND_EMIT = " + Funcoes.aspas(sCodEmit)
                            sSQL = sSQL & " and COD_PART = " + Funcoes.aspas(sCodPart)
                            sSQL = sSQL & " and SER = " + Funcoes.aspas(sSer)
                            sSQL = sSQL & " and NUM_DOC = " + Funcoes.aspas(iNumDoc)
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()

                            sSQL = " Select Top 1 C170_NUM_ITEM "
                            sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                            sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                            sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                            sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                            sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " and	b.C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim)
                            sSQL = sSQL & " order by C170_NUM_ITEM"
                            cmd2.CommandText = sSQL
                            RS2 = cmd2.ExecuteReader
                            If RS2.Read = True Then
                                iItem = RS2("C170_NUM_ITEM").ToString
                            End If
                            RS2.Close()

                            sSQL = "update Buffer_C100 with (rowlock) set "
                            If Val(DataGridView1.SelectedRows(I).Cells("BaseCalculoICMS_Livro").Value) = 0 Then
                                sSQL = sSQL & " C170_VL_BC_ICMS = " & Funcoes.SQLDecimal(0) & ","
                                sSQL = sSQL & " C170_ALIQ_ICMS = " & Funcoes.SQLDecimal(0) & ","
                                sSQL = sSQL & " C170_VL_ICMS = " & Funcoes.SQLDecimal(0) & ","
                                sSQL = sSQL & " C170_CST_ICMS = " + Funcoes.aspas("090") + ","
                            ElseIf Val(DataGridView1.SelectedRows(I).Cells("DiferencaBaseICMS").Value) > 0 Then
                                If Val(DataGridView1.SelectedRows(I).Cells("AliquotaICMS_Livro").Value) > 0 Then
                                    sSQL = sSQL & " C170_VL_BC_ICMS = C170_VL_ITEM ,"
                                    sSQL = sSQL & " C170_ALIQ_ICMS = " & Funcoes.SQLDecimal(DataGridView1.SelectedRows(I).Cells("AliquotaICMS_Livro").Value) & ","
                                    sSQL = sSQL & " C170_VL_ICMS = (C170_VL_ITEM * " & Funcoes.SQLDecimal(CDec(DataGridView1.SelectedRows(I).Cells("AliquotaICMS_Livro").Value)) & " / 100.0),"
                                    sSQL = sSQL & " C170_CST_ICMS = " + Funcoes.aspas("000") + ","
                                End If
                            End If
                            sSQL = sSQL & " VL_DOC = VL_DOC "
                            sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and Ano = " + Funcoes.aspas(Ano)
                            sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                            sSQL = sSQL & " and COD_MOD = " + Funcoes.aspas(sModelo)
                            sSQL = sSQL & " and IND_EMIT = " + Funcoes.aspas(sCodEmit)
                            sSQL = sSQL & " and COD_PART = " + Funcoes.aspas(sCodPart)
                            sSQL = sSQL & " and SER = " + Funcoes.aspas(sSer)
                            sSQL = sSQL & " and NUM_DOC = " + Funcoes.aspas(iNumDoc)
                            sSQL = sSQL & " and C170_CFOP = " + Funcoes.aspas(sCFOP)
                            If Val(DataGridView1.SelectedRows(I).Cells("DiferencaBaseICMS").Value) > 0 Then
                                If Val(DataGridView1.SelectedRows(I).Cells("AliquotaICMS_Livro").Value) > 0 Then
                                    sSQL = sSQL & " and C170_CST_ICMS in ('000','020')"
                                End If
                            End If
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()
                        End If
                        RS.Close()

                    ElseIf Val(DataGridView1.SelectedRows(I).Cells("DiferencaBaseICMS").Value) <= 0 Then
                        'CASO SEJA IGUAL, DELETAR NOTA PARA REFAZER.
                        sModelo = ""
                        sCodEmit = ""
                        sCodPart = ""
                        sSer = ""
                        iNumDoc = ""
                        sCFOP = DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim
                        sSQL = " Select * "
                        sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                        sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                        sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                        sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                        sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Trim)
                        sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Trim)
                        sSQL = sSQL & " and	b.C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim)
                        cmd.CommandText = sSQL
                        RS = cmd.ExecuteReader
                        While RS.Read = True
                            sModelo = RS("COD_MOD").ToString
                            sCodEmit = RS("IND_EMIT").ToString
                            sCodPart = RS("COD_PART").ToString
                            sSer = RS("SER").ToString
                            iNumDoc = RS("NUM_DOC").ToString

                            sSQL = "exec PrTurboSPEDExcluirDOC "
                            sSQL = sSQL & " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
                            sSQL = sSQL & " @Ano           = " & Year(txtCompetencia.Value) & ","
                            sSQL = sSQL & " @Mes           = " & Month(txtCompetencia.Value) & ","
                            sSQL = sSQL & " @IND_OPER      = " + Funcoes.aspas(RS("IND_OPER").ToString) + ","
                            sSQL = sSQL & " @IND_EMIT      = " + Funcoes.aspas(RS("IND_EMIT").ToString) + ","
                            sSQL = sSQL & " @COD_PART      = " + Funcoes.aspas(RS("COD_PART").ToString) + ","
                            sSQL = sSQL & " @COD_MOD       = " + Funcoes.aspas(RS("COD_MOD").ToString) + ","
                            sSQL = sSQL & " @SER           = " + Funcoes.aspas(RS("SER").ToString.Trim) + ","
                            sSQL = sSQL & " @NUM_DOC       = " + NumeroSQL(RS("NUM_DOC").ToString) + ","
                            sSQL = sSQL & " @ChaveAcessoDOC = " + Funcoes.aspas(RS("CHV_NFE").ToString) + ","
                            sSQL = sSQL & " @UsuarioImpSPED = " + Funcoes.aspas(UsuarioLogin)
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()

                            sSQL = "delete RFDNota1Item"
                            sSQL = sSQL & " where  RFDNota1Item.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and    RFDNota1Item.CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                            sSQL = sSQL & " and    RFDNota1Item.Serie = " + Funcoes.aspas(RS("SER").ToString)
                            sSQL = sSQL & " and    RFDNota1Item.Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()

                            sSQL = "delete RFDNota1"
                            sSQL = sSQL & " where	RFDNota1.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and    RFDNota1.CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                            sSQL = sSQL & " and    RFDNota1.Serie = " + Funcoes.aspas(RS("SER").ToString)
                            sSQL = sSQL & " and    RFDNota1.Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()

                            sSQL = "delete RFDNFE"
                            sSQL = sSQL & " where RFDNFE.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and RFDNFE.ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()

                            sSQL = "delete RFDNFEEVE"
                            sSQL = sSQL & " where RFDNFEEVE.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                            sSQL = sSQL & " and RFDNFEEVE.ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()

                            sSQL = "update RFDNota1_Buffer SET "
                            sSQL = sSQL & " Status = " + Funcoes.aspas("P") + ","
                            sSQL = sSQL & " Motivo = " + Funcoes.aspas("") + ","
                            sSQL = sSQL & " AcaoAnalisada = " + Funcoes.aspas("I") + ","
                            sSQL = sSQL & " AcaoEfetivada = " + Funcoes.aspas("I") + ","
                            sSQL = sSQL & " ModeloDocumento = " + Funcoes.aspas("01") + ","
                            sSQL = sSQL & " ChaveAcessoNFE = " + Funcoes.aspas("")
                            sSQL = sSQL & " where Ano = " & Year(txtCompetencia.Value)
                            sSQL = sSQL & " and Mes  = " & Month(txtCompetencia.Value)
                            sSQL = sSQL & " and Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                            sSQL = sSQL & " and ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                            cmd2.CommandText = sSQL
                            cmd2.ExecuteNonQuery()
                        End While
                        RS.Close()

                    Else
                        'REJEITAR A NOTA E PARA EFETUAR MANUALMENTE
                        DataGridView1.SelectedRows(I).Cells("Motivo").Value = DataGridView1.SelectedRows(I).Cells("Motivo").Value & " Alterar Manualmente."

                        If lMsgHumana = False Then
                            MsgBox("ATENÇÃO:" + vbNewLine + vbNewLine + "Existem Alterações a serem Feitas MANUALMENTE. Confirma nos Motivos ao Final!", MsgBoxStyle.Exclamation, "MENSAGEM")
                        End If
                        lMsgHumana = True

                    End If
                ElseIf DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Divergência de CFOP entre o Livro e a Escrituração." Then
                    sModelo = ""
                    sCodEmit = ""
                    sCodPart = ""
                    iNumDoc = ""
                    sCFOP = DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim
                    sSQL = " Select * "
                    sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                    sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                    sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Trim)
                    sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Trim)
                    sSQL = sSQL & " and	b.C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP").Value.ToString.Trim)
                    cmd.CommandText = sSQL
                    RS = cmd.ExecuteReader
                    If RS.Read = True Then
                        sModelo = RS("COD_MOD").ToString
                        sCodEmit = RS("IND_EMIT").ToString
                        sCodPart = RS("COD_PART").ToString
                        sSer = RS("SER").ToString
                        iNumDoc = RS("NUM_DOC").ToString

                        'Lanco Erro de NF Pendente na Tabela de Erros 
                        sSQL = "insert Buffer_C100_Erros (Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, DataHoraValidacao, ColecaoErros)"
                        sSQL = sSQL & " select Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, getdate(), "
                        sSQL = sSQL & " ColecaoErros = '<Erro:X:099> Reenviado Novamente Por Opçao do Operador'"
                        sSQL = sSQL & " from Buffer_C100"
                        sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and Ano = " + Funcoes.aspas(Ano)
                        sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                        sSQL = sSQL & " and COD_MOD = " + Funcoes.aspas(sModelo)
                        sSQL = sSQL & " and IND_EMIT = " + Funcoes.aspas(sCodEmit)
                        sSQL = sSQL & " and COD_PART = " + Funcoes.aspas(sCodPart)
                        sSQL = sSQL & " and SER = " + Funcoes.aspas(sSer)
                        sSQL = sSQL & " and NUM_DOC = " + Funcoes.aspas(iNumDoc)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "update Buffer_C100 with (rowlock) set "
                        sSQL = sSQL & "Status = " + Funcoes.aspas("I") + ","
                        sSQL = sSQL & " C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP_Livro").Value.ToString.Trim)
                        sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and Ano = " + Funcoes.aspas(Ano)
                        sSQL = sSQL & " and Mes = " + Funcoes.aspas(Mes)
                        sSQL = sSQL & " and COD_MOD = " + Funcoes.aspas(sModelo)
                        sSQL = sSQL & " and IND_EMIT = " + Funcoes.aspas(sCodEmit)
                        sSQL = sSQL & " and COD_PART = " + Funcoes.aspas(sCodPart)
                        sSQL = sSQL & " and SER = " + Funcoes.aspas(sSer)
                        sSQL = sSQL & " and NUM_DOC = " + Funcoes.aspas(iNumDoc)
                        sSQL = sSQL & " and C170_CFOP = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("C170_CFOP").Value.ToString.Trim)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()
                    End If
                    RS.Close()
                ElseIf DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Existe no Livro com Aliquotas Diferentes." Then
                    'marca a nota como disponivel aonde o sistema vai seleciona-la e vai puxar todos os itens, como foram digitados
                    sSQL = " Select distinct b.IND_OPER, b.IND_EMIT, b.COD_MOD, b.COD_PART, b.SER, b.CHV_NFE, b.NUM_DOC "
                    sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                    sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                    sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART").Value.ToString.Replace("'", "").Trim)
                    sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC").Value.ToString.Replace("'", "").Trim)
                    cmd.CommandText = sSQL
                    RS = cmd.ExecuteReader
                    While RS.Read
                        sSQL = "exec PrTurboSPEDExcluirDOC "
                        sSQL = sSQL & " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
                        sSQL = sSQL & " @Ano           = " & Year(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @Mes           = " & Month(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @IND_OPER      = " + Funcoes.aspas(RS("IND_OPER").ToString) + ","
                        sSQL = sSQL & " @IND_EMIT      = " + Funcoes.aspas(RS("IND_EMIT").ToString) + ","
                        sSQL = sSQL & " @COD_PART      = " + Funcoes.aspas(RS("COD_PART").ToString) + ","
                        sSQL = sSQL & " @COD_MOD       = " + Funcoes.aspas(RS("COD_MOD").ToString) + ","
                        sSQL = sSQL & " @SER           = " + Funcoes.aspas(RS("SER").ToString.Trim) + ","
                        sSQL = sSQL & " @NUM_DOC       = " + NumeroSQL(RS("NUM_DOC").ToString) + ","
                        sSQL = sSQL & " @ChaveAcessoDOC = " + Funcoes.aspas(RS("CHV_NFE").ToString) + ","
                        sSQL = sSQL & " @UsuarioImpSPED = " + Funcoes.aspas(UsuarioLogin)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "delete RFDNota1Item"
                        sSQL = sSQL & " where  RFDNota1Item.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and    RFDNota1Item.CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                        sSQL = sSQL & " and    RFDNota1Item.Serie = " + Funcoes.aspas(RS("SER").ToString)
                        sSQL = sSQL & " and    RFDNota1Item.Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "delete RFDNota1"
                        sSQL = sSQL & " where	RFDNota1.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and    RFDNota1.CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                        sSQL = sSQL & " and    RFDNota1.Serie = " + Funcoes.aspas(RS("SER").ToString)
                        sSQL = sSQL & " and    RFDNota1.Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "delete RFDNFE"
                        sSQL = sSQL & " where RFDNFE.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and RFDNFE.ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "delete RFDNFEEVE"
                        sSQL = sSQL & " where RFDNFEEVE.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and RFDNFEEVE.ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "update RFDNota1_Buffer SET "
                        sSQL = sSQL & " Status = " + Funcoes.aspas("P") + ","
                        sSQL = sSQL & " Motivo = " + Funcoes.aspas("") + ","
                        sSQL = sSQL & " AcaoAnalisada = " + Funcoes.aspas("I") + ","
                        sSQL = sSQL & " AcaoEfetivada = " + Funcoes.aspas("I") + ","
                        sSQL = sSQL & " ModeloDocumento = " + Funcoes.aspas("01") + ","
                        sSQL = sSQL & " ChaveAcessoNFE = " + Funcoes.aspas("")
                        sSQL = sSQL & " where Ano = " & Year(txtCompetencia.Value)
                        sSQL = sSQL & " and Mes  = " & Month(txtCompetencia.Value)
                        sSQL = sSQL & " and Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        sSQL = sSQL & " and ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()
                    End While
                    RS.Close()
                ElseIf DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim = "Nota Duplicada no sistema." Then
                    '--------------------------------------------------------------------------------------------------------------------------------------------------
                    'ENCONTRA DUPLICIDADE, NA 0 e na 1, E ITENS DUPLICADOS 
                    '
                    sSQL = " Select distinct b.IND_OPER, b.IND_EMIT, b.COD_MOD, b.COD_PART, b.SER, b.CHV_NFE, b.NUM_DOC "
                    sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                    sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                    sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART").Value.ToString.Replace("'", "").Trim)
                    sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC").Value.ToString.Replace("'", "").Trim)
                    sSQL = sSQL & " and	b.COD_MOD = " + Funcoes.aspas("01")
                    cmd.CommandText = sSQL
                    RS = cmd.ExecuteReader

                    While RS.Read
                        sSQL = "exec PrTurboSPEDExcluirDOC "
                        sSQL = sSQL & " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
                        sSQL = sSQL & " @Ano           = " & Year(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @Mes           = " & Month(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @IND_OPER      = " + Funcoes.aspas(RS("IND_OPER").ToString) + ","
                        sSQL = sSQL & " @IND_EMIT      = " + Funcoes.aspas(RS("IND_EMIT").ToString) + ","
                        sSQL = sSQL & " @COD_PART      = " + Funcoes.aspas(RS("COD_PART").ToString) + ","
                        sSQL = sSQL & " @COD_MOD       = " + Funcoes.aspas(RS("COD_MOD").ToString) + ","
                        sSQL = sSQL & " @SER           = " + Funcoes.aspas(RS("SER").ToString.Trim) + ","
                        sSQL = sSQL & " @NUM_DOC       = " + NumeroSQL(RS("NUM_DOC").ToString) + ","
                        sSQL = sSQL & " @ChaveAcessoDOC = " + Funcoes.aspas(RS("CHV_NFE").ToString) + ","
                        sSQL = sSQL & " @UsuarioImpSPED = " + Funcoes.aspas(UsuarioLogin)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()
                    End While
                    RS.Close()

                ElseIf DataGridView1.SelectedRows(I).Cells("Motivo").Value.ToString.Trim.Length > 0 Then
                    '--------------------------------------------------------------------------------------------------------------------------------------------------
                    'DEMAIS MOTIVOS - EXCLUIR NOTA PARA SER IMPORTADA NOVAMENTE
                    '
                    sSQL = " Select distinct b.IND_OPER, b.IND_EMIT, b.COD_MOD, b.COD_PART, b.SER, b.CHV_NFE, b.NUM_DOC "
                    sSQL = sSQL & " from Buffer_C100 b (NOLOCK)"
                    sSQL = sSQL & " where	b.Ano = " + Funcoes.aspas(Ano)
                    sSQL = sSQL & " and	b.Mes = " + Funcoes.aspas(Mes)
                    sSQL = sSQL & " and	b.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                    sSQL = sSQL & " and	b.IND_OPER = " + Funcoes.aspas(IND_OPER)
                    sSQL = sSQL & " and	b.COD_PART = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("COD_PART_Livro").Value.ToString.Replace("'", "").Trim)
                    sSQL = sSQL & " and	b.NUM_DOC = " + Funcoes.aspas(DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Replace("'", "").Trim)
                    cmd.CommandText = sSQL
                    RS = cmd.ExecuteReader

                    While RS.Read
                        sSQL = "exec PrTurboSPEDExcluirDOC "
                        sSQL = sSQL & " @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ","
                        sSQL = sSQL & " @Ano           = " & Year(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @Mes           = " & Month(txtCompetencia.Value) & ","
                        sSQL = sSQL & " @IND_OPER      = " + Funcoes.aspas(RS("IND_OPER").ToString) + ","
                        sSQL = sSQL & " @IND_EMIT      = " + Funcoes.aspas(RS("IND_EMIT").ToString) + ","
                        sSQL = sSQL & " @COD_PART      = " + Funcoes.aspas(RS("COD_PART").ToString) + ","
                        sSQL = sSQL & " @COD_MOD       = " + Funcoes.aspas(RS("COD_MOD").ToString) + ","
                        sSQL = sSQL & " @SER           = " + Funcoes.aspas(RS("SER").ToString.Trim) + ","
                        sSQL = sSQL & " @NUM_DOC       = " + NumeroSQL(RS("NUM_DOC").ToString) + ","
                        sSQL = sSQL & " @ChaveAcessoDOC = " + Funcoes.aspas(RS("CHV_NFE").ToString) + ","
                        sSQL = sSQL & " @UsuarioImpSPED = " + Funcoes.aspas(UsuarioLogin)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "delete RFDNota1Item"
                        sSQL = sSQL & " where  RFDNota1Item.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and    RFDNota1Item.CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                        sSQL = sSQL & " and    RFDNota1Item.Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "delete RFDNota1"
                        sSQL = sSQL & " where	RFDNota1.CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and    RFDNota1.CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                        sSQL = sSQL & " and    RFDNota1.Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        sSQL = "update RFDNota1_Buffer SET "
                        sSQL = sSQL & " Status = " + Funcoes.aspas("P") + ","
                        sSQL = sSQL & " Motivo = " + Funcoes.aspas("") + ","
                        sSQL = sSQL & " AcaoAnalisada = " + Funcoes.aspas("I") + ","
                        sSQL = sSQL & " AcaoEfetivada = " + Funcoes.aspas("S") + ","
                        sSQL = sSQL & " ModeloDocumento = " + Funcoes.aspas("01") + ","
                        sSQL = sSQL & " ChaveAcessoNFE = " + Funcoes.aspas("")
                        sSQL = sSQL & " where Ano = " & Year(txtCompetencia.Value)
                        sSQL = sSQL & " and Mes  = " & Month(txtCompetencia.Value)
                        sSQL = sSQL & " and Numero = " + NumeroSQL(RS("NUM_DOC").ToString)
                        sSQL = sSQL & " and ModeloDocumento = " + NumeroSQL(RS("COD_MOD").ToString)
                        sSQL = sSQL & " and ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                        If IND_OPER = "0" Then
                            sSQL = sSQL & " and TipoEntrada = 'X'"
                        Else
                            sSQL = sSQL & " and TipoSaida = 'X'"
                        End If
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()

                        'marca a nota como Disponível para ser Importada novamente
                        sSQL = "update RFDNFE set "
                        sSQL = sSQL & "Status = 'X', "
                        sSQL = sSQL & "LogObs = " + Funcoes.aspas("Movido p/ [X] - " & UsuarioLogin & " - " & Format(Now, "dd/MM/yyyy HH:mm") & " (Rotina para bater Apuracao com o Livro)")
                        sSQL = sSQL & " where CaixaEntrada = " + Funcoes.aspas(CaixaEntrada)
                        sSQL = sSQL & " and CNPJCPFEmitente = " + Funcoes.aspas(RS("COD_PART").ToString)
                        sSQL = sSQL & " and Serie = " + Funcoes.aspas(RS("SER").ToString.Trim)
                        sSQL = sSQL & " and Numero = " & Val(RS("NUM_DOC").ToString.Trim)
                        sSQL = sSQL & " and ChaveAcessoNFE = " + Funcoes.aspas(RS("CHV_NFE").ToString)
                        cmd2.CommandText = sSQL
                        cmd2.ExecuteNonQuery()
                    End While
                    RS.Close()
                    iNumDoc = DataGridView1.SelectedRows(I).Cells("NUM_DOC_Livro").Value.ToString.Replace("'", "").Trim

                End If
            Next

            lblStatus.Text = "Status:"
            lblStatus.Visible = False

            If iNumDoc.Trim.Length > 0 Then
                MsgBox("ATENÇÃO!! As notas ajustadas agora estão no Status Pendentes, na tela de Importação de Notas Modelo 01", MsgBoxStyle.Exclamation, "MENSAGEM")
            Else
                MsgBox("Nenhuma das notas Selecionadas possuia a coluna Motivo com os valores Parametrizados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

        Catch EX As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " + EX.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            If DB2.State = ConnectionState.Open Then DB2.Close()
            Cursor = Cursors.Default
            btnExecutar.Enabled = False
            btnAjustarNotasSelecionadas.Enabled = True
        End Try
    End Sub

    Private Function NumeroSQL(ByVal valor As String) As String
        Return Decimal.Parse(valor, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function


End Class
