''' <summary>
''' One adjustment of a fiscal document item (C197/D197 or C597) with the observation of its
''' document (C195/D195 or C595), as the adjustment screens frmGerarC197 and frmGerarC597 save and
''' delete them. The table names follow the screen's block: Bloco "C" and Registro "19" give C195
''' and C197; Registro "59" gives C595 and C597.
''' </summary>
Friend Class AjusteDocumentoFiscal

    Public Tabela195 As String = ""
    Public Tabela197 As String = ""

    Public CaixaEntrada As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public NUM_DOC As String = ""
    Public NUM_ITEM As String = ""
    Public COD_ITEM As String = ""
    Public COD_AJ As String = ""
    Public DESCR_COMPL_AJ As String = ""
    Public COD_OBS As String = ""
    Public TXT_COMPL As String = ""
    Public UF As String = ""
    Public OrigemTela As String = ""
    Public VL_BC_ICMS As Decimal = 0
    Public ALIQ_ICMS As Decimal = 0
    Public VL_ICMS As Decimal = 0
    Public VL_OUTROS As Decimal = 0

    Public Sub New(ByVal Bloco As String, ByVal Registro As String)
        Tabela195 = Bloco & Registro & "5"
        Tabela197 = Bloco & Registro & "7"
    End Sub

    ''' <summary>
    ''' Takes the document key (and the item, where the grid holds it) from a row of the screen's
    ''' grid; a column the grid lacks leaves its field as it is.
    ''' </summary>
    Public Sub PreencheDaLinha(ByVal Linha As System.Windows.Forms.DataGridViewRow)
        IND_OPER = Celula(Linha, "IND_OPER", IND_OPER)
        IND_EMIT = Celula(Linha, "IND_EMIT", IND_EMIT)
        COD_PART = Celula(Linha, "COD_PART", COD_PART)
        COD_MOD = Celula(Linha, "COD_MOD", COD_MOD)
        COD_SIT = Celula(Linha, "COD_SIT", COD_SIT)
        SER = Celula(Linha, "SER", SER)
        NUM_DOC = Celula(Linha, "NUM_DOC", NUM_DOC)
        NUM_ITEM = Celula(Linha, "NUM_ITEM", NUM_ITEM)
        COD_ITEM = Celula(Linha, "COD_ITEM", COD_ITEM)
        COD_AJ = Celula(Linha, "COD_AJ", COD_AJ)
        COD_OBS = Celula(Linha, "COD_OBS", COD_OBS)
        OrigemTela = Celula(Linha, "OrigemTela", OrigemTela)
    End Sub

    ''' <summary>
    ''' The adjustment of a row of the screen's grid for the inbox and competence: the document key
    ''' (and the item) from the row.
    ''' </summary>
    Public Shared Function DaLinha(ByVal Bloco As String, ByVal Registro As String, ByVal CaixaEntrada As String,
                                   ByVal Competencia As Date, ByVal Linha As System.Windows.Forms.DataGridViewRow) As AjusteDocumentoFiscal
        Dim Ajuste As New AjusteDocumentoFiscal(Bloco, Registro)
        Ajuste.CaixaEntrada = CaixaEntrada
        Ajuste.Ano = Format(Competencia.Year, "0000")
        Ajuste.Mes = Format(Competencia.Month, "00")
        Ajuste.PreencheDaLinha(Linha)
        Return Ajuste
    End Function

    ''' <summary>
    ''' The adjustment code and the observation chosen on the screen, each "code - text": the code
    ''' goes to COD_AJ/COD_OBS, the text to DESCR_COMPL_AJ/TXT_COMPL.
    ''' </summary>
    Public Sub DefineCodigoEObservacao(ByVal Codigo As String, ByVal Observacao As String)
        Dim Partes As String() = Codigo.Split(New String() {" - "}, 2, StringSplitOptions.None)
        COD_AJ = Partes(0).Trim
        DESCR_COMPL_AJ = If(Partes.Length > 1, Partes(1).Trim, "")
        Partes = Observacao.Split(New String() {" - "}, 2, StringSplitOptions.None)
        COD_OBS = Partes(0).Trim
        TXT_COMPL = If(Partes.Length > 1, Partes(1).Trim, "")
    End Sub

    Private Shared Function Celula(ByVal Linha As System.Windows.Forms.DataGridViewRow, ByVal Coluna As String, ByVal Atual As String) As String
        If Not Linha.DataGridView.Columns.Contains(Coluna) Then Return Atual
        Dim Valor As Object = Linha.Cells(Coluna).Value
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return ""
        Return Valor.ToString.Trim
    End Function

    ''' <summary>
    ''' The WHERE text of the document key on the given table alias, with its parameters added to
    ''' the command in the order of the markers.
    ''' </summary>
    Private Function ChaveDocumento(ByVal Cmd As System.Data.OleDb.OleDbCommand) As String
        Dim SQL As String = " where CaixaEntrada = ?"
        Parametro(Cmd, CaixaEntrada)
        For Each Campo In {"Ano", "Mes", "IND_OPER", "IND_EMIT", "COD_PART", "COD_MOD", "COD_SIT", "SER", "NUM_DOC", "COD_OBS", "OrigemTela"}
            SQL &= " and " & Campo & " = ?"
        Next
        For Each Valor In {Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, COD_OBS, OrigemTela}
            Parametro(Cmd, Valor)
        Next
        Return SQL
    End Function

    Private Shared Sub Parametro(ByVal Cmd As System.Data.OleDb.OleDbCommand, ByVal Valor As Object)
        Cmd.Parameters.AddWithValue("@p" & Cmd.Parameters.Count.ToString, If(Valor, CObj(String.Empty)))
    End Sub

    ''' <summary>
    ''' Writes the observation of the document once (when it is not there yet) and then the item's
    ''' adjustment, on the command's open connection.
    ''' </summary>
    Public Sub Incluir(ByVal Cmd As System.Data.OleDb.OleDbCommand)
        Cmd.Parameters.Clear()
        Cmd.CommandText = "select count(*) from " & Tabela195 & ChaveDocumento(Cmd)
        If Val(Cmd.ExecuteScalar.ToString) = 0 Then
            Cmd.Parameters.Clear()
            Cmd.CommandText = "insert into " & Tabela195 & " (CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, COD_OBS, OrigemTela, TXT_COMPL)" &
                              " values (?,?,?,?,?,?,?,?,?,?,?,?,?)"
            For Each Valor In {CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, COD_OBS, OrigemTela, TXT_COMPL}
                Parametro(Cmd, Valor)
            Next
            Cmd.ExecuteNonQuery()
        End If

        Cmd.Parameters.Clear()
        Cmd.CommandText = "insert into " & Tabela197 & " (CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, COD_OBS, OrigemTela," &
                          " NUM_ITEM, COD_AJ, DESCR_COMPL_AJ, COD_ITEM, VL_BC_ICMS, ALIQ_ICMS, VL_ICMS, VL_OUTROS, UF)" &
                          " values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        For Each Valor In New Object() {CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, COD_OBS, OrigemTela,
                                        NUM_ITEM, COD_AJ, DESCR_COMPL_AJ, COD_ITEM, VL_BC_ICMS, ALIQ_ICMS, VL_ICMS, VL_OUTROS, UF}
            Parametro(Cmd, Valor)
        Next
        Cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Deletes the item's adjustment and then the observation of the document when no adjustment
    ''' of it is left.
    ''' </summary>
    Public Sub Excluir(ByVal Cmd As System.Data.OleDb.OleDbCommand)
        Cmd.Parameters.Clear()
        Cmd.CommandText = "delete from " & Tabela197 & ChaveDocumento(Cmd) & " and NUM_ITEM = ? and COD_ITEM = ? and COD_AJ = ?"
        Parametro(Cmd, NUM_ITEM)
        Parametro(Cmd, COD_ITEM)
        Parametro(Cmd, COD_AJ)
        Cmd.ExecuteNonQuery()

        Cmd.Parameters.Clear()
        Dim Chave As String = ChaveDocumento(Cmd)
        Cmd.CommandText = "delete from " & Tabela195 & Chave &
                          " and not exists (select 1 from " & Tabela197 & " a" & Chave.Replace(" where ", " where a.").Replace(" and ", " and a.") & ")"
        Dim Primeiros As New List(Of Object)
        For Each P As System.Data.OleDb.OleDbParameter In Cmd.Parameters
            Primeiros.Add(P.Value)
        Next
        For Each Valor In Primeiros
            Parametro(Cmd, Valor)
        Next
        Cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes (or, with Exclusao, deletes) each adjustment on one connection, opened and closed here.
    ''' </summary>
    Public Shared Sub Gravar(ByVal ConnectionString As String, ByVal Ajustes As IEnumerable(Of AjusteDocumentoFiscal), ByVal Exclusao As Boolean)
        Dim conn As New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim cmd As New System.Data.OleDb.OleDbCommand With {.Connection = conn}
        Try
            conn.Open()
            For Each Ajuste As AjusteDocumentoFiscal In Ajustes
                If Exclusao Then Ajuste.Excluir(cmd) Else Ajuste.Incluir(cmd)
            Next
        Finally
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try
    End Sub

End Class
