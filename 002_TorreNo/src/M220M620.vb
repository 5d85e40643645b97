''' <summary>
''' The adjustments of the PIS (M220) and COFINS (M620) contribution of the EFD Contribuicoes,
''' kept in the tables M220 and M620 of the SPED base (Diversos.ConnectionStringDB) for the company
''' root (CaixaEntradaMatriz) and, in a TSPED base, the inbox. An adjustment is keyed by COD_CONT,
''' COD_AJ and NUM_DOC; the rows the automatic calculation writes can be marked NaoUtilizado "X".
''' </summary>
Public Class M220M620

    Private ReadOnly CaixaEntradaMatriz As String
    Private ReadOnly CaixaEntrada As String
    Private ReadOnly ANO As Integer
    Private ReadOnly MES As Integer
    Public COD_CONT As String = ""
    Public COD_AJ As String = ""
    Public IND_AJ As String = ""
    Public VL_AJ As String = ""
    Public NUM_DOC As String = ""
    Public DESCR_AJ As String = ""
    Public DT_REF As String = ""

    Public Sub New(ByVal _Ano As String, ByVal _Mes As String, ByVal _CaixaEntradaMatriz As String, ByVal _CaixaEntrada As String)
        ANO = CInt(Val(_Ano))
        MES = CInt(Val(_Mes))
        CaixaEntradaMatriz = If(_CaixaEntradaMatriz, "")
        CaixaEntrada = If(_CaixaEntrada, "")
    End Sub

    ''' <summary>Runs SQL with its values bound in order; a database error is shown and gives Nothing.</summary>
    Private Function Executa(ByVal SQL As String, ByVal Leitura As Boolean, ByVal Valores As IEnumerable(Of Object)) As DataTable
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
    Private Function Onde(ByVal Valores As List(Of Object), ByVal Chave As Boolean) As String
        Dim SQL As String = " WHERE CaixaEntradaMatriz = ?"
        Valores.Add(CaixaEntradaMatriz)
        If CaixaEntrada.Trim.Length <> 0 Then
            SQL &= " AND CaixaEntrada = ?"
            Valores.Add(CaixaEntrada)
        End If
        SQL &= " AND ANO = ? AND MES = ?"
        Valores.Add(ANO) : Valores.Add(MES)
        If Chave Then
            SQL &= " AND COD_CONT = ? AND COD_AJ = ? AND NUM_DOC = ?"
            Valores.Add(COD_CONT) : Valores.Add(COD_AJ) : Valores.Add(NUM_DOC)
        End If
        Return SQL
    End Function

    Private Function SelectRegistro(ByVal Tabela As String) As Boolean
        Dim Valores As New List(Of Object)
        Dim Dados As DataTable = Executa("SELECT * FROM " & Tabela & " (nolock)" & Onde(Valores, True), True, Valores)
        If Dados Is Nothing Then Return False
        If Dados.Rows.Count > 0 Then
            Dim Linha As DataRow = Dados.Rows(0)
            Dim Campo = Function(c As String) If(IsDBNull(Linha(c)), "", Linha(c).ToString.Trim)
            IND_AJ = Campo("IND_AJ") : VL_AJ = Campo("VL_AJ") : DESCR_AJ = Campo("DESCR_AJ") : DT_REF = Campo("DT_REF")
        End If
        Return True
    End Function

    ''' <summary>A new adjustment, unless one of the same key and description stands marked not to be used.</summary>
    Private Function IncluirRegistro(ByVal Tabela As String) As Boolean
        Dim Valores As New List(Of Object)
        Dim Existentes As DataTable = Executa("SELECT COUNT(*) FROM " & Tabela & Onde(Valores, True) & " AND DESCR_AJ = ? AND ISNULL(NaoUtilizado, '') = 'X'", True,
                                              Valores.Concat({CObj(DESCR_AJ)}))
        If Existentes Is Nothing Then Return False
        If CInt(Existentes.Rows(0)(0)) > 0 Then Return True
        Return Executa("INSERT INTO " & Tabela & " (CaixaEntradaMatriz, CaixaEntrada, ANO, MES, COD_CONT, COD_AJ, IND_AJ, VL_AJ, NUM_DOC, DESCR_AJ, DT_REF)" &
                       " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", False,
                       {CaixaEntradaMatriz, CaixaEntrada, ANO, MES, COD_CONT, COD_AJ, IND_AJ, Valor(VL_AJ), NUM_DOC, DESCR_AJ, Data(DT_REF)}) IsNot Nothing
    End Function

    Private Function AlterarRegistro(ByVal Tabela As String) As Boolean
        Dim Valores As New List(Of Object) From {IND_AJ, Valor(VL_AJ), DESCR_AJ, Data(DT_REF)}
        Return Executa("UPDATE " & Tabela & " SET IND_AJ = ?, VL_AJ = ?, DESCR_AJ = ?, DT_REF = ?" & Onde(Valores, True), False, Valores) IsNot Nothing
    End Function

    ''' <summary>
    ''' Deletes the adjustment of the key (or, with ExcluirTodoCodigoAjustePeloAutomatico, every
    ''' adjustment of the description the automatic calculation wrote); rows marked not to be used stay.
    ''' </summary>
    Private Function ExcluirRegistro(ByVal Tabela As String, ByVal ExcluirTodoCodigoAjustePeloAutomatico As Boolean) As Boolean
        Dim Valores As New List(Of Object)
        Dim SQL As String = "DELETE " & Tabela & Onde(Valores, Not ExcluirTodoCodigoAjustePeloAutomatico)
        If ExcluirTodoCodigoAjustePeloAutomatico Then
            SQL &= " AND DESCR_AJ = ?"
            Valores.Add(DESCR_AJ)
        End If
        Return Executa(SQL & " AND ISNULL(NaoUtilizado, '') <> 'X'", False, Valores) IsNot Nothing
    End Function

    ''' <summary>The period's adjustments in the grid; those marked not to be used show in red.</summary>
    Private Sub PopulaGrid(ByVal Tabela As String, ByVal dgv As DataGridView)
        dgv.Columns.Clear()
        Dim Valores As New List(Of Object)
        Dim Dados As DataTable = Executa("SELECT COD_CONT, COD_AJ, NUM_DOC, IND_AJ, VL_AJ, DT_REF, NaoUtilizado = ISNULL(NaoUtilizado, '') FROM " & Tabela & " (nolock)" &
                                         Onde(Valores, False), True, Valores)
        If Dados Is Nothing Then Exit Sub
        dgv.DataSource = Dados
        For Each Linha As DataGridViewRow In dgv.Rows
            If Linha.Cells("NaoUtilizado").Value.ToString = "X" Then Linha.DefaultCellStyle.ForeColor = Color.Red
        Next
    End Sub

    Public Function SelectRegistroM220() As Boolean
        Return SelectRegistro("M220")
    End Function
    Public Function IncluirRegistroM220() As Boolean
        Return IncluirRegistro("M220")
    End Function
    Public Function AlterarRegistroM220() As Boolean
        Return AlterarRegistro("M220")
    End Function
    Public Function ExcluirRegistroM220(ByVal ExcluirTodoCodigoAjustePeloAutomatico As Boolean) As Boolean
        Return ExcluirRegistro("M220", ExcluirTodoCodigoAjustePeloAutomatico)
    End Function
    Public Sub PopulaGridM220(ByRef dgv As DataGridView)
        PopulaGrid("M220", dgv)
    End Sub
    Public Function SelectRegistroM620() As Boolean
        Return SelectRegistro("M620")
    End Function
    Public Function IncluirRegistroM620() As Boolean
        Return IncluirRegistro("M620")
    End Function
    Public Function AlterarRegistroM620() As Boolean
        Return AlterarRegistro("M620")
    End Function
    Public Function ExcluirRegistroM620(ByVal ExcluirTodoCodigoAjustePeloAutomatico As Boolean) As Boolean
        Return ExcluirRegistro("M620", ExcluirTodoCodigoAjustePeloAutomatico)
    End Function
    Public Sub PopulaGridM620(ByRef dgv As DataGridView)
        PopulaGrid("M620", dgv)
    End Sub

    ''' <summary>Marks (NaoUtilizado "X") or frees ("") the adjustment of the key, in M220 and in M620.</summary>
    Public Sub NaoUtilizarM220M620(ByVal NaoUtilizado As String)
        For Each Tabela As String In {"M220", "M620"}
            Dim Valores As New List(Of Object) From {NaoUtilizado}
            Executa("UPDATE " & Tabela & " SET NaoUtilizado = ?" & Onde(Valores, True), False, Valores)
        Next
    End Sub

    Private Shared Function Valor(ByVal Texto As String) As Decimal
        Dim s As String = If(Texto, "").Trim
        If s = "" Then Return 0D
        Return CDec(s)
    End Function

    Private Shared Function Data(ByVal Texto As String) As Object
        If IsDate(Texto) Then Return CDate(Texto).Date
        Return DBNull.Value
    End Function

End Class
