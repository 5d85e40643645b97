''' <summary>
''' The PIS/COFINS assessment of a month of the EFD Contribuicoes as the assessment screen
''' (frmTORROREXCadgetApurPisCofins3) and the credit control screen (frmR1100_R1500) read and save
''' it, in the tables of the SPED base (Diversos.ConnectionStringDB): the contribution totals M200
''' (PIS) and M600 (COFINS), their detail by contribution code and rate M210/M610, the credits of
''' the month M100/M500 and the credits of earlier periods R1100F_Novo/R1500F_Novo, keyed by the
''' company root (CaixaEntradaMatriz), Ano and Mes. What a reading returns stands in DataSet
''' (its first table); a database error is shown and leaves that table empty.
''' </summary>
Public Class PisCofins3

    Public ReadOnly TSPED As String
    Public DataSet As New DataSet

    Private Const Dinheiro As String = "###,###,##0.00"

    Public Sub New(ByVal TSPED As String)
        Me.TSPED = If(TSPED, "")
    End Sub

    ''' <summary>Runs SQL with its values bound in order; a database error is shown and gives Nothing.</summary>
    Private Shared Function Executa(ByVal SQL As String, ByVal Leitura As Boolean, ByVal Valores As IEnumerable(Of Object)) As DataTable
        Try
            Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB)
                Using Comando As New OleDb.OleDbCommand(SQL, Conexao)
                    For Each Valor As Object In Valores
                        Comando.Parameters.AddWithValue("@p" & Comando.Parameters.Count, If(Valor, CObj("")))
                    Next
                    Conexao.Open()
                    Dim Tabela As New DataTable("Tabela")
                    If Leitura Then
                        Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
                            Adaptador.Fill(Tabela)
                        End Using
                    Else
                        Comando.ExecuteNonQuery()
                    End If
                    Return Tabela
                End Using
            End Using
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
        Return Nothing
    End Function

    ''' <summary>The reading as the first table of DataSet (an empty table when it failed).</summary>
    Private Function Guarda(ByVal Tabela As DataTable) As DataTable
        DataSet = New DataSet
        DataSet.Tables.Add(If(Tabela, New DataTable("Tabela")))
        Return DataSet.Tables(0)
    End Function

    ''' <summary>An amount as the screens show it ("1.234,56"), or as stored, as a number.</summary>
    Public Shared Function Valor(ByVal Texto As Object) As Decimal
        Return A100.Valor(If(Texto Is Nothing OrElse IsDBNull(Texto), "", Texto.ToString))
    End Function

    ''' <summary>The company (and, when given, inbox) and month filter; its values are added to Valores.</summary>
    Private Shared Function Onde(ByVal Valores As List(Of Object), ByVal CaixaEntradaMatriz As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As String
        Dim SQL As String = " WHERE CaixaEntradaMatriz = ?"
        Valores.Add(CaixaEntradaMatriz)
        If If(CaixaEntrada, "").Trim.Length <> 0 Then
            SQL &= " AND CaixaEntrada = ?"
            Valores.Add(CaixaEntrada)
        End If
        SQL &= " AND Ano = ? AND Mes = ?"
        Valores.Add(Ano) : Valores.Add(Mes)
        Return SQL
    End Function

    ''' <summary>Fills the combo with the credit type codes of table 4.3.6 ("101-..."); with ComItemEmBranco, an empty item first.</summary>
    Public Sub CriaTabela_CodCred(ByVal Combo As ComboBox, ByVal ComItemEmBranco As Boolean)
        TORROREXFuncoes.TORROREXMonitorFuncoes.CriaTabela_436(Combo, ComItemEmBranco)
    End Sub

    ''' <summary>
    ''' The origin of a credit of register 1100/1500 (ORIG_CRED "01" own operations, "02" taken over
    ''' from a succeeded company) as the indicator of register M100/M500 (IND_CRED_ORI "0", "1").
    ''' </summary>
    Public Function ConverteOrigemCreditoParaIndicadorCreditoOriundo(ByVal ORIG_CRED As String) As String
        If If(ORIG_CRED, "").Trim = "01" Then Return "0"
        Return "1"
    End Function

    ''' <summary>Fills the combo with the credit codes of the month: the month's credits (M100/M500) and those of earlier periods (R1100/R1500).</summary>
    Public Sub RecuperaCOD_CRED(ByVal CaixaEntradaMatriz As String, ByVal Ano As String, ByVal Mes As String, ByVal Combo As ComboBox)
        Dim Valores As New List(Of Object)
        Dim Partes As New List(Of String)
        For Each Tabela As String In {"M100", "M500", "R1100F_Novo", "R1500F_Novo"}
            Partes.Add("SELECT COD_CRED FROM " & Tabela & " (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, "", Ano, Mes))
        Next
        Dim Codigos As DataTable = Guarda(Executa(String.Join(" UNION ", Partes) & " ORDER BY COD_CRED", True, Valores))
        Combo.Items.Clear()
        For Each Linha As DataRow In Codigos.Rows
            Combo.Items.Add(Linha("COD_CRED").ToString.Trim)
        Next
    End Sub

    ''' <summary>
    ''' The month's own credit of the code (Tipo "P" PIS, M100; else COFINS, M500): the credit
    ''' available in Disponivel and the part already deducted in the month in Utilizado.
    ''' </summary>
    Public Sub RecuperaCreditoDisponivel(ByVal CaixaEntradaMatriz As String, ByVal Ano As String, ByVal Mes As String, ByVal COD_CRED As String, ByVal Tipo As String,
                                         ByVal Disponivel As TextBox, ByVal Utilizado As TextBox)
        Dim Valores As New List(Of Object)
        Dim SQL As String = "SELECT VL_CRED_DISP = SUM(VL_CRED_DISP), VL_CRED_DESC = SUM(VL_CRED_DESC) FROM " & If(Tipo = "P", "M100", "M500") & " (NOLOCK)" &
                            Onde(Valores, CaixaEntradaMatriz, "", Ano, Mes) & " AND COD_CRED = ?"
        Valores.Add(COD_CRED)
        Dim Credito As DataTable = Guarda(Executa(SQL, True, Valores))
        Disponivel.Text = Format(0, Dinheiro)
        Utilizado.Text = Format(0, Dinheiro)
        If Credito.Rows.Count > 0 Then
            Disponivel.Text = Format(Valor(Credito.Rows(0)("VL_CRED_DISP")), Dinheiro)
            Utilizado.Text = Format(Valor(Credito.Rows(0)("VL_CRED_DESC")), Dinheiro)
        End If
    End Sub

    ''' <summary>
    ''' The month's contribution totals of the company: one row per register (Origem "M200" PIS,
    ''' "M600" COFINS) in DataSet; the combo gets each row's contribution of the period.
    ''' </summary>
    Public Sub RecuperaApuracaoDebitos(ByVal CaixaEntradaMatriz As String, ByVal Ano As String, ByVal Mes As String, ByVal Combo As ComboBox)
        Dim Valores As New List(Of Object)
        Dim Partes As New List(Of String)
        For Each Registro As String In {"M200", "M600"}
            Partes.Add("SELECT Origem = '" & Registro & "', VL_TOT_CONT_NC_PER = SUM(VL_TOT_CONT_NC_PER), VL_TOT_CRED_DESC = SUM(VL_TOT_CRED_DESC)," &
                       " VL_TOT_CRED_DESC_ANT = SUM(VL_TOT_CRED_DESC_ANT), VL_TOT_CONT_NC_DEV = SUM(VL_TOT_CONT_NC_DEV), VL_RET_NC = SUM(VL_RET_NC)," &
                       " VL_OUT_DED_NC = SUM(VL_OUT_DED_NC), VL_CONT_NC_REC = SUM(VL_CONT_NC_REC), VL_TOT_CONT_CUM_PER = SUM(VL_TOT_CONT_CUM_PER)," &
                       " VL_RET_CUM = SUM(VL_RET_CUM), VL_OUT_DED_CUM = SUM(VL_OUT_DED_CUM), VL_CONT_CUM_REC = SUM(VL_CONT_CUM_REC), VL_TOT_CONT_REC = SUM(VL_TOT_CONT_REC)" &
                       " FROM " & Registro & " (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, "", Ano, Mes) & " HAVING COUNT(*) > 0")
        Next
        Dim Debitos As DataTable = Guarda(Executa(String.Join(" UNION ALL ", Partes), True, Valores))
        Combo.Items.Clear()
        For Each Linha As DataRow In Debitos.Rows
            Combo.Items.Add(Format(Valor(Linha("VL_TOT_CONT_NC_PER")), Dinheiro))
        Next
    End Sub

    ''' <summary>
    ''' The contribution of the code and rates of the month (of the inbox, or of every inbox when
    ''' CaixaEntrada is empty): one row per register (Origem "M210" PIS at AliqPIS, "M610" COFINS at
    ''' AliqCOFINS) in DataSet, the rate columns named ALIQ, QUANT_BC and ALIQ_QUANT for both.
    ''' </summary>
    Public Sub RecuperaApuracaoDebitosDetalhamento(ByVal CaixaEntradaMatriz As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String,
                                                   ByVal COD_CONT As String, ByVal AliqPIS As String, ByVal AliqCOFINS As String)
        Dim Valores As New List(Of Object)
        Dim Partes As New List(Of String)
        For Each Registro As String() In {New String() {"M210", "PIS", AliqPIS}, New String() {"M610", "COFINS", AliqCOFINS}}
            Dim Imposto As String = Registro(1)
            Partes.Add("SELECT Origem = '" & Registro(0) & "', VL_REC_BRT = SUM(VL_REC_BRT), VL_BC_CONT = SUM(VL_BC_CONT), ALIQ = MAX(ALIQ_" & Imposto & ")," &
                       " QUANT_BC = SUM(QUANT_BC_" & Imposto & "), ALIQ_QUANT = MAX(ALIQ_" & Imposto & "_QUANT), VL_CONT_APUR = SUM(VL_CONT_APUR)," &
                       " VL_AJUS_ACRES = SUM(VL_AJUS_ACRES), VL_AJUS_REDUC = SUM(VL_AJUS_REDUC), VL_CONT_DIFER = SUM(VL_CONT_DIFER)," &
                       " VL_CONT_DIFER_ANT = SUM(VL_CONT_DIFER_ANT), VL_CONT_PER = SUM(VL_CONT_PER)" &
                       " FROM " & Registro(0) & " (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, CaixaEntrada, Ano, Mes) &
                       " AND COD_CONT = ? AND ALIQ_" & Imposto & " = ? HAVING COUNT(*) > 0")
            Valores.Add(COD_CONT) : Valores.Add(Valor(Registro(2)))
        Next
        Guarda(Executa(String.Join(" UNION ALL ", Partes), True, Valores))
    End Sub

    ''' <summary>The contribution codes of the month (M210 and M610) of the inbox (or of every inbox).</summary>
    Public Function RecuperaCOD_CONT(ByVal CaixaEntradaMatriz As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As DataTable
        Dim Valores As New List(Of Object)
        Dim SQL As String = "SELECT COD_CONT FROM M210 (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, CaixaEntrada, Ano, Mes) &
                            " UNION SELECT COD_CONT FROM M610 (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, CaixaEntrada, Ano, Mes) & " ORDER BY COD_CONT"
        Return Guarda(Executa(SQL, True, Valores))
    End Function

    ''' <summary>The rates of the contribution code of the month: PIS (M210) with Imposto "PIS", else COFINS (M610).</summary>
    Public Function RecuperaAliquotas(ByVal CaixaEntradaMatriz As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String,
                                      ByVal COD_CONT As String, ByVal Imposto As String) As DataTable
        Dim Valores As New List(Of Object)
        Dim Registro As String = If(Imposto = "PIS", "M210", "M610")
        Dim SQL As String = "SELECT DISTINCT ALIQ = ALIQ_" & If(Imposto = "PIS", "PIS", "COFINS") & " FROM " & Registro & " (NOLOCK)" &
                            Onde(Valores, CaixaEntradaMatriz, CaixaEntrada, Ano, Mes) & " AND COD_CONT = ? ORDER BY 1"
        Valores.Add(COD_CONT)
        Return Guarda(Executa(SQL, True, Valores))
    End Function

    ''' <summary>
    ''' The month's own credits by code, PIS (M100) and COFINS (M500) side by side: the credit
    ''' available (SD_CRED_DISP_EFD_pis/_cofins) and the part deducted (ValorEfetivoUtilizado_pis/_cofins).
    ''' </summary>
    Public Function RecuperaCreditosPeriodo(ByVal CaixaEntradaMatriz As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As DataTable
        Dim Valores As New List(Of Object)
        Dim SQL As String = "SELECT COD_CRED, SD_CRED_DISP_EFD_pis = SUM(DispPis), ValorEfetivoUtilizado_pis = SUM(DescPis)," &
                            " SD_CRED_DISP_EFD_cofins = SUM(DispCofins), ValorEfetivoUtilizado_cofins = SUM(DescCofins) FROM (" &
                            " SELECT COD_CRED, DispPis = VL_CRED_DISP, DescPis = VL_CRED_DESC, DispCofins = 0, DescCofins = 0 FROM M100 (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, CaixaEntrada, Ano, Mes) &
                            " UNION ALL SELECT COD_CRED, 0, 0, VL_CRED_DISP, VL_CRED_DESC FROM M500 (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, CaixaEntrada, Ano, Mes) &
                            ") c GROUP BY COD_CRED ORDER BY COD_CRED"
        Return Guarda(Executa(SQL, True, Valores))
    End Function

    ''' <summary>The month's revenues not reached by the contribution: PIS (M400) and COFINS (M800) by CST.</summary>
    Public Function RecuperaReceitasNaoAlcancadas(ByVal CaixaEntradaMatriz As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As DataTable
        Dim Valores As New List(Of Object)
        Dim SQL As String = "SELECT Registro = 'M400', CST = CST_PIS, VL_TOT_REC = SUM(VL_TOT_REC) FROM M400 (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, CaixaEntrada, Ano, Mes) & " GROUP BY CST_PIS" &
                            " UNION ALL SELECT 'M800', CST_COFINS, SUM(VL_TOT_REC) FROM M800 (NOLOCK)" & Onde(Valores, CaixaEntradaMatriz, CaixaEntrada, Ano, Mes) & " GROUP BY CST_COFINS" &
                            " ORDER BY 1, 2"
        Return Guarda(Executa(SQL, True, Valores))
    End Function

    ''' <summary>PIS side of the credit control screen: the use of earlier credits (R1100F_Novo) and the totals of M200.</summary>
    Public Function SalvarApuracaoMesPIS(ByVal CaixaEntradaMatriz As String, ByVal Ano As String, ByVal Mes As String, ByVal dtg As DataGridView, ByVal COD_CRED As String,
                                         ByVal DisponivelUtilizacao As String, ByVal VL_CRED_DISP As String, ByVal UtilizarCredito As String,
                                         ByVal VL_TOT_CRED_DESC_ANT As String, ByVal VL_TOT_CRED_DESC As String, ByVal VL_TOT_CONT_NC_DEV As String,
                                         ByVal VL_CONT_NC_REC As String, ByVal VL_DEB_PER As String, ByVal VL_TOT_CONT_REC As String) As Boolean
        Return SalvarCreditosAnteriores("R1100F_Novo", "M200", CaixaEntradaMatriz, Ano, Mes, dtg, VL_TOT_CRED_DESC_ANT, VL_TOT_CRED_DESC, VL_TOT_CONT_NC_DEV, VL_CONT_NC_REC, VL_TOT_CONT_REC)
    End Function

    ''' <summary>COFINS side of the credit control screen: the use of earlier credits (R1500F_Novo) and the totals of M600.</summary>
    Public Function SalvarApuracaoMesCOFINS(ByVal CaixaEntradaMatriz As String, ByVal Ano As String, ByVal Mes As String, ByVal dtg As DataGridView, ByVal COD_CRED As String,
                                            ByVal DisponivelUtilizacao As String, ByVal VL_CRED_DISP As String, ByVal UtilizarCredito As String,
                                            ByVal VL_TOT_CRED_DESC_ANT As String, ByVal VL_TOT_CRED_DESC As String, ByVal VL_TOT_CONT_NC_DEV As String,
                                            ByVal VL_CONT_NC_REC As String, ByVal VL_DEB_PER As String, ByVal VL_TOT_CONT_REC As String) As Boolean
        Return SalvarCreditosAnteriores("R1500F_Novo", "M600", CaixaEntradaMatriz, Ano, Mes, dtg, VL_TOT_CRED_DESC_ANT, VL_TOT_CRED_DESC, VL_TOT_CONT_NC_DEV, VL_CONT_NC_REC, VL_TOT_CONT_REC)
    End Function

    ''' <summary>
    ''' Writes, for each credit row of the grid, the amount used in the month (ValorEfetivoUtilizado,
    ''' also as VL_CRED_DESC_EFD) and the balance left (SLD_CRED_FIM), then the month's totals.
    ''' </summary>
    Private Function SalvarCreditosAnteriores(ByVal TabelaCreditos As String, ByVal TabelaTotais As String, ByVal CaixaEntradaMatriz As String, ByVal Ano As String, ByVal Mes As String,
                                              ByVal dtg As DataGridView, ByVal VL_TOT_CRED_DESC_ANT As String, ByVal VL_TOT_CRED_DESC As String,
                                              ByVal VL_TOT_CONT_NC_DEV As String, ByVal VL_CONT_NC_REC As String, ByVal VL_TOT_CONT_REC As String) As Boolean
        For Each Linha As DataGridViewRow In dtg.Rows
            If Linha.IsNewRow Then Continue For
            Dim Celula = Function(c As String) If(Linha.Cells(c).Value, "").ToString.Trim
            Dim Utilizado As Decimal = Valor(Celula("ValorEfetivoUtilizado"))
            Dim Valores As New List(Of Object) From {Utilizado, Utilizado, Valor(Celula("SD_CRED_DISP_EFD")) - Utilizado,
                                                      CaixaEntradaMatriz, Celula("CaixaEntrada"), Ano, Mes, Celula("PER_APU_CRED"), Celula("ORIG_CRED"), Celula("CNPJ_SUC"), Celula("COD_CRED")}
            If Executa("UPDATE " & TabelaCreditos & " SET ValorEfetivoUtilizado = ?, VL_CRED_DESC_EFD = ?, SLD_CRED_FIM = ?" &
                       " WHERE CaixaEntradaMatriz = ? AND CaixaEntrada = ? AND Ano = ? AND Mes = ? AND PER_APU_CRED = ? AND ORIG_CRED = ? AND CNPJ_SUC = ? AND COD_CRED = ?",
                       False, Valores) Is Nothing Then Return False
        Next
        Dim Totais As New List(Of Object) From {Valor(VL_TOT_CRED_DESC_ANT), Valor(VL_TOT_CRED_DESC), Valor(VL_TOT_CONT_NC_DEV), Valor(VL_CONT_NC_REC), Valor(VL_TOT_CONT_REC)}
        Return Executa("UPDATE " & TabelaTotais & " SET VL_TOT_CRED_DESC_ANT = ?, VL_TOT_CRED_DESC = ?, VL_TOT_CONT_NC_DEV = ?, VL_CONT_NC_REC = ?, VL_TOT_CONT_REC = ?" &
                       Onde(Totais, CaixaEntradaMatriz, "", Ano, Mes), False, Totais) IsNot Nothing
    End Function

End Class
