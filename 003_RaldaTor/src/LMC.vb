Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports TORROREXFuncoes.TORROREXMonitorFuncoes

''' <summary>
''' Reads and writes the LMC tables of one CaixaEntrada through one shared OleDb connection and one
''' command, building each SQL statement as text. The constructor fixes CaixaEntrada and optionally
''' ANO and MES, which scope the queries. The public fields carry one record between the caller and
''' the Select, Incluir, Alterar and Excluir methods, so callers set them before a write and read
''' them after a Select. Methods open the connection only when it is closed and normally close it in
''' Finally; they share the SQL text, command and reader fields, so calls on one instance must not
''' overlap. Grid and combo loaders fill UI controls, save methods turn DataGridView rows into
''' delete-then-insert statements, and most failures end in a MsgBox and a False result.
''' </summary>
Public Class LMC
    'Classe de funções do projeto
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Single connection shared by all methods. Its State decides whether a method opens it, so a
    ''' method that leaves it open makes the next call on this instance skip DB.Open.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' One command reused for every statement. CommandText is overwritten at each step, and
    ''' Transaction is set only by the methods that begin a transaction.
    ''' </summary>
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Transaction of the current multi-statement operation. Methods that can fail before
    ''' BeginTransaction reset it to Nothing first, so their Catch blocks do not roll back a
    ''' transaction left from an earlier call.
    ''' </summary>
    Dim objTran As System.Data.OleDb.OleDbTransaction
    ''' <summary>
    ''' Reader reused across methods. On the normal path each use closes it before the next
    ''' statement runs on the same command and connection, which OleDb requires.
    ''' </summary>
    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Statement text is built here piece by piece and then assigned to cmd.CommandText.
    ''' </summary>
    Dim SQL As String

    ''' <summary>
    ''' Key that most queries filter on and that every insert writes. It is set once in the
    ''' constructor.
    ''' </summary>
    Dim CaixaEntrada As String = ""
    ''' <summary>
    ''' MES and ANO filter the month-scoped statements. When the constructor gets no ANO or MES,
    ''' those filters compare with empty text, or with 0 where Val is applied.
    ''' </summary>
    Dim MES As String = ""
    Dim ANO As String = ""

    ''' <summary>
    ''' Public record fields. Select methods fill them from the first matching row and write methods
    ''' read them, so set them before calling Incluir, Alterar or Excluir.
    ''' </summary>
    Public SERIE As String = ""
    Public COD_ITEM As String = ""
    Public NUM_TANQUE As String = ""
    Public NUM_BICO As String = ""
    Public FABRICANTE As String = ""
    Public MODELO As String = ""
    Public TIPO_MEDICAO As String = ""
    Public NUM_LACRE As String = ""
    Public DT_APLICACAO As String = ""
    ''' <summary>
    ''' Kept as text. SelectRegistroTORROREXBicosLMC reformats it to three decimals, and the write
    ''' methods pass it through ValorDecimalSQL.
    ''' </summary>
    Public EncerranteInaugural As String = ""
    ''' <summary>
    ''' Key of the bico row before an edit. AlterarRegistroTORROREXBicosLMC matches on it, which
    ''' lets SERIE itself be changed.
    ''' </summary>
    Public SerieAnterior As String = ""

    ''' <summary>
    ''' Only stores the settings and scope values; no connection is opened until a method needs one.
    ''' </summary>
    Public Sub New(ByVal _CaixaEntrada As String, Optional ByVal _Ano As String = "", Optional ByVal _Mes As String = "")
        DB.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = DB

        CaixaEntrada = _CaixaEntrada
        ANO = _Ano
        MES = _Mes

        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Validates the literal produced by Funcoes.SQLDecimal before it is spliced into SQL text. It
    ''' returns the literal unchanged when it is NULL (any case, spaces ignored) or parses as an
    ''' invariant-culture decimal with optional sign, decimal point and surrounding spaces. Anything
    ''' else throws a FormatException that names the original input. Thousands separators and
    ''' exponents are not allowed, so "1,234.5" and "1e3" are rejected while "-12.500" passes.
    ''' </summary>
    Private Function ValorDecimalSQL(ByVal Valor As String) As String
        Dim Literal As String = CStr(Funcoes.SQLDecimal(Valor))
        Dim Numero As Decimal
        Dim Estilo As System.Globalization.NumberStyles = System.Globalization.NumberStyles.AllowLeadingSign _
            Or System.Globalization.NumberStyles.AllowDecimalPoint _
            Or System.Globalization.NumberStyles.AllowLeadingWhite _
            Or System.Globalization.NumberStyles.AllowTrailingWhite
        ' The throw lands in the caller's Catch. In a save loop it stops every remaining row and,
        ' where a transaction is open, leads to its rollback.
        If String.Equals(Literal.Trim, "NULL", StringComparison.OrdinalIgnoreCase) OrElse _
           Decimal.TryParse(Literal, Estilo, System.Globalization.CultureInfo.InvariantCulture, Numero) Then
            Return Literal
        End If
        Throw New FormatException("Valor numérico inválido: " & Valor)
    End Function

    ''' <summary>
    ''' Binds every pump row of this CaixaEntrada to the grid through a DataSet table named Tabela.
    ''' Columns are cleared first so columns from a previous binding are removed.
    ''' </summary>
    Public Sub PopulaGridTORROREXBombasLMC(ByRef dgv As DataGridView)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT SERIE, FABRICANTE, MODELO, TIPO_MEDICAO " _
                & " FROM TORROREXBombasLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)


            cmd.CommandText = SQL
            Dim dataset As New DataSet
            Dim dataadapter As New OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            ' Fill uses the connection opened above. The DataSet stays bound after Finally closes
            ' the connection.
            dataadapter.Fill(dataset, "Tabela")

            dgv.DataSource = dataset
            dgv.DataMember = "Tabela"
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the record whose SERIE is already in the field. It returns True whenever the query
    ''' runs, even if no row matched; in that case the fields keep their previous values. Only a
    ''' failure makes it False.
    ''' </summary>
    Public Function SelectRegistroTORROREXBombasLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT"
            SQL &= " SERIE,"
            SQL &= " FABRICANTE,"
            SQL &= " MODELO,"
            SQL &= " TIPO_MEDICAO"
            SQL &= " FROM TORROREXBombasLMC with (nolock)"
            ' Both conditions use field values, so SERIE must be set before the call.
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND SERIE = " & Funcoes.aspas(SERIE)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first row is read. SERIE is rewritten with the trimmed stored value.
            If RS.Read Then
                SERIE = RS("SERIE").ToString.Trim
                FABRICANTE = RS("FABRICANTE").ToString.Trim
                MODELO = RS("MODELO").ToString.Trim
                TIPO_MEDICAO = RS("TIPO_MEDICAO").ToString.Trim
            End If
            RS.Close()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Inserts the public fields as one new row. A duplicate key or any other database error is
    ''' shown in a MsgBox and yields False.
    ''' </summary>
    Public Function IncluirRegistroTORROREXBombasLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "INSERT INTO TORROREXBombasLMC("
            SQL &= " CaixaEntrada,"
            SQL &= " SERIE,"
            SQL &= " FABRICANTE,"
            SQL &= " MODELO,"
            SQL &= " TIPO_MEDICAO"
            SQL &= ") VALUES ("
            SQL += "" & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "" & Funcoes.aspas(SERIE) & ","
            SQL += "" & Funcoes.aspas(FABRICANTE) & ","
            SQL += "" & Funcoes.aspas(MODELO) & ","
            SQL += "" & Funcoes.aspas(TIPO_MEDICAO)
            SQL &= ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Updates FABRICANTE, MODELO and TIPO_MEDICAO of the row matched by CaixaEntrada and SERIE;
    ''' SERIE itself cannot change here. ExecuteNonQuery's row count is not checked, so zero matched
    ''' rows still returns True.
    ''' </summary>
    Public Function AlterarRegistroTORROREXBombasLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE TORROREXBombasLMC"
            SQL &= " SET"
            SQL += " FABRICANTE=" & Funcoes.aspas(FABRICANTE) & ","
            SQL += " MODELO=" & Funcoes.aspas(MODELO) & ","
            SQL += " TIPO_MEDICAO=" & Funcoes.aspas(TIPO_MEDICAO)
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND SERIE = " & Funcoes.aspas(SERIE)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Deletes a tank and its rows in R1310, R1320 and R1370, but only if no TORROREXBicosLMC row
    ''' points at it. Unlike most methods here it shows no message: each error is rethrown as a new
    ''' Exception with a prefixed message after a possible rollback. The caller must therefore catch
    ''' it. True comes back only after the commit.
    ''' </summary>
    Public Function ExcluirTanques(ByVal Tanque As String) As Boolean
        Dim ret As Boolean = False
        Try
            ' Cleared so that a failure in the pre-check, before any transaction exists, skips
            ' Rollback in the Catch blocks.
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Bicos reference tanks by NUM_TANQUE, and any match blocks the delete.
            SQL = "SELECT NUM_BICO FROM TORROREXBicosLMC WITH (NOLOCK)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND NUM_TANQUE = " & Funcoes.aspas(Tanque)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Dim Bicos As String = ""
            ' Builds a comma list of the linked bicos; for example, bicos 1 and 2 give "1, 2, ".
            Do While RS.Read
                Bicos &= RS("NUM_BICO").ToString.Trim & ", "
            Loop
            RS.Close()
            If Bicos.Trim.Length <> 0 Then
                ' Trim drops the trailing space and Mid drops the trailing comma: "1, 2, " becomes
                ' "1, 2," (length 5), then "1, 2".
                Bicos = Mid(Bicos.Trim, 1, Bicos.Trim.Length - 1)
                ' This Exception is caught by the generic Catch below and rethrown with its
                ' prefix. objTran is still Nothing at this point, so nothing is rolled back.
                Throw New Exception("Existem os Bicos Abaixo Associados a Este Tanque: " & vbNewLine & vbNewLine _
                                     & Bicos & vbNewLine & vbNewLine _
                                     & " Desfaça o relacionamento destes Bicos antes para não ficarem associados a tanques órfãos")
            End If

            ' The four deletes run in one transaction, so a failure in any of them rolls back the
            ' earlier ones and the tank stays complete.
            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            'TORROREXTanquesLMC
            SQL = "DELETE TORROREXTanquesLMC"
            ' The tank table keys on column Tanque, while the R tables below use NUM_TANQUE. The
            ' same Tanque text is matched in all four.
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND Tanque = " & Funcoes.aspas(Tanque)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'R1310
            SQL = "DELETE R1310"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND NUM_TANQUE = " & Funcoes.aspas(Tanque)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'R1320
            SQL = "DELETE R1320"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND NUM_TANQUE = " & Funcoes.aspas(Tanque)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'R1370
            SQL = "DELETE R1370"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND NUM_TANQUE = " & Funcoes.aspas(Tanque)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            objTran.Commit()
            ret = True
        Catch ex1 As OleDbException
            ' The message is read before Rollback, so the rethrown text carries the original
            ' database failure.
            Dim Erro As String = ex1.Message
            If objTran IsNot Nothing Then objTran.Rollback()
            Throw New Exception("Aviso do Banco de Dados: " & Erro)
        Catch ex As Exception
            Dim Erro As String = ex.Message
            If objTran IsNot Nothing Then objTran.Rollback()
            Throw New Exception("Mensagem do Processamento: " & Erro)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Deletes the pump record for SERIE unless bicos are still linked to it. The blocking list is
    ''' built as in ExcluirTanques and surfaces as a MsgBox through the generic Catch, giving False.
    ''' No transaction is used, so the check and the delete are separate statements.
    ''' </summary>
    Public Function ExcluirRegistroTORROREXBombasLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select NUM_BICO from TORROREXBicosLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Bicos reference pumps by SERIE, and any match blocks the delete.
            SQL &= " AND SERIE = " & Funcoes.aspas(SERIE)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Dim Bicos As String = ""
            Do While RS.Read
                Bicos &= RS("NUM_BICO").ToString.Trim & ", "
            Loop
            RS.Close()
            If Bicos.Trim.Length <> 0 Then
                Bicos = Mid(Bicos.Trim, 1, Bicos.Trim.Length - 1)
                Throw New Exception("Existem os Bicos Abaixo Associados a Esta Bomba: " & vbNewLine & vbNewLine _
                                     & Bicos & vbNewLine & vbNewLine _
                                     & "Desfaça o relacionamento destes Bicos antes para não ficarem associados a Bombas 'fantasmas'")
            End If

            SQL = "DELETE TORROREXBombasLMC"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND SERIE = " & Funcoes.aspas(SERIE)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    Public Sub PopulaComboProdutosTanquesFiltro(ByRef cmb As ToolStripComboBox, ByVal Produto As String)
        Try
            cmb.Items.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            If Produto.Trim.Length = 0 Then
                cmb.Items.Add("<todos>")

                ' Distinct product codes of the month. There is no ORDER BY, so their order is
                ' whatever the database returns.
                SQL = "SELECT DISTINCT COD_ITEM FROM R1320 WITH (NOLOCK)"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND ANO=" & Funcoes.aspas(ANO)
                SQL &= " AND MES=" & Funcoes.aspas(MES)
            Else
                SQL = "SELECT DISTINCT NUM_TANQUE FROM R1320 WITH (NOLOCK)"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND ANO=" & Funcoes.aspas(ANO)
                SQL &= " AND MES=" & Funcoes.aspas(MES)
                If Produto <> "<todos>" Then
                    SQL &= " AND COD_ITEM=" & Funcoes.aspas(Produto)
                End If
                SQL &= " ORDER BY NUM_TANQUE"
            End If

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                ' The same test as above picks the column, so the reader always asks for the
                ' column that the chosen query returns.
                If Produto.Trim.Length = 0 Then
                    cmb.Items.Add(RS("COD_ITEM").ToString.Trim)
                Else
                    cmb.Items.Add(RS("NUM_TANQUE").ToString.Trim)
                End If
            Loop
            RS.Close()
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The "&lt;todas&gt;" entry is the value PopulaGridTORROREXBicosLMC treats as no filter, so
    ''' the spelling must match in both places.
    ''' </summary>
    Public Sub PopulaComboBombaFiltro(ByRef cmb As ToolStripComboBox)
        Try
            cmb.Items.Clear()
            cmb.Items.Add("<todas>")
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT SERIE FROM TORROREXBombasLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                cmb.Items.Add(RS("SERIE").ToString.Trim)
            Loop
            RS.Close()
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same list as PopulaComboBombaFiltro, but without the "&lt;todas&gt;" entry, for a plain
    ''' ComboBox.
    ''' </summary>
    Public Sub PopulaComboBomba(ByRef cmb As ComboBox)
        Try
            cmb.Items.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT SERIE FROM TORROREXBombasLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                cmb.Items.Add(RS("SERIE").ToString.Trim)
            Loop
            RS.Close()
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when at least one row exists. Tipo "T" looks for the tank in
    ''' TORROREXTanquesLMC, and Tipo "P" looks for COD_ITEM among TORROREXBicosLMC rows. Errors are
    ''' shown and give False, the same result as not found.
    ''' </summary>
    Public Function ExisteTanqueOuProduto(ByVal Tipo As String, ByVal Valor As String) As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            If Tipo = "T" Then
                SQL = "SELECT Tanque FROM TORROREXTanquesLMC with (nolock)"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND Tanque = " & Funcoes.aspas(Valor)
            ElseIf Tipo = "P" Then
                SQL = "SELECT COD_ITEM FROM TORROREXBicosLMC with (nolock)"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND COD_ITEM = " & Funcoes.aspas(Valor)
            End If
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                ret = True
            End If
            RS.Close()


        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Fills the combo with tank names and returns, by reference, a parallel array of their
    ''' DataAbertura dates as dd/MM/yyyy text. Index i of the array belongs to combo item i.
    ''' </summary>
    Public Sub PopulaComboTanques(ByRef cmb As ComboBox, ByRef arrDataAbertura As Array)
        Try
            cmb.Items.Clear()
            Dim arr As String = ""
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT * FROM TORROREXTanquesLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                cmb.Items.Add(RS("Tanque").ToString.Trim)
                ' Dates are joined with "|" and split after the loop; two tanks give "d1|d2|",
                ' which is cut to "d1|d2" and split into two entries.
                arr &= Format(RS("DataAbertura"), "dd/MM/yyyy") & "|"
            Loop
            RS.Close()
            ' Removes the trailing separator. With no rows, arr stays empty and Split yields a
            ' one-element array holding an empty string, not an empty array.
            If arr.Trim.Length <> 0 Then arr = Mid(arr, 1, arr.Trim.Length - 1)

            arrDataAbertura = arr.Split(CChar("|"))
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes each grid row that has a COD_ITEM into C171 inside one transaction. Each row first
    ''' deletes any C171 row with the same month and key columns (IND_OPER through NUM_TANQUE), then
    ''' inserts itself. Re-saving therefore replaces rows rather than duplicating them, and within
    ''' one save a later grid row with the same key replaces an earlier one. Any failure rolls back
    ''' all rows.
    ''' </summary>
    Public Function SalvarRegistroC171(ByRef DataGridView1 As DataGridView) As Boolean
        Dim ret As Boolean = False

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The transaction starts before the loop so that all rows commit together.
            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            For row As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Rows with an empty COD_ITEM are skipped.
                If DataGridView1.Rows(row).Cells("COD_ITEM").Value.ToString.Trim.Length <> 0 Then
                    SQL = "DELETE C171"
                    SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL &= " AND ANO = " & Funcoes.aspas(ANO)
                    SQL &= " AND MES = " & Funcoes.aspas(MES)
                    SQL &= " AND IND_OPER=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("IND_OPER").Value.ToString.Trim)
                    SQL &= " AND IND_EMIT=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("IND_EMIT").Value.ToString.Trim)
                    SQL &= " AND COD_PART=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_PART").Value.ToString.Trim)
                    SQL &= " AND COD_MOD=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_MOD").Value.ToString.Trim)
                    SQL &= " AND COD_SIT=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_SIT").Value.ToString.Trim)
                    SQL &= " AND SER=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("SER").Value.ToString.Trim)
                    SQL &= " AND NUM_DOC=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_DOC").Value.ToString.Trim)
                    SQL &= " AND NUM_ITEM=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_ITEM").Value.ToString.Trim)
                    SQL &= " AND NUM_TANQUE=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_TANQUE").Value.ToString.Trim)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    SQL = "INSERT INTO C171("
                    SQL &= "CaixaEntrada,"
                    SQL &= "ANO,"
                    SQL &= "MES,"
                    SQL &= "IND_OPER,"
                    SQL &= "IND_EMIT,"
                    SQL &= "COD_PART,"
                    SQL &= "COD_MOD,"
                    SQL &= "COD_SIT,"
                    SQL &= "SER,"
                    SQL &= "NUM_DOC,"
                    SQL &= "NUM_ITEM,"
                    SQL &= "NUM_TANQUE,"
                    SQL &= "QTDE,"
                    SQL &= "DT_FECH,"
                    SQL &= "DT_DOC,"
                    SQL &= "COD_ITEM"
                    SQL &= ") VALUES ("
                    SQL &= "" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL &= "" & Funcoes.aspas(ANO) & ","
                    SQL &= "" & Funcoes.aspas(MES) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("IND_OPER").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("IND_EMIT").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_PART").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_MOD").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_SIT").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("SER").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_DOC").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_ITEM").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_TANQUE").Value.ToString.Trim) & ","
                    ' QTDE goes through ValorDecimalSQL. A value that does not yield a plain
                    ' decimal literal throws and rolls back the whole save.
                    SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("QTDE").Value.ToString.Trim) & ","
                    ' Dates are parsed with CDate in the current culture and written as yyyy/MM/dd
                    ' text.
                    SQL &= "" & Funcoes.aspas(Format(CDate(DataGridView1.Rows(row).Cells("DT_FECH").Value.ToString.Trim), "yyyy/MM/dd")) & ","
                    SQL &= "" & Funcoes.aspas(Format(CDate(DataGridView1.Rows(row).Cells("DT_DOC").Value.ToString.Trim), "yyyy/MM/dd")) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_ITEM").Value.ToString.Trim)
                    SQL &= ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If
            Next
            objTran.Commit()
            ret = True
        Catch ex1 As OleDbException
            ' Rollback is attempted only while the connection is open and a transaction was begun.
            If DB.State = ConnectionState.Open Then
                If objTran IsNot Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            If DB.State = ConnectionState.Open Then
                If objTran IsNot Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function


    ''' <summary>
    ''' Saves R1310 grid rows in two phases. First it checks, once per distinct tank, that no row's
    ''' DT_FECH is earlier than the tank's minimum DataAbertura. If any row is earlier, it lists
    ''' those tanks, returns False and writes nothing. Then, in one transaction, it optionally
    ''' clears the whole month and replaces each row keyed by DT_FECH and NUM_TANQUE. TelaOrigem
    ''' only decides whether a success message is shown.
    ''' </summary>
    Public Function SalvarRegistroR1310(ByRef DataGridView1 As DataGridView, ByVal EntensaoDoArquivo As String, ByVal TelaOrigem As String) As Boolean
        Dim ret As Boolean = False

        Try
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim arr As String = ""
            Dim Validar As String = ""

            For row As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(row).Cells("COD_ITEM").Value.ToString.Trim.Length <> 0 Then
                    Dim Tanque As String = DataGridView1.Rows(row).Cells("NUM_TANQUE").Value.ToString.Trim
                    ' arr lists the checked tanks as "t1|t2|". Prefixing "|" and searching for
                    ' "|tank|" makes the match exact: with arr "1|13|", tank "3" searches for
                    ' "|3|" in "|1|13|" and is not treated as already checked.
                    If ("|" & arr).IndexOf("|" & Tanque & "|") = -1 Then
                        Dim DataAbertura As String = ""
                        SQL = "SELECT DataAbertura = MIN(DataAbertura) FROM TORROREXTanquesLMC WITH (NOLOCK)"
                        SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                        ' The stored Tanque has its slashes removed and is converted to int before
                        ' the comparison, so tanks are matched numerically rather than as text.
                        SQL &= " AND CONVERT(int,REPLACE(Tanque,'/','')) = " & Funcoes.aspas(Tanque)
                        cmd.CommandText = SQL
                        RS = cmd.ExecuteReader
                        If RS.Read Then
                            DataAbertura = Format(RS("DataAbertura"), "dd/MM/yyyy")
                        End If
                        RS.Close()

                        ' Both dates become fixed-width yyyyMMdd text. Year, month and day digits
                        ' come in decreasing significance, so string order equals date order.
                        If Format(CDate(DataGridView1.Rows(row).Cells("DT_FECH").Value.ToString.Trim), "yyyyMMdd") < Format(CDate(DataAbertura), "yyyyMMdd") Then
                            Validar &= vbNewLine & "Tanque: " & Tanque & " - Data: " & DataAbertura
                        End If


                        arr &= Tanque.Trim & "|"
                    End If
                End If
            Next

            If Validar.Trim.Length <> 0 Then
                MsgBox("Os tanques relacionados não podem receber movimentação com datas informadas inferiores à data mínima (DataAbertura) do tanque:" & vbNewLine _
                       & Validar.Trim, MsgBoxStyle.Exclamation, Title:="MENSAGEM")
                ' Exit Function still runs Finally, so the connection is closed and ret stays
                ' False.
                Exit Function
            End If

            ' The transaction begins only after validation passes, so a rejected save never opens
            ' one.
            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            ' A TXT or XLS import replaces the whole month, so rows of the month that are missing
            ' from the file do not survive.
            If EntensaoDoArquivo = "TXT" Or EntensaoDoArquivo = "XLS" Then
                SQL = "DELETE R1310"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND ANO = " & Funcoes.aspas(ANO)
                SQL &= " AND MES = " & Funcoes.aspas(MES)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            For row As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(row).Cells("COD_ITEM").Value.ToString.Trim.Length <> 0 Then
                    ' The per-row delete makes the insert replace any row with the same month,
                    ' DT_FECH and NUM_TANQUE. Two grid rows with the same date and tank leave only
                    ' the later one.
                    SQL = "DELETE R1310"
                    SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL &= " AND ANO = " & Funcoes.aspas(ANO)
                    SQL &= " AND MES = " & Funcoes.aspas(MES)
                    ' DT_FECH is formatted the same way here and in the insert, so the delete
                    ' matches what a previous save wrote.
                    SQL &= " AND DT_FECH = " & Funcoes.aspas(Format(CDate(DataGridView1.Rows(row).Cells("DT_FECH").Value.ToString.Trim), "yyyy/MM/dd"))
                    SQL &= " AND NUM_TANQUE = " & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_TANQUE").Value.ToString.Trim)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    SQL = "INSERT INTO R1310("
                    SQL &= "CaixaEntrada,"
                    SQL &= "ANO,"
                    SQL &= "MES,"
                    SQL &= "DT_FECH,"
                    SQL &= "COD_ITEM,"
                    SQL &= "NUM_TANQUE,"
                    SQL &= "ESTQ_ABERTO,"
                    SQL &= "VOL_ENTR,"
                    SQL &= "VOL_DISP,"
                    SQL &= "VOL_SAIDAS,"
                    SQL &= "ESTQ_ESCR,"
                    SQL &= "VAL_AJ_PERDA,"
                    SQL &= "VAL_AJ_GANHO,"
                    SQL &= "FECH_FISICO"
                    ' ValUni is appended as the last column, and its value is added at the end of
                    ' the VALUES list under the same condition, keeping the column and value
                    ' counts aligned.
                    If EntensaoDoArquivo <> "XLS" And DataGridView1.Columns.Contains("ValUni") = True Then
                        'campo que considera o Valor Unitário na planilha, mas não importado
                        SQL &= ",ValUni"
                    End If
                    SQL &= ") VALUES ("
                    SQL &= "" & Funcoes.aspas(CaixaEntrada) & ","
                    SQL &= "" & Funcoes.aspas(ANO) & ","
                    SQL &= "" & Funcoes.aspas(MES) & ","
                    SQL &= "" & Funcoes.aspas(Format(CDate(DataGridView1.Rows(row).Cells("DT_FECH").Value.ToString.Trim), "yyyy/MM/dd")) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_ITEM").Value.ToString.Trim) & ","
                    SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_TANQUE").Value.ToString.Trim) & ","
                    ' For XLS imports the seven stock columns are written as zero, and only
                    ' FECH_FISICO comes from the grid.
                    If EntensaoDoArquivo <> "XLS" Then
                        SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("ESTQ_ABERTO").Value.ToString.Trim) & ","
                        SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VOL_ENTR").Value.ToString.Trim) & ","
                        SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VOL_DISP").Value.ToString.Trim) & ","
                        SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VOL_SAIDAS").Value.ToString.Trim) & ","
                        SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("ESTQ_ESCR").Value.ToString.Trim) & ","
                        SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VAL_AJ_PERDA").Value.ToString.Trim) & ","
                        SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VAL_AJ_GANHO").Value.ToString.Trim) & ","
                    Else
                        ' Zeros go through Funcoes.SQLDecimal directly, not through
                        ' ValorDecimalSQL, so they are not validated.
                        SQL &= Funcoes.SQLDecimal("0.000") & ","
                        SQL &= Funcoes.SQLDecimal("0.000") & ","
                        SQL &= Funcoes.SQLDecimal("0.000") & ","
                        SQL &= Funcoes.SQLDecimal("0.000") & ","
                        SQL &= Funcoes.SQLDecimal("0.000") & ","
                        SQL &= Funcoes.SQLDecimal("0.000") & ","
                        SQL &= Funcoes.SQLDecimal("0.000") & ","
                        If EntensaoDoArquivo <> "XLS" And DataGridView1.Columns.Contains("ValUni") = True Then
                            'campo que considera o Valor Unitário na planilha, mas não importado
                            SQL &= Funcoes.SQLDecimal("0.000") & ","
                        End If
                    End If
                    ' FECH_FISICO is taken from the grid for every file type and must pass
                    ' ValorDecimalSQL.
                    SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("FECH_FISICO").Value.ToString.Trim)
                    If EntensaoDoArquivo <> "XLS" And DataGridView1.Columns.Contains("ValUni") = True Then
                        'campo que considera o Valor Unitário na planilha, mas não importado
                        SQL &= "," & ValorDecimalSQL(DataGridView1.Rows(row).Cells("ValUni").Value.ToString.Trim)
                    End If
                    SQL &= ")"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If
            Next

            objTran.Commit()
            ret = True
            ' Case-insensitive match on the caller's form name; other callers save without a
            ' message.
            If TelaOrigem.ToUpper = "frmTORROREXMonitorLMC1310".ToUpper Then
                'se Fator gerador for um botão de salvar o usuário da msg
                MsgBox("Registro(s) salvo(s) com sucesso!", MsgBoxStyle.Exclamation, Title:="MENSAGEM")
            End If
        Catch ex1 As OleDbException
            If DB.State = ConnectionState.Open Then
                If objTran IsNot Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            If DB.State = ConnectionState.Open Then
                If objTran IsNot Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Saves R1320 rows. It validates each row's DT_FECH against the tank's minimum DataAbertura as
    ''' SalvarRegistroR1310 does, then, in one transaction, clears what the grid replaces and
    ''' inserts every grid row. What gets cleared depends on the inputs: TXT or XLS clears the
    ''' month, ModoDeEntrada "D" clears the month's rows for DT_FECH, and "B" clears the month's
    ''' rows for Bico. With none of these, nothing is deleted first.
    ''' </summary>
    Public Function SalvarRegistroR1320(ByRef DataGridView1 As DataGridView, ByVal EntensaoDoArquivo As String, ByVal TelaOrigem As String, ByVal DT_FECH As String _
                                        , Optional ByVal Bico As String = "" _
                                        , Optional ByVal ModoDeEntrada As String = "") As Boolean

        Dim ret As Boolean = False
        Try
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim arr As String = ""
            Dim Validar As String = ""

            ' Unlike SalvarRegistroR1310, no row is skipped for an empty COD_ITEM, either here or
            ' in the insert loop.
            For row As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim Tanque As String = DataGridView1.Rows(row).Cells("NUM_TANQUE").Value.ToString.Trim
                If ("|" & arr).IndexOf("|" & Tanque & "|") = -1 Then
                    Dim DataAbertura As String = ""
                    SQL = "SELECT DataAbertura = MIN(DataAbertura) FROM TORROREXTanquesLMC WITH (NOLOCK)"
                    SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                    SQL &= " AND CONVERT(int,REPLACE(Tanque,'/','')) = " & Funcoes.aspas(Tanque)
                    cmd.CommandText = SQL
                    RS = cmd.ExecuteReader
                    If RS.Read Then
                        DataAbertura = Format(RS("DataAbertura"), "dd/MM/yyyy")
                    End If
                    RS.Close()

                    If Format(CDate(DataGridView1.Rows(row).Cells("DT_FECH").Value.ToString.Trim), "yyyyMMdd") < Format(CDate(DataAbertura), "yyyyMMdd") Then
                        Validar &= vbNewLine & "Tanque: " & Tanque & " - Data: " & DataAbertura
                    End If

                    arr &= Tanque.Trim & "|"
                End If
            Next
            ' Exit Function inside Try still runs Finally, so the connection closes and False is
            ' returned without any write.
            If Validar.Trim.Length <> 0 Then
                MsgBox("Os Tanques Abaixos Não Podem Receber Movimentação com as Datas Informadas inferior a Data Mínima do Tanque:" & vbNewLine _
                       & Validar.Trim, MsgBoxStyle.Exclamation, Title:="MENSAGEM")
                Exit Function
            End If

            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            ' A file import clears the month before any mode-specific delete, so the later deletes
            ' then find nothing more to remove.
            If EntensaoDoArquivo = "TXT" Or EntensaoDoArquivo = "XLS" Then
                SQL = "DELETE R1320"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND ANO = " & Funcoes.aspas(ANO)
                SQL &= " AND MES = " & Funcoes.aspas(MES)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            ' Both deletes use the method arguments, not grid values, so DT_FECH and Bico must
            ' describe the set the grid was loaded for.
            If ModoDeEntrada = "D" Then
                'DETALHADA
                SQL = "DELETE R1320"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND ANO=" & Funcoes.aspas(ANO)
                SQL &= " AND MES=" & Funcoes.aspas(MES)
                SQL &= " AND DT_FECH=" & Funcoes.aspas(Format(CDate(DT_FECH), "yyyy/MM/dd"))
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            ElseIf ModoDeEntrada = "B" Then
                'Bico especifico
                SQL = "DELETE R1320"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND ANO=" & Funcoes.aspas(ANO)
                SQL &= " AND MES=" & Funcoes.aspas(MES)
                SQL &= " AND NUM_BICO=" & Funcoes.aspas(Bico)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            ' Rows are inserted without a per-row delete, so only the clearing above keeps a
            ' re-save from inserting the same rows again.
            For row As Integer = 0 To DataGridView1.Rows.Count - 1
                SQL = "INSERT INTO R1320("
                SQL &= "CaixaEntrada,"
                SQL &= "ANO,"
                SQL &= "MES,"
                SQL &= "COD_ITEM,"
                SQL &= "DT_FECH,"
                SQL &= "NUM_TANQUE,"
                SQL &= "NUM_BICO,"
                SQL &= "desdobra,"
                SQL &= "NR_INTERV,"
                SQL &= "MOT_INTERV,"
                SQL &= "NOM_INTERV,"
                SQL &= "CNPJ_INTERV,"
                SQL &= "CPF_INTERV,"
                SQL &= "VAL_FECHA,"
                SQL &= "VAL_ABERT,"
                SQL &= "VOL_AFERI,"
                SQL &= "VOL_VENDAS"
                SQL &= ") VALUES ("
                SQL &= "" & Funcoes.aspas(CaixaEntrada) & ","
                SQL &= "" & Funcoes.aspas(ANO) & ","
                SQL &= "" & Funcoes.aspas(MES) & ","
                SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_ITEM").Value.ToString.Trim) & ","
                SQL &= "" & Funcoes.aspas(Format(CDate(DataGridView1.Rows(row).Cells("DT_FECH").Value.ToString.Trim), "yyyy/MM/dd")) & ","
                SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NUM_TANQUE").Value.ToString.Trim) & ","
                ' NUM_BICO, desdobra and NR_INTERV are sent as numbers via Val, which reads
                ' leading digits: "01" gives 1 and "" gives 0.
                SQL &= Val(DataGridView1.Rows(row).Cells("NUM_BICO").Value.ToString.Trim) & ","
                SQL &= Val(DataGridView1.Rows(row).Cells("desdobra").Value.ToString.Trim) & ","
                SQL &= Val(DataGridView1.Rows(row).Cells("NR_INTERV").Value.ToString.Trim) & ","
                SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("MOT_INTERV").Value.ToString.Trim) & ","
                SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("NOM_INTERV").Value.ToString.Trim) & ","
                SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("CNPJ_INTERV").Value.ToString.Trim) & ","
                SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("CPF_INTERV").Value.ToString.Trim) & ","
                ' The four readings must each pass ValorDecimalSQL. One bad cell stops the loop
                ' and rolls back every row of this save.
                SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VAL_FECHA").Value.ToString.Trim) & ","
                SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VAL_ABERT").Value.ToString.Trim) & ","
                SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VOL_AFERI").Value.ToString.Trim) & ","
                SQL &= ValorDecimalSQL(DataGridView1.Rows(row).Cells("VOL_VENDAS").Value.ToString.Trim)
                SQL &= ")"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            Next

            objTran.Commit()
            ret = True

            If TelaOrigem.ToUpper = "frmTORROREXMonitorLMC1320".ToUpper Then
                MsgBox("Registro(s) salvo(s) com sucesso!", MsgBoxStyle.Exclamation, Title:="MENSAGEM")
            End If
        Catch ex1 As OleDbException
            If DB.State = ConnectionState.Open Then
                If objTran IsNot Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            If DB.State = ConnectionState.Open Then
                If objTran IsNot Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Deletes the R1320 and C171 rows of this CaixaEntrada with the given DT_FECH, with no ANO or
    ''' MES filter and no transaction. The success message is shown here, so callers do not need to
    ''' show one.
    ''' </summary>
    Public Function ExcluirRegistroR1320(ByVal DT_FECH As String) As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE R1320"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' DT_FECH is parsed with CDate in the current culture. An unparsable date throws
            ' before any delete runs.
            SQL &= " AND DT_FECH=" & Funcoes.aspas(Format(CDate(DT_FECH), "yyyy/MM/dd"))

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "DELETE C171"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND DT_FECH=" & Funcoes.aspas(Format(CDate(DT_FECH), "yyyy/MM/dd"))
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            MsgBox("Registros Excluídos Com Sucesso!", MsgBoxStyle.Information, Title:="MENSAGEM")
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Replaces the tank's row. The numeric and date inputs are converted first, so bad input
    ''' throws before the delete and the existing row stays. After that, the delete and the insert
    ''' run without a transaction.
    ''' </summary>
    Public Function SalvarTanques(ByVal Tanque As String, ByVal Capacidade As String, ByVal DataAbertura As String, ByVal SaldoAbertura As String) As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim ValorCapacidade As String = ValorDecimalSQL(Capacidade)
            ' The date is formatted as yyyy/MM/dd, the same form the save methods use for DT_FECH.
            Dim ValorDataAbertura As String = Funcoes.aspas(Format(CDate(DataAbertura), "yyyy/MM/dd"))
            Dim ValorSaldoAbertura As String = ValorDecimalSQL(SaldoAbertura)

            SQL = "delete TORROREXTanquesLMC"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND Tanque = " & Funcoes.aspas(Tanque)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "INSERT INTO TORROREXTanquesLMC("
            SQL &= "CaixaEntrada,"
            SQL &= "Tanque,"
            SQL &= "Capacidade,"
            SQL &= "DataAbertura,"
            SQL &= "SaldoAbertura"
            SQL &= ") VALUES ("
            SQL &= "" & Funcoes.aspas(CaixaEntrada) & ","
            SQL &= "" & Funcoes.aspas(Tanque) & ","
            SQL &= ValorCapacidade & ","
            SQL &= "" & ValorDataAbertura & ","
            SQL &= ValorSaldoAbertura & ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    Public Sub PopulaGridR1310(ByRef DataGridView1 As DataGridView, ByVal Tanque As String, ByVal Produto As String)
        Try
            DataGridView1.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "exec PrRFDLMC "
            SQL &= " @Funcao = " & Funcoes.aspas("C") & ","
            SQL &= " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL &= " @ANO = " & Funcoes.aspas(ANO) & ","
            SQL &= " @MES = " & Funcoes.aspas(MES) & ","
            SQL &= " @NUM_TANQUE = " & Funcoes.aspas(Tanque) & ","

            If Produto <> "<todos>" Then
                SQL &= " @COD_ITEM = " & Funcoes.aspas(Produto)
            Else
                SQL &= " @COD_ITEM = NULL"
            End If

            cmd.CommandText = SQL
            Dim dataset As New DataSet
            Dim dataadapter As New OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            dataadapter.Fill(dataset, "Tabela")
            ' Closed before binding. Finally checks State again, so it does not close a second
            ' time.
            If DB.State = ConnectionState.Open Then DB.Close()

            DataGridView1.DataSource = dataset
            DataGridView1.DataMember = "Tabela"
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub


    Public Sub PopulaGridR1320(ByRef DataGridView1 As DataGridView, ByVal DT_FECH As String, ByVal Bico As String, ByVal Modo As String)
        Try
            DataGridView1.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            If Modo = "B" Then
                SQL = "select 1 from TORROREXBicosLMC with (nolock)"
                SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                ' Bico is compared numerically here via Val, but it is passed to the procedure
                ' below as text.
                SQL &= " and NUM_BICO = " & Val(Bico)
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                Dim existe As Boolean = RS.Read
                RS.Close()
                If Not existe Then
                    MsgBox("Bico Não Existe Cadastrado Nesta Competência!", MsgBoxStyle.Exclamation, Title:="MENSAGEM")
                    Exit Sub
                End If
            End If

            SQL = "exec PrRFDLMC "
            SQL &= " @Funcao = " & Funcoes.aspas(Modo) & ","
            SQL &= " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL &= " @ANO = " & Funcoes.aspas(ANO) & ","
            SQL &= " @MES = " & Funcoes.aspas(MES) & ","
            SQL &= " @DT_FECH = " & Funcoes.aspas(Format(CDate(DT_FECH), "yyyy/MM/dd")) & ","
            ' Bico is sent in every mode; DT_FECH is sent as well, formatted as yyyy/MM/dd.
            SQL &= " @NUM_BICO = " & Funcoes.aspas(Bico)

            cmd.CommandText = SQL
            Dim dataset As New DataSet
            Dim dataadapter As New OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            dataadapter.Fill(dataset, "Tabela")
            If DB.State = ConnectionState.Open Then DB.Close()

            DataGridView1.DataSource = dataset
            DataGridView1.DataMember = "Tabela"
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds every tank of this CaixaEntrada, ordered by Tanque, with the same four columns
    ''' SalvarTanques writes.
    ''' </summary>
    Public Sub PopulaGridTanques(ByRef dgv As DataGridView)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT"
            SQL &= " Tanque,"
            SQL &= " Capacidade,"
            SQL &= " DataAbertura,"
            SQL &= " SaldoAbertura"
            SQL &= " FROM TORROREXTanquesLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " ORDER BY Tanque"
            cmd.CommandText = SQL
            Dim dataset As New DataSet
            Dim dataadapter As New OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            dataadapter.Fill(dataset, "Tabela")

            dgv.DataSource = dataset
            dgv.DataMember = "Tabela"
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the bicos: all of them when BombaFiltro is "&lt;todas&gt;", the sentinel added by
    ''' PopulaComboBombaFiltro, otherwise only those of that SERIE.
    ''' </summary>
    Public Sub PopulaGridTORROREXBicosLMC(ByRef dgv As DataGridView, ByVal BombaFiltro As String)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT"
            SQL &= " SERIE,"
            SQL &= " NUM_BICO,"
            SQL &= " COD_ITEM,"
            SQL &= " NUM_TANQUE,"
            SQL &= " EncerranteInaugural"
            SQL &= " FROM TORROREXBicosLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Trim lets a padded "<todas>" still mean no filter.
            If BombaFiltro.Trim <> "<todas>" Then
                SQL &= " and SERIE = " & Funcoes.aspas(BombaFiltro)
            End If
            SQL &= " ORDER BY NUM_BICO, COD_ITEM, NUM_TANQUE"
            cmd.CommandText = SQL
            Dim dataset As New DataSet
            Dim dataadapter As New OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            dataadapter.Fill(dataset, "Tabela")

            dgv.DataSource = dataset
            dgv.DataMember = "Tabela"
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads a bico by SERIE and numeric NUM_BICO into the public fields. Like the pump select, it
    ''' returns True even when nothing matched.
    ''' </summary>
    Public Function SelectRegistroTORROREXBicosLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT "
            SQL &= " SERIE,"
            SQL &= " NUM_BICO,"
            SQL &= " COD_ITEM,"
            SQL &= " NUM_TANQUE,"
            SQL &= " EncerranteInaugural"
            SQL &= " FROM TORROREXBicosLMC with (nolock)"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND SERIE = " & Funcoes.aspas(SERIE)
            ' Val turns NUM_BICO into a number, so "01" and "1" find the same bico.
            SQL += " AND NUM_BICO = " & Val(NUM_BICO)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                SERIE = RS("SERIE").ToString.Trim
                NUM_BICO = RS("NUM_BICO").ToString.Trim
                COD_ITEM = RS("COD_ITEM").ToString.Trim
                NUM_TANQUE = RS("NUM_TANQUE").ToString.Trim
                ' The comma is turned into a point because Val only reads a point as decimal
                ' separator: "1234,5" becomes 1234.5, which is then formatted with three decimals
                ' in the current culture.
                EncerranteInaugural = Format(Val(RS("EncerranteInaugural").ToString.Trim.Replace(",", ".")), "#0.000")
            End If
            RS.Close()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Inserts the public bico fields. NUM_BICO becomes a number via Val, and EncerranteInaugural
    ''' must pass ValorDecimalSQL, otherwise the insert is not attempted.
    ''' </summary>
    Public Function IncluirRegistroTORROREXBicosLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "INSERT INTO TORROREXBicosLMC("
            SQL &= " CaixaEntrada,"
            SQL &= " SERIE,"
            SQL &= " NUM_BICO,"
            SQL &= " COD_ITEM,"
            SQL &= " NUM_TANQUE,"
            SQL &= " EncerranteInaugural"
            SQL &= ") VALUES ("
            SQL += "" & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "" & Funcoes.aspas(SERIE) & ","
            SQL += "" & Val(NUM_BICO) & ","
            SQL += "" & Funcoes.aspas(COD_ITEM) & ","
            SQL += "" & Funcoes.aspas(NUM_TANQUE) & ","
            SQL += ValorDecimalSQL(EncerranteInaugural)
            SQL &= ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Updates the bico found by SerieAnterior and NUM_BICO, allowing SERIE, COD_ITEM, NUM_TANQUE
    ''' and EncerranteInaugural to change. NUM_BICO is part of the key and cannot change here.
    ''' </summary>
    Public Function AlterarRegistroTORROREXBicosLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "UPDATE TORROREXBicosLMC"
            SQL &= " SET"
            SQL += " COD_ITEM=" & Funcoes.aspas(COD_ITEM) & ","
            SQL += " NUM_TANQUE = " & Funcoes.aspas(NUM_TANQUE) & ","
            SQL += " SERIE = " & Funcoes.aspas(SERIE) & ","
            SQL += " EncerranteInaugural= " & ValorDecimalSQL(EncerranteInaugural)

            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' SerieAnterior, not SERIE, selects the row, so a caller that changes SERIE must leave
            ' the old value in SerieAnterior.
            SQL &= " AND SERIE = " & Funcoes.aspas(SerieAnterior)
            SQL &= " AND NUM_BICO = " & Val(NUM_BICO)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Deletes a bico only when R1320 has no movement for its NUM_BICO and NUM_TANQUE. Otherwise
    ''' the dates found are listed in the message and False is returned.
    ''' </summary>
    Public Function ExcluirRegistroTORROREXBicosLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT DT_FECH FROM R1320 WITH (NOLOCK)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Both the check and the delete below use the NUM_BICO and NUM_TANQUE fields, so they
            ' must hold the values loaded for this bico.
            SQL &= " AND NUM_BICO = " & Funcoes.aspas(NUM_BICO)
            SQL &= " AND NUM_TANQUE = " & Funcoes.aspas(NUM_TANQUE)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Dim Datas As String = ""
            Do While RS.Read
                Datas &= RS("DT_FECH").ToString.Trim & ", "
            Loop
            RS.Close()

            If Datas.Trim.Length <> 0 Then
                Datas = Mid(Datas.Trim, 1, Datas.Trim.Length - 1)
                Throw New Exception("Existem as Datas de Movimento Abaixo Com Lançamentos deste Bico: " & vbNewLine & vbNewLine _
                                     & Datas)
            End If


            SQL = "DELETE TORROREXBicosLMC"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND SERIE = " & Funcoes.aspas(SERIE)
            SQL &= " AND NUM_BICO = " & Funcoes.aspas(NUM_BICO)
            SQL &= " AND NUM_TANQUE = " & Funcoes.aspas(NUM_TANQUE)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' The SERIE parameter shadows the public field, so the filter uses the argument.
    ''' </summary>
    Public Sub PopulaGridTORROREXLacresLMC(ByRef dgv As DataGridView, ByVal SERIE As String)
        Try
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT NUM_LACRE, DT_APLICACAO FROM TORROREXLacresLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND SERIE = " & Funcoes.aspas(SERIE)

            cmd.CommandText = SQL
            Dim dataset As New DataSet
            Dim dataadapter As New OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            dataadapter.Fill(dataset, "Tabela")

            dgv.DataSource = dataset
            dgv.DataMember = "Tabela"
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by NUM_LACRE within CaixaEntrada only, whatever SERIE the lacre belongs to.
    ''' </summary>
    Public Function ExcluirRegistroTORROREXLacresLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE TORROREXLacresLMC"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND NUM_LACRE = " & Funcoes.aspas(NUM_LACRE)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' DT_APLICACAO is kept as text in the field. CDate parses it in the current culture, and it is
    ''' written as yyyy/MM/dd.
    ''' </summary>
    Public Function IncluirRegistroTORROREXLacresLMC() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "INSERT INTO TORROREXLacresLMC("
            SQL &= " CaixaEntrada,"
            SQL &= " SERIE,"
            SQL &= " NUM_LACRE,"
            SQL &= " DT_APLICACAO"
            SQL &= ") VALUES ("
            SQL += "" & Funcoes.aspas(CaixaEntrada) & ","
            SQL += "" & Funcoes.aspas(SERIE) & ","
            SQL += "" & Funcoes.aspas(NUM_LACRE) & ","
            SQL += "" & Funcoes.aspas(Format(CDate(DT_APLICACAO), "yyyy/MM/dd"))
            SQL &= ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Returns the earliest DataAbertura as dd/MM/yyyy, over all tanks or only the tank matching
    ''' TanqueEspecifico numerically. It returns empty text when nothing is found or on error.
    ''' </summary>
    Public Function MenorDataValidaMovto(ByVal TanqueEspecifico As String) As String
        Dim ret As String = ""
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "select DataAbertura = min(DataAbertura) from TORROREXTanquesLMC with (nolock)"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' The same slash-stripping numeric match as in the save validations.
            If TanqueEspecifico.Trim.Length <> 0 Then
                SQL &= " AND CONVERT(int,REPLACE(Tanque,'/','')) = " & Funcoes.aspas(TanqueEspecifico)
            End If
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Dim Tanque As String = ""
            If RS.Read Then
                ' MIN without GROUP BY returns one row even when no tank matches, holding a null.
                ' This check keeps ret empty in that case.
                If RS("DataAbertura").ToString.Trim.Length <> 0 Then
                    ret = Format(RS("DataAbertura"), "dd/MM/yyyy")
                End If
            End If
            RS.Close()

        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            ' The connection is closed only when no tank was given. With a tank it stays open, and
            ' the next method on this instance then skips DB.Open.
            If TanqueEspecifico.Trim.Length = 0 Then
                If DB.State = ConnectionState.Open Then DB.Close()
            End If
        End Try
        Return ret
    End Function


    ''' <summary>
    ''' Handles desdobra -1 rows of R1320. Acao "E" deletes the row matching DT_FECH, COD_ITEM,
    ''' NUM_TANQUE and NUM_BICO in the month. Acao "G" inserts one row with those keys, zero
    ''' readings and empty intervention fields. The success message is shown here.
    ''' </summary>
    Public Function DesdobrarRegistroR1320(ByVal DT_FECH As String, ByVal COD_ITEM As String, ByVal NUM_TANQUE As String, ByVal NUM_BICO As String _
                                           , ByVal Acao As String _
                                           ) As Boolean
        Dim ret As Boolean = False
        Try
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The keys of the "E" delete are the same values the "G" insert writes, so "E" removes
            ' exactly a row created by "G".
            If Acao = "E" Then
                SQL = "delete R1320"
                SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " AND ANO = " & Funcoes.aspas(ANO)
                SQL &= " and MES = " & Funcoes.aspas(MES)
                SQL &= " AND DT_FECH = " & Funcoes.aspas(Format(CDate(DT_FECH), "yyyy/MM/dd"))
                SQL &= " and COD_ITEM = " & Funcoes.aspas(COD_ITEM)
                SQL &= " and NUM_TANQUE = " & Funcoes.aspas(NUM_TANQUE)
                SQL &= " and NUM_BICO = " & Val(NUM_BICO)
                SQL &= " and desdobra= " & -1

            ElseIf Acao = "G" Then
                SQL = "INSERT INTO R1320("
                SQL &= "CaixaEntrada,"
                SQL &= "ANO,"
                SQL &= "MES,"
                SQL &= "COD_ITEM,"
                SQL &= "DT_FECH,"
                SQL &= "NUM_TANQUE,"
                SQL &= "NUM_BICO,"
                SQL &= "desdobra,"
                SQL &= "NR_INTERV,"
                SQL &= "MOT_INTERV,"
                SQL &= "NOM_INTERV,"
                SQL &= "CNPJ_INTERV,"
                SQL &= "CPF_INTERV,"
                SQL &= "VAL_FECHA,"
                SQL &= "VAL_ABERT,"
                SQL &= "VOL_AFERI,"
                SQL &= "VOL_VENDAS"
                SQL &= ") VALUES ("
                SQL &= "" & Funcoes.aspas(CaixaEntrada) & ","
                SQL &= "" & Funcoes.aspas(ANO) & ","
                SQL &= "" & Funcoes.aspas(MES) & ","
                SQL &= "" & Funcoes.aspas(COD_ITEM) & ","
                SQL &= "" & Funcoes.aspas(Format(CDate(DT_FECH), "yyyy/MM/dd")) & ","
                SQL &= "" & Funcoes.aspas(NUM_TANQUE) & ","
                SQL &= Val(NUM_BICO) & ","
                ' Val(-1) yields -1, the desdobra value the "E" delete looks for.
                SQL &= Val(-1) & ","
                SQL &= Val("0") & ","
                SQL &= "" & Funcoes.aspas("") & ","
                SQL &= "" & Funcoes.aspas("") & ","
                SQL &= "" & Funcoes.aspas("") & ","
                SQL &= "" & Funcoes.aspas("") & ","
                SQL &= "0,"
                SQL &= "0,"
                SQL &= "0,"
                SQL &= "0)"
            End If
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            MsgBox("Dados Salvos Com Sucesso!", MsgBoxStyle.Information, Title:="MENSAGEM")
            ret = True
        Catch ex1 As OleDbException
            If DB.State = ConnectionState.Open Then
                If objTran IsNot Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            If DB.State = ConnectionState.Open Then
                If objTran IsNot Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Builds a grid only to export it as a spreadsheet template at PathPlanilha, then clears the
    ''' grid columns in Finally. "Encerrantes" and "Medição" select one sample row of fixed literals
    ''' whose column names form the template header. "MediçãoGrid" loads the month's R1310 rows
    ''' through PrRFDLMC for the NUM_TANQUE and COD_ITEM fields.
    ''' </summary>
    Public Sub MontarTemplate(ByRef DataGridView1 As DataGridView, ByVal PathPlanilha As String, ByVal Tipo As String)
        Try
            DataGridView1.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            If Tipo = "Encerrantes" Then
                SQL = "select DT_FECH = '01/01/2013',"
                SQL &= "NUM_BICO = '01',"
                SQL &= "desdobra = '0',"
                SQL &= "COD_ITEM = '123321',"
                SQL &= "NUM_TANQUE = '001',"
                SQL &= "VAL_FECHA  = '0,000',"
                SQL &= "VAL_ABERT  = '0,000',"
                SQL &= "VOL_AFERI  = '0,000',"
                SQL &= "VOL_VENDAS = '0,000',"
                SQL &= "NR_INTERV  = '',"
                SQL &= "MOT_INTERV = '',"
                SQL &= "NOM_INTERV = '',"
                SQL &= "CNPJ_INTERV = '',"
                SQL &= "CPF_INTERV = '',"
                SQL &= "VitimaDesdobra = 'N'"
            End If

            If Tipo = "Medição" Then
                SQL = "select DT_FECH = '01/01/2013',"
                SQL &= "COD_ITEM = '123321',"
                SQL &= "NUM_TANQUE = '001',"
                SQL &= "FECH_FISICO = '2987,651'"
            End If


            If Tipo = "MediçãoGrid" Then
                SQL = "exec PrRFDLMC "
                SQL &= " @Funcao = " & Funcoes.aspas("C") & ","
                SQL &= " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                SQL &= " @ANO = " & Funcoes.aspas(ANO) & ","
                SQL &= " @MES = " & Funcoes.aspas(MES) & ","
                SQL &= " @NUM_TANQUE = " & Funcoes.aspas(NUM_TANQUE) & ","
                SQL &= " @COD_ITEM = " & Funcoes.aspas(COD_ITEM)
            End If

            cmd.CommandText = SQL
            Dim dataset As New DataSet
            Dim dataadapter As New OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            dataadapter.Fill(dataset, "Tabela")

            ' For MediçãoGrid the stock columns are removed, so the sheet keeps only the key
            ' columns and FECH_FISICO.
            If Tipo = "MediçãoGrid" Then
                dataset.Tables(0).Columns.Remove("ESTQ_ABERTO")
                dataset.Tables(0).Columns.Remove("VOL_ENTR")
                dataset.Tables(0).Columns.Remove("VOL_DISP")
                dataset.Tables(0).Columns.Remove("VOL_SAIDAS")
                dataset.Tables(0).Columns.Remove("ESTQ_ESCR")
                dataset.Tables(0).Columns.Remove("VAL_AJ_PERDA")
                dataset.Tables(0).Columns.Remove("VAL_AJ_GANHO")
                ' Each row's FECH_FISICO is reset to "0,000", and the key fields are overwritten
                ' with the instance values used in the query.
                For row As Integer = 0 To dataset.Tables(0).Rows.Count - 1
                    dataset.Tables(0).Rows(row)("FECH_FISICO") = "0,000"
                    dataset.Tables(0).Rows(row)("COD_ITEM") = COD_ITEM 'campo nas keys da tabela 'R1310'
                    dataset.Tables(0).Rows(row)("NUM_TANQUE") = NUM_TANQUE 'campo nas keys da tabela 'R1310'
                Next
            End If
            DataGridView1.DataSource = dataset
            DataGridView1.DataMember = "Tabela"

            'Exportar GRID para Excel
            If DataGridView1.Columns.Count = 0 Then
                MsgBox("Não Existem Registros Na GRID Para Serem Exportados", MsgBoxStyle.Information, Title:="MENSAGEM")
                Exit Sub
            End If

            ' Export errors get their own generic message, separate from the database handlers.
            Try
                Funcoes.ExportToExcel(DataGridView1, PathPlanilha, False, False)
                MsgBox("Planilha Salva com Sucesso em: " & PathPlanilha)
            Catch ex As Exception
                MsgBox("Planilha Não Foi Salva.", MsgBoxStyle.Critical, Title:="MENSAGEM")
            End Try
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            ' Clearing the columns here leaves the grid empty even after a successful export.
            If DB.State = ConnectionState.Open Then DB.Close()
            DataGridView1.Columns.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every R1600 row of the month. ANO and MES are sent as numbers via Val, unlike the
    ''' text comparisons used for the other tables.
    ''' </summary>
    Public Function ExcluirRegistro1600() As Boolean
        Dim ret As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "DELETE R1600"
            SQL &= " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " AND ANO=" & Val(ANO)
            SQL &= " AND MES=" & Val(MES)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Replaces R1600 rows one at a time, keyed on month and COD_PART. No transaction is used, so
    ''' rows saved before a failing row stay saved. The failing row's values are checked before its
    ''' delete, so its old row also stays.
    ''' </summary>
    Public Function SalvarRegistroR1600(ByRef DataGridView1 As DataGridView) As Boolean
        Dim ret As Boolean = False

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            For row As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim TotCredito As String = ValorDecimalSQL(DataGridView1.Rows(row).Cells("TOT_CREDITO").Value.ToString.Trim)
                Dim TotDebito As String = ValorDecimalSQL(DataGridView1.Rows(row).Cells("TOT_DEBITO").Value.ToString.Trim)
                SQL = "DELETE R1600"
                SQL &= " WHERE CaixaEntrada=" & Funcoes.aspas(CaixaEntrada)
                ' Val makes an empty ANO or MES match 0.
                SQL &= " AND ANO=" & Val(ANO)
                SQL &= " AND MES=" & Val(MES)
                SQL &= " AND COD_PART=" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_PART").Value.ToString.Trim)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "INSERT INTO R1600("
                SQL &= "CaixaEntrada,"
                SQL &= "ANO,"
                SQL &= "MES,"
                SQL &= "COD_PART,"
                SQL &= "TOT_CREDITO,"
                SQL &= "TOT_DEBITO"
                SQL &= ") VALUES ("
                SQL &= "" & Funcoes.aspas(CaixaEntrada) & ","
                SQL &= "" & Val(ANO) & ","
                SQL &= "" & Val(MES) & ","
                SQL &= "" & Funcoes.aspas(DataGridView1.Rows(row).Cells("COD_PART").Value.ToString.Trim) & ","
                SQL &= TotCredito & ","
                SQL &= TotDebito
                SQL &= ")"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            Next
            ret = True
        Catch ex1 As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex1.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title:="MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return ret
    End Function
End Class
