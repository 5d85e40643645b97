''' <summary>
''' The adjustments of the PIS (M110) and COFINS (M510) credit of the EFD Contribuicoes and their
''' details (M115/M515), kept in the tables of the SPED base (Diversos.ConnectionStringDB) for the
''' company root (CaixaEntradaMatriz), the inbox (when given) and the period. An adjustment is keyed
''' by COD_CRED, IND_CRED_ORI, the rate, COD_AJ and NUM_DOC. The screen also reads here the credit
''' codes, rates and bases (M100/M105, M500/M505) the adjustments refer to.
''' </summary>
Public Class M110M510

    Private ReadOnly CaixaEntradaMatriz As String
    Private ReadOnly CaixaEntrada As String
    Private ReadOnly ANO As Integer
    Private ReadOnly MES As Integer
    Public COD_CRED As String = "", IND_CRED_ORI As String = "", COD_AJ As String = "", NUM_DOC As String = ""
    Public IND_AJ As String = "", VL_AJ As String = "", DT_REF As String = "", DESCR_AJ As String = ""
    Public ALIQ_PIS As String = "", ALIQ_COFINS As String = ""
    ''' <summary>The bases of a credit nature and CST (PesquisaM105 / PesquisaM505).</summary>
    Public VL_BC_PIS_TOT As String = "0", VL_BC_PIS_CUM As String = "0", VL_BC_PIS_NC As String = "0", VL_BC_PIS_M105 As String = "0"
    Public QUANT_BC_PIS_TOT As String = "0", QUANT_BC_PIS_M105 As String = "0"
    Public VL_BC_COFINS_TOT As String = "0", VL_BC_COFINS_CUM As String = "0", VL_BC_COFINS_NC As String = "0", VL_BC_COFINS_M505 As String = "0"
    Public QUANT_BC_COFINS_TOT As String = "0", QUANT_BC_COFINS_M505 As String = "0"

    Public Sub New(ByVal _Ano As String, ByVal _Mes As String, ByVal _CaixaEntradaMatriz As String, ByVal _CaixaEntrada As String)
        ANO = CInt(Val(_Ano))
        MES = CInt(Val(_Mes))
        CaixaEntradaMatriz = If(_CaixaEntradaMatriz, "")
        CaixaEntrada = If(_CaixaEntrada, "")
    End Sub

    ''' <summary>Runs SQL with its values bound in order; a database error is shown and gives Nothing.</summary>
    Friend Shared Function Executa(ByVal SQL As String, ByVal Leitura As Boolean, ByVal Valores As IEnumerable(Of Object)) As DataTable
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

    ''' <summary>The period's rows of the company (and inbox, when given); with Chave, only the adjustment's.</summary>
    Friend Function Onde(ByVal Valores As List(Of Object), ByVal Chave As Boolean, ByVal Aliquota As String) As String
        Dim SQL As String = " WHERE CaixaEntradaMatriz = ?"
        Valores.Add(CaixaEntradaMatriz)
        If CaixaEntrada.Trim.Length <> 0 Then
            SQL &= " AND CaixaEntrada = ?"
            Valores.Add(CaixaEntrada)
        End If
        SQL &= " AND ANO = ? AND MES = ?"
        Valores.Add(ANO) : Valores.Add(MES)
        If Chave Then
            SQL &= " AND COD_CRED = ? AND IND_CRED_ORI = ? AND " & Aliquota & " = ? AND COD_AJ = ? AND NUM_DOC = ?"
            Valores.Add(COD_CRED) : Valores.Add(IND_CRED_ORI) : Valores.Add(PisCofins3.Valor(If(Aliquota = "ALIQ_PIS", ALIQ_PIS, ALIQ_COFINS)))
            Valores.Add(COD_AJ) : Valores.Add(NUM_DOC)
        End If
        Return SQL
    End Function

    Private Shared Function Campo(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Not Linha.Table.Columns.Contains(Coluna) OrElse IsDBNull(Linha(Coluna)) Then Return ""
        Return Linha(Coluna).ToString.Trim
    End Function

    Private Function SelectRegistro(ByVal Tabela As String, ByVal Aliquota As String) As Boolean
        Dim Valores As New List(Of Object)
        Dim Dados As DataTable = Executa("SELECT * FROM " & Tabela & " (nolock)" & Onde(Valores, True, Aliquota), True, Valores)
        If Dados Is Nothing OrElse Dados.Rows.Count = 0 Then Return False
        Dim Linha As DataRow = Dados.Rows(0)
        IND_AJ = Campo(Linha, "IND_AJ") : VL_AJ = Campo(Linha, "VL_AJ") : DESCR_AJ = Campo(Linha, "DESCR_AJ") : DT_REF = Campo(Linha, "DT_REF")
        Return True
    End Function

    Private Function IncluirRegistro(ByVal Tabela As String, ByVal Aliquota As String) As Boolean
        Return Executa("INSERT INTO " & Tabela & " (CaixaEntradaMatriz, CaixaEntrada, ANO, MES, COD_CRED, IND_CRED_ORI, " & Aliquota & ", COD_AJ, NUM_DOC, IND_AJ, VL_AJ, DESCR_AJ, DT_REF)" &
                       " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", False,
                       {CaixaEntradaMatriz, CaixaEntrada, ANO, MES, COD_CRED, IND_CRED_ORI, PisCofins3.Valor(If(Aliquota = "ALIQ_PIS", ALIQ_PIS, ALIQ_COFINS)),
                        COD_AJ, NUM_DOC, IND_AJ, PisCofins3.Valor(VL_AJ), DESCR_AJ, Data(DT_REF)}) IsNot Nothing
    End Function

    Private Function AlterarRegistro(ByVal Tabela As String, ByVal Aliquota As String) As Boolean
        Dim Valores As New List(Of Object) From {IND_AJ, PisCofins3.Valor(VL_AJ), DESCR_AJ, Data(DT_REF)}
        Return Executa("UPDATE " & Tabela & " SET IND_AJ = ?, VL_AJ = ?, DESCR_AJ = ?, DT_REF = ?" & Onde(Valores, True, Aliquota), False, Valores) IsNot Nothing
    End Function

    ''' <summary>
    ''' Deletes the adjustment of the key with its details; with ExcluirTodos, every adjustment of
    ''' the period of the description Descricao (those the automatic calculation wrote).
    ''' </summary>
    Private Function ExcluirRegistro(ByVal Tabela As String, ByVal Detalhe As String, ByVal Aliquota As String, ByVal ExcluirTodos As Boolean, ByVal Descricao As String) As Boolean
        For Each Alvo As String In {Detalhe, Tabela}
            Dim Valores As New List(Of Object)
            Dim SQL As String = "DELETE " & Alvo & Onde(Valores, Not ExcluirTodos, Aliquota)
            If ExcluirTodos Then
                SQL &= " AND DESCR_AJ = ?"
                Valores.Add(Descricao)
            End If
            If Executa(SQL, False, Valores) Is Nothing Then Return False
        Next
        Return True
    End Function

    Private Sub PopulaGrid(ByVal Tabela As String, ByVal Aliquota As String, ByVal dgv As DataGridView)
        Dim Valores As New List(Of Object)
        Dim Colunas() As String = {"COD_CRED", "IND_CRED_ORI", Aliquota, "COD_AJ", "NUM_DOC", "IND_AJ", "VL_AJ", "DT_REF", "DESCR_AJ"}
        Dim Dados As DataTable = Executa("SELECT " & String.Join(", ", Colunas) & " FROM " & Tabela & " (nolock)" &
                                         Onde(Valores, False, Aliquota) & " ORDER BY COD_CRED, COD_AJ, NUM_DOC", True, Valores)
        If Dados Is Nothing Then
            ' A reading that failed (its error already shown) leaves the grid empty, with its columns.
            Dados = New DataTable
            For Each Coluna As String In Colunas
                Dados.Columns.Add(Coluna)
            Next
        End If
        dgv.DataSource = Dados
    End Sub

    Public Function SelectRegistroM110() As Boolean
        Return SelectRegistro("M110", "ALIQ_PIS")
    End Function
    Public Function IncluirRegistroM110() As Boolean
        Return IncluirRegistro("M110", "ALIQ_PIS")
    End Function
    Public Function AlterarRegistroM110() As Boolean
        Return AlterarRegistro("M110", "ALIQ_PIS")
    End Function
    Public Function ExcluirRegistroM110(ByVal ExcluirTodos As Boolean, ByVal Descricao As String) As Boolean
        Return ExcluirRegistro("M110", "M115", "ALIQ_PIS", ExcluirTodos, Descricao)
    End Function
    Public Sub PopulaGridM110(ByVal dgv As DataGridView)
        PopulaGrid("M110", "ALIQ_PIS", dgv)
    End Sub
    Public Function SelectRegistroM510() As Boolean
        Return SelectRegistro("M510", "ALIQ_COFINS")
    End Function
    Public Function IncluirRegistroM510() As Boolean
        Return IncluirRegistro("M510", "ALIQ_COFINS")
    End Function
    Public Function AlterarRegistroM510() As Boolean
        Return AlterarRegistro("M510", "ALIQ_COFINS")
    End Function
    Public Function ExcluirRegistroM510(ByVal ExcluirTodos As Boolean, ByVal Descricao As String) As Boolean
        Return ExcluirRegistro("M510", "M515", "ALIQ_COFINS", ExcluirTodos, Descricao)
    End Function
    Public Sub PopulaGridM510(ByVal dgv As DataGridView)
        PopulaGrid("M510", "ALIQ_COFINS", dgv)
    End Sub

    ''' <summary>
    ''' The credit codes of the month the screen works with: with Modo "I", the bases (M105/M505)
    ''' of the chosen code and rate in the grid; otherwise the rates of the chosen code (M100/M500)
    ''' in the rate list, for the caller to choose.
    ''' </summary>
    Private Sub TrazCodContribuicaoUteis(ByVal Imposto As String, ByVal CodCred As ComboBox, ByVal Aliquota As ComboBox, ByVal dgv As DataGridView, ByVal Modo As String)
        Dim Credito As String = If(Imposto = "PIS", "M100", "M500")
        Dim Base As String = If(Imposto = "PIS", "M105", "M505")
        Dim Valores As New List(Of Object)
        If Modo = "I" Then
            Dim SQL As String = "SELECT NAT_BC_CRED, DescNatBCCred = '', CST_" & Imposto & ", DescCST" & If(Imposto = "PIS", "Pis", "COFINS") & " = '',"
            SQL &= " VL_BC_" & Imposto & "_TOT = SUM(VL_BC_" & Imposto & "_TOT), VL_BC_" & Imposto & " = SUM(VL_BC_" & Imposto & "), QUANT_BC_" & Imposto & " = SUM(QUANT_BC_" & Imposto & ")"
            SQL &= " FROM " & Base & " (nolock)" & Onde(Valores, False, "") & " AND COD_CRED = ? AND ALIQ_" & Imposto & " = ?"
            SQL &= " GROUP BY NAT_BC_CRED, CST_" & Imposto & " ORDER BY NAT_BC_CRED, CST_" & Imposto
            Valores.Add(Mid(CodCred.Text, 1, 3)) : Valores.Add(PisCofins3.Valor(Aliquota.Text))
            dgv.DataSource = If(Executa(SQL, True, Valores), New DataTable)
        Else
            Dim Aliquotas As DataTable = Executa("SELECT DISTINCT ALIQ_" & Imposto & " FROM " & Credito & " (nolock)" & Onde(Valores, False, "") & " AND COD_CRED = ? ORDER BY 1", True,
                                                 Valores.Concat({CObj(Mid(CodCred.Text, 1, 3))}))
            Aliquota.Items.Clear()
            If Aliquotas Is Nothing Then Exit Sub
            For Each Linha As DataRow In Aliquotas.Rows
                Aliquota.Items.Add(Format(PisCofins3.Valor(Linha(0)), "#0.0000"))
            Next
        End If
    End Sub

    Public Sub TrazCodContribuicaoUteisPIS(ByVal Mes As String, ByVal Ano As String, ByVal CodCred As ComboBox, ByVal Aliquota As ComboBox, ByVal dgv As DataGridView, ByVal Modo As String)
        TrazCodContribuicaoUteis("PIS", CodCred, Aliquota, dgv, Modo)
    End Sub
    Public Sub TrazCodContribuicaoUteisCOFINS(ByVal Mes As String, ByVal Ano As String, ByVal CodCred As ComboBox, ByVal Aliquota As ComboBox, ByVal dgv As DataGridView, ByVal Modo As String)
        TrazCodContribuicaoUteis("COFINS", CodCred, Aliquota, dgv, Modo)
    End Sub

    ''' <summary>
    ''' The bases of the credit code, rate, nature and CST of the month (M105/M505): total, cumulative,
    ''' non-cumulative and this credit's share, in value and quantity, of the credits of the origin.
    ''' </summary>
    Private Function PesquisaBase(ByVal Imposto As String, ByVal CaixasEntradas As String, ByVal CodCred As String, ByVal Aliquota As String,
                                  ByVal IndCredOri As String, ByVal NatBcCred As String, ByVal CST As String) As DataRow
        Dim Base As String = If(Imposto = "PIS", "M105", "M505")
        Dim Credito As String = If(Imposto = "PIS", "M100", "M500")
        Dim Valores As New List(Of Object)
        Dim SQL As String = "SELECT VL_TOT = SUM(b.VL_BC_" & Imposto & "_TOT), VL_CUM = SUM(b.VL_BC_" & Imposto & "_CUM), VL_NC = SUM(b.VL_BC_" & Imposto & "_NC)," &
                            " VL = SUM(b.VL_BC_" & Imposto & "), QUANT_TOT = SUM(b.QUANT_BC_" & Imposto & "_TOT), QUANT = SUM(b.QUANT_BC_" & Imposto & ")" &
                            " FROM " & Base & " b (nolock) WHERE b.CaixaEntradaMatriz = ? AND b.ANO = ? AND b.MES = ? AND b.COD_CRED = ? AND b.ALIQ_" & Imposto & " = ?" &
                            " AND b.NAT_BC_CRED = ? AND b.CST_" & Imposto & " = ?" &
                            " AND EXISTS (SELECT 1 FROM " & Credito & " c (nolock) WHERE c.CaixaEntradaMatriz = b.CaixaEntradaMatriz AND c.ANO = b.ANO AND c.MES = b.MES" &
                            " AND c.COD_CRED = b.COD_CRED AND c.IND_CRED_ORI = ?)"
        Valores.AddRange({CaixasEntradas, ANO, MES, CodCred, PisCofins3.Valor(Aliquota), NatBcCred, Mid(CST, 1, 2), IndCredOri})
        Dim Dados As DataTable = Executa(SQL, True, Valores)
        If Dados Is Nothing OrElse Dados.Rows.Count = 0 Then Return Nothing
        Return Dados.Rows(0)
    End Function

    Public Sub PesquisaM105(ByVal Mes As String, ByVal Ano As String, ByVal CaixasEntradas As String, ByVal CodCred As String, ByVal Aliquota As String,
                            ByVal IndCredOri As String, ByVal NatBcCred As String, ByVal CST As String)
        Dim Linha As DataRow = PesquisaBase("PIS", CaixasEntradas, CodCred, Aliquota, IndCredOri, NatBcCred, CST)
        If Linha Is Nothing Then Exit Sub
        VL_BC_PIS_TOT = Campo(Linha, "VL_TOT") : VL_BC_PIS_CUM = Campo(Linha, "VL_CUM") : VL_BC_PIS_NC = Campo(Linha, "VL_NC")
        VL_BC_PIS_M105 = Campo(Linha, "VL") : QUANT_BC_PIS_TOT = Campo(Linha, "QUANT_TOT") : QUANT_BC_PIS_M105 = Campo(Linha, "QUANT")
    End Sub

    Public Sub PesquisaM505(ByVal Mes As String, ByVal Ano As String, ByVal CaixasEntradas As String, ByVal CodCred As String, ByVal Aliquota As String,
                            ByVal IndCredOri As String, ByVal NatBcCred As String, ByVal CST As String)
        Dim Linha As DataRow = PesquisaBase("COFINS", CaixasEntradas, CodCred, Aliquota, IndCredOri, NatBcCred, CST)
        If Linha Is Nothing Then Exit Sub
        VL_BC_COFINS_TOT = Campo(Linha, "VL_TOT") : VL_BC_COFINS_CUM = Campo(Linha, "VL_CUM") : VL_BC_COFINS_NC = Campo(Linha, "VL_NC")
        VL_BC_COFINS_M505 = Campo(Linha, "VL") : QUANT_BC_COFINS_TOT = Campo(Linha, "QUANT_TOT") : QUANT_BC_COFINS_M505 = Campo(Linha, "QUANT")
    End Sub

    ''' <summary>The details (M115 PIS / M515 COFINS) of the adjustment of the key, in the grid.</summary>
    Private Sub PopulaGridDetalhe(ByVal Tabela As String, ByVal Imposto As String, ByVal dgv As DataGridView)
        Dim Valores As New List(Of Object)
        Dim Dados As DataTable = Executa("SELECT Sequencial, CST_" & Imposto & ", DET_VALOR_AJ, DET_BC_CRED, DET_ALIQ, DT_OPER_AJ, DESC_AJ, COD_CTA, INFO_COMPL, ALIQ_" & Imposto &
                                         " FROM " & Tabela & " (nolock)" & Onde(Valores, True, "ALIQ_" & Imposto) & " ORDER BY Sequencial", True, Valores)
        dgv.DataSource = If(Dados, New DataTable)
    End Sub

    ''' <summary>
    ''' Writes a detail of the adjustment of the key: a new one (numbered after the last) when
    ''' Sequencial is empty, else the one of that number.
    ''' </summary>
    Private Function SalvarDetalhe(ByVal Tabela As String, ByVal Imposto As String, ByVal Sequencial As String, ByVal CST As String, ByVal DET_VALOR_AJ As String,
                                   ByVal DET_BC_CRED As String, ByVal DET_ALIQ As String, ByVal DT_OPER_AJ As String, ByVal DESC_AJ As String,
                                   ByVal COD_CTA As String, ByVal INFO_COMPL As String) As Boolean
        Dim Campos As New List(Of Object) From {CST, PisCofins3.Valor(DET_VALOR_AJ), PisCofins3.Valor(DET_BC_CRED), PisCofins3.Valor(DET_ALIQ), Data(DT_OPER_AJ), DESC_AJ, COD_CTA, INFO_COMPL}
        Dim Aliquota As String = "ALIQ_" & Imposto
        If Sequencial.Trim.Length = 0 Then
            Dim Proximo As New List(Of Object)
            Dim SQL As String = "INSERT INTO " & Tabela & " (CaixaEntradaMatriz, CaixaEntrada, ANO, MES, COD_CRED, IND_CRED_ORI, " & Aliquota & ", COD_AJ, NUM_DOC, Sequencial," &
                                " CST_" & Imposto & ", DET_VALOR_AJ, DET_BC_CRED, DET_ALIQ, DT_OPER_AJ, DESC_AJ, COD_CTA, INFO_COMPL)" &
                                " SELECT ?, ?, ?, ?, ?, ?, ?, ?, ?, ISNULL(MAX(Sequencial), 0) + 1, ?, ?, ?, ?, ?, ?, ?, ? FROM " & Tabela & Onde(Proximo, True, Aliquota)
            Dim Valores As New List(Of Object) From {CaixaEntradaMatriz, CaixaEntrada, ANO, MES, COD_CRED, IND_CRED_ORI,
                                                      PisCofins3.Valor(If(Imposto = "PIS", ALIQ_PIS, ALIQ_COFINS)), COD_AJ, NUM_DOC}
            Return Executa(SQL, False, Valores.Concat(Campos).Concat(Proximo)) IsNot Nothing
        End If
        Dim SQLAlterar As String = "UPDATE " & Tabela & " SET CST_" & Imposto & " = ?, DET_VALOR_AJ = ?, DET_BC_CRED = ?, DET_ALIQ = ?, DT_OPER_AJ = ?, DESC_AJ = ?, COD_CTA = ?, INFO_COMPL = ?" &
                                   Onde(Campos, True, Aliquota) & " AND Sequencial = ?"
        Campos.Add(CInt(Val(Sequencial)))
        Return Executa(SQLAlterar, False, Campos) IsNot Nothing
    End Function

    Private Function ExcluirDetalhe(ByVal Tabela As String, ByVal Imposto As String, ByVal Sequencial As String) As Boolean
        Dim Valores As New List(Of Object)
        Dim SQL As String = "DELETE " & Tabela & Onde(Valores, True, "ALIQ_" & Imposto) & " AND Sequencial = ?"
        Valores.Add(CInt(Val(Sequencial)))
        Return Executa(SQL, False, Valores) IsNot Nothing
    End Function

    Public Sub PopulaGridM115(ByVal dgv As DataGridView)
        PopulaGridDetalhe("M115", "PIS", dgv)
    End Sub
    Public Sub PopulaGridM515(ByVal dgv As DataGridView)
        PopulaGridDetalhe("M515", "COFINS", dgv)
    End Sub
    Public Function SalvarRegistroM115(ByVal Sequencial As String, ByVal CST As String, ByVal DET_VALOR_AJ As String, ByVal DET_BC_CRED As String, ByVal DET_ALIQ As String,
                                       ByVal DT_OPER_AJ As String, ByVal DESC_AJ As String, ByVal COD_CTA As String, ByVal INFO_COMPL As String) As Boolean
        Return SalvarDetalhe("M115", "PIS", Sequencial, CST, DET_VALOR_AJ, DET_BC_CRED, DET_ALIQ, DT_OPER_AJ, DESC_AJ, COD_CTA, INFO_COMPL)
    End Function
    Public Function SalvarRegistroM515(ByVal Sequencial As String, ByVal CST As String, ByVal DET_VALOR_AJ As String, ByVal DET_BC_CRED As String, ByVal DET_ALIQ As String,
                                       ByVal DT_OPER_AJ As String, ByVal DESC_AJ As String, ByVal COD_CTA As String, ByVal INFO_COMPL As String) As Boolean
        Return SalvarDetalhe("M515", "COFINS", Sequencial, CST, DET_VALOR_AJ, DET_BC_CRED, DET_ALIQ, DT_OPER_AJ, DESC_AJ, COD_CTA, INFO_COMPL)
    End Function
    Public Function ExcluirRegistroM115(ByVal Sequencial As String) As Boolean
        Return ExcluirDetalhe("M115", "PIS", Sequencial)
    End Function
    Public Function ExcluirRegistroM515(ByVal Sequencial As String) As Boolean
        Return ExcluirDetalhe("M515", "COFINS", Sequencial)
    End Function

    ''' <summary>The month's gross revenue split of register 0111 of the company (one row, or Nothing).</summary>
    Public Function RecuperaR0111() As DataRow
        Dim Valores As New List(Of Object)
        Dim Dados As DataTable = Executa("SELECT REC_BRU_NCUM_TRIB_MI = SUM(REC_BRU_NCUM_TRIB_MI), REC_BRU_NCUM_NT_MI = SUM(REC_BRU_NCUM_NT_MI)," &
                                         " REC_BRU_NCUM_EXP = SUM(REC_BRU_NCUM_EXP), REC_BRU_CUM = SUM(REC_BRU_CUM), REC_BRU_TOTAL = SUM(REC_BRU_TOTAL)" &
                                         " FROM R0111 (nolock)" & Onde(Valores, False, ""), True, Valores)
        If Dados Is Nothing OrElse Dados.Rows.Count = 0 Then Return Nothing
        Return Dados.Rows(0)
    End Function

    Private Shared Function Data(ByVal Texto As String) As Object
        If IsDate(Texto) Then Return CDate(Texto).Date
        Return DBNull.Value
    End Function

End Class
