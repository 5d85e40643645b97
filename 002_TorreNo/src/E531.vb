''' <summary>
''' Register E531 of the EFD ICMS/IPI: the documents (and items) tied to an adjustment of the IPI
''' assessment (E530, keyed by COD_AJ, IND_AJ and NUM_DOC) of one inbox and competence, in the SPED
''' base (or the centralizer base when no SPED base is named). Used by frmE531. Inclusion, change
''' and deletion throw when the base refuses them; the screen reports it.
''' </summary>
Public Class E531

    Private ConnectionStringSPED As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringMYGASGER As String = ""
    Private CaixaEntrada As String = ""

    Public Mes As String = ""
    Public Ano As String = ""
    Public COD_AJ As String = ""
    Public IND_AJ As String = ""
    Public NUM_DOC As String = ""
    Public E531_COD_PART As String = ""
    Public E531_COD_MOD As String = ""
    Public E531_SER As String = ""
    Public E531_SUB As String = ""
    Public E531_NUM_DOC As String = ""
    Public E531_CHV_DOC As String = ""
    Public E531_DT_DOC As String = ""
    Public E531_COD_ITEM As String = ""
    Public E531_NUM_ITEM As String = ""
    Public E531_VL_AJ_ITEM As String = ""
    Public E531_IND_OPER As String = ""

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringSPED = _ConnectionStringSPED
        CaixaEntrada = _CaixaEntrada
    End Sub

    Private Const Ajuste As String = " WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? AND COD_AJ = ? AND IND_AJ = ? AND NUM_DOC = ?"
    Private Const Documento As String = " AND E531_COD_PART = ? AND E531_COD_MOD = ? AND E531_SER = ? AND E531_NUM_DOC = ? AND E531_COD_ITEM = ? AND E531_NUM_ITEM = ?"

    Private Function ValoresAjuste() As Object()
        Return New Object() {CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes)), COD_AJ, IND_AJ, NUM_DOC}
    End Function

    Private Function ValoresDocumento() As Object()
        Dim Lista As New List(Of Object)(ValoresAjuste())
        Lista.AddRange(New Object() {E531_COD_PART, E531_COD_MOD, E531_SER, E531_NUM_DOC, E531_COD_ITEM, CInt(Val(E531_NUM_ITEM))})
        Return Lista.ToArray
    End Function

    ''' <summary>Reads the document of the adjustment into the fields; False when it is not there or the base cannot be read.</summary>
    Public Function SelectRegistroE531() As Boolean
        Try
            Dim Tabela As DataTable = Consultar("SELECT * FROM E531 WITH (NOLOCK)" & Ajuste & Documento, ValoresDocumento())
            If Tabela.Rows.Count = 0 Then Return False
            Dim Linha As DataRow = Tabela.Rows(0)
            E531_SUB = Texto(Linha, "E531_SUB")
            E531_CHV_DOC = Texto(Linha, "E531_CHV_DOC")
            E531_DT_DOC = Texto(Linha, "E531_DT_DOC")
            E531_VL_AJ_ITEM = Texto(Linha, "E531_VL_AJ_ITEM")
            E531_IND_OPER = Texto(Linha, "E531_IND_OPER")
            Return True
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>Adds the document; throws when the note and item are not in the documents of the competence (Buffer_C100).</summary>
    Public Sub IncluirRegistroE531()
        ExigeNotaEItem()
        Dim Valores As New List(Of Object)(ValoresDocumento())
        Valores.AddRange(New Object() {E531_SUB, E531_CHV_DOC, Data(E531_DT_DOC), E220.Valor(E531_VL_AJ_ITEM), E531_IND_OPER})
        Executar("INSERT INTO E531 (CaixaEntrada, ANO, MES, COD_AJ, IND_AJ, NUM_DOC, E531_COD_PART, E531_COD_MOD, E531_SER, E531_NUM_DOC, E531_COD_ITEM, E531_NUM_ITEM," &
                 " E531_SUB, E531_CHV_DOC, E531_DT_DOC, E531_VL_AJ_ITEM, E531_IND_OPER) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", Valores.ToArray)
    End Sub

    Public Sub AlterarRegistroE531()
        Dim Valores As New List(Of Object)(New Object() {E531_SUB, E531_CHV_DOC, Data(E531_DT_DOC), E220.Valor(E531_VL_AJ_ITEM), E531_IND_OPER})
        Valores.AddRange(ValoresDocumento())
        Executar("UPDATE E531 SET E531_SUB = ?, E531_CHV_DOC = ?, E531_DT_DOC = ?, E531_VL_AJ_ITEM = ?, E531_IND_OPER = ?" & Ajuste & Documento, Valores.ToArray)
    End Sub

    ''' <summary>Deletes the document shown, or every document of the adjustment when ExcluirTodoAjuste is True.</summary>
    Public Sub ExcluirRegistroE531(ByVal ExcluirTodoAjuste As Boolean)
        If ExcluirTodoAjuste Then
            Executar("DELETE FROM E531" & Ajuste, ValoresAjuste())
        Else
            Executar("DELETE FROM E531" & Ajuste & Documento, ValoresDocumento())
        End If
    End Sub

    Public Sub PopulaGridE531(ByRef dgv As DataGridView, ByVal _Mes As String, ByVal _Ano As String)
        Try
            dgv.Columns.Clear()
            dgv.DataSource = Consultar("SELECT E531_COD_PART, E531_COD_MOD, E531_SER, E531_SUB, E531_NUM_DOC, E531_DT_DOC, E531_COD_ITEM, E531_NUM_ITEM, E531_VL_AJ_ITEM, E531_CHV_DOC FROM E531 WITH (NOLOCK)" & Ajuste,
                                       New Object() {CaixaEntrada, CInt(Val(_Ano)), CInt(Val(_Mes)), COD_AJ, IND_AJ, NUM_DOC})
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub ExigeNotaEItem()
        Dim Tabela As DataTable = Consultar("SELECT count(*) FROM Buffer_C100 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND NUM_DOC = ? AND C170_NUM_ITEM = ? AND COD_PART = ? AND COD_MOD = ? AND SER = ? AND IND_OPER = ?",
                                            New Object() {CaixaEntrada, CInt(Val(Ano)), CInt(Val(Mes)), E531_NUM_DOC, CInt(Val(E531_NUM_ITEM)), E531_COD_PART, E531_COD_MOD, E531_SER, E531_IND_OPER})
        If Tabela.Rows.Count = 0 OrElse Val(Tabela.Rows(0)(0).ToString) = 0 Then Throw New Exception("Nota E/OU Item não Existente")
    End Sub

    Private Function Base() As String
        If ConnectionStringSPED.Trim.Length > 0 Then Return ConnectionStringSPED
        Return ConnectionStringCENTRALIZADOR
    End Function

    Private Function Consultar(ByVal SQL As String, ByVal Valores() As Object) As DataTable
        Dim Tabela As New DataTable("Tabela")
        Using Conexao As New OleDb.OleDbConnection(Base())
            Using Comando As New OleDb.OleDbCommand(SQL, Conexao)
                For i As Integer = 0 To Valores.Length - 1
                    Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                Next
                Conexao.Open()
                Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        End Using
        Return Tabela
    End Function

    Private Sub Executar(ByVal SQL As String, ByVal Valores() As Object)
        Using Conexao As New OleDb.OleDbConnection(Base())
            Using Comando As New OleDb.OleDbCommand(SQL, Conexao)
                For i As Integer = 0 To Valores.Length - 1
                    Comando.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
                Next
                Conexao.Open()
                Comando.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function Texto(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Not Linha.Table.Columns.Contains(Coluna) Then Return ""
        Return Linha(Coluna).ToString.Trim
    End Function

    Private Shared Function Data(ByVal Texto As String) As Object
        Dim Resultado As Date
        If Date.TryParseExact(If(Texto, "").Trim, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Resultado) Then Return Resultado
        If Date.TryParse(If(Texto, "").Trim, Resultado) Then Return Resultado
        Return DBNull.Value
    End Function

End Class
