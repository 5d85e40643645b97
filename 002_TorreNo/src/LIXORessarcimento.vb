' Loads, lists and rewrites entered notes, each stored as one Buffer_RessarcNF row per item
' carrying the header, plus lookups in Participante and Produtos, all through the centralizer
' connection string. The methods share one OleDbConnection and one OleDbCommand: each call sets
' the connection string, opens it if closed, replaces the command text and parameters, and closes
' it in Finally, so calls must not overlap. PopulaDadosGeralNota fills the public header fields
' and an items table; SalvarNotaDigitada reads those fields back, deleting rows under the
' *Anterior key before inserting one row per grid line.
Imports ValdaNo.modSISTEMA
Imports ValdaNo.modMDI
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb

Partial Public Class LIXORessarcimento
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by every method; its ConnectionString is reassigned at the start of each call, which
    ''' the connection allows only while closed, hence the Close in each Finally.
    ''' </summary>
    Private DB As New OleDbConnection
    ''' <summary>
    ''' One command object reused for all statements, bound to DB here and again in each method; its
    ''' text and parameter list are replaced for every statement.
    ''' </summary>
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    Private DataSet As New DataSet
    Private dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Reader reused between queries; it has to be closed before cmd runs another reader on the
    ''' same connection.
    ''' </summary>
    Private RS As OleDbDataReader
    Private SQL As String
    ''' <summary>
    ''' Header of the note currently loaded or being saved: PopulaDadosGeralNota fills several of
    ''' these from the first matching row, and SalvarNotaDigitada writes them into every inserted
    ''' item row.
    ''' </summary>
    Public DT_E_S As String = "" 'Entrada e saida
    Public CHV_NFE As String = ""
    Public NUM_DA As String = ""
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public NUM_DOC As String = ""
    Public C170_NUM_ITEM As String = ""
    Public C170_COD_ITEM As String = ""
    Public C170_CFOP As String = ""
    Public C170_QTD As String = ""
    Public C170_VL_ICMS As String = ""
    Public C170_VL_ICMS_ST As String = ""
    ''' <summary>
    ''' Key the note had when it was loaded. SalvarNotaDigitada deletes rows matching these values
    ''' before inserting, so the caller sets them to the old key and the plain fields to the new
    ''' one; a changed series or number then replaces the old rows instead of adding a second copy.
    ''' </summary>
    Public IND_OPERAnterior As String = ""
    Public IND_EMITAnterior As String = ""
    Public COD_PARTAnterior As String = ""
    Public COD_MODAnterior As String = ""
    Public COD_SITAnterior As String = ""
    Public SERAnterior As String = ""
    Public NUM_DOCAnterior As String = ""

    ''' <summary>
    ''' Participant data filled by SelectParticipante; they keep their previous values when no row
    ''' matches.
    ''' </summary>
    Public CnpjCpf As String = ""
    Public RazaoSocial As String = ""
    Public Endereco As String = ""
    Public Nro As String = ""
    Public Bairro As String = ""
    Public Cidade As String = ""
    Public CEP As String = ""
    Public IE As String = ""
    Public UF As String = ""
    Public Suframa As String = ""
    Public Complemento As String = ""
    Public telefone As String = ""
    Public CodigoCidade As String = ""
    Public CodigoPais As String = ""
    Public Pais As String = ""

    Private CaixaEntrada As String
    Private ConnectionStringMYGASGER As String
    Private ConnectionStringCENTRALIZADOR As String

    ''' <summary>
    ''' Every query below connects with ConnectionStringCENTRALIZADOR, and each method takes
    ''' CaixaEntrada as an argument that hides the field of the same name.
    ''' </summary>
    Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _CaixaEntrada As String)
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        cmd.Connection = DB
    End Sub

    Private Sub AdicionaParametro(ByVal Valor As String)
        cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count.ToString, If(Valor, String.Empty))
    End Sub

    ''' <summary>
    ''' Binds the grid to a new DataSet table named Tabela with one row per distinct note header for
    ''' the entry box, operation indicator and date interval. Errors are rethrown as plain Exception
    ''' carrying only the original message, so the caller has to catch them.
    ''' </summary>
    Public Sub PopulaGridNotasDigitadas(ByRef DataGridView1 As DataGridView, ByVal CaixaEntrada As String, ByVal DataInicio As String, ByVal DataFinal As String, ByVal _IND_OPER As String)
        Try

            ' Unbinding first lets Rows.Clear and Columns.Clear run, since clearing rows of a
            ' bound grid throws, and lets the grid build the columns of the new result.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()


            DB.ConnectionString = Me.ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            ' 0 is ConnectionState.Closed.
            If DB.State = 0 Then
                DB.Open()
            End If

            SQL = " Select Distinct IND_OPER,"
            SQL &= " IND_EMIT,"
            SQL &= " COD_PART,"
            SQL &= " COD_MOD,"
            SQL &= " COD_SIT,"
            SQL &= " SER,"
            SQL &= " NUM_DOC,"
            SQL &= " DT_E_S,"
            SQL &= " CHV_NFE,"
            SQL &= " NUM_DA"
            SQL &= " From Buffer_RessarcNF (NOLOCK)"

            ' Parameters follow the order of the ? marks: CaixaEntrada first, then _IND_OPER; the
            ' two dates between them are literal text from Funcoes.SQLDate and take no parameter.
            SQL += " WHERE CaixaEntrada = ?"
            SQL &= " and DT_E_S between " & Funcoes.SQLDate(DataInicio, "S", "") & " and " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL += " AND IND_OPER = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(_IND_OPER)
            Dim dts As New DataSet
            Dim da As New OleDbDataAdapter
            da.SelectCommand = cmd
            ' Fill runs on the connection already opened above and leaves it open; Finally closes
            ' it.
            da.Fill(dts, "Tabela")
            DataGridView1.DataSource = dts
            DataGridView1.DataMember = "Tabela"

        Catch ex As System.Data.OleDb.OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' 1 is ConnectionState.Open; closing here lets the next call set its connection
            ' string.
            If DB.State = 1 Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns False and leaves the fields and DataSetItens unchanged when the note has no rows.
    ''' Otherwise it takes the header from the first distinct row, then adds a table TabItens of
    ''' string columns with one row per stored item; a DataSet that already holds a TabItens table
    ''' makes Tables.Add throw, which surfaces as the rethrown processing message.
    ''' </summary>
    Public Function PopulaDadosGeralNota(ByRef DataSetItens As DataSet, ByVal CaixaEntrada As String, ByVal IND_OPER As String, ByVal COD_PART As String, ByVal SER As String, ByVal NUM_DOC As String) As Boolean
        Dim Retorno As Boolean = False
        DB.ConnectionString = Me.ConnectionStringCENTRALIZADOR
        cmd.Connection = DB

        Try
            If DB.State = 0 Then
                DB.Open()
            End If

            SQL = " Select Distinct  DT_E_S, CHV_NFE, NUM_DA, COD_MOD, IND_EMIT, COD_SIT"
            SQL += " from Buffer_RessarcNF b (nolock)"
            SQL += " where CaixaEntrada  = ?"
            SQL += " and b.IND_OPER = ?"
            SQL += " and b.COD_PART = ?"
            SQL += " and b.SER = ?"
            SQL += " and b.NUM_DOC = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(IND_OPER)
            AdicionaParametro(COD_PART)
            AdicionaParametro(SER)
            AdicionaParametro(NUM_DOC)
            RS = cmd.ExecuteReader
            If RS.Read Then

                ' Kept as day/month/year text; SalvarNotaDigitada passes this same string to
                ' Funcoes.SQLDate when the note is written back.
                DT_E_S = Format(RS("DT_E_S"), "dd/MM/yyyy")
                CHV_NFE = RS("CHV_NFE").ToString.Trim.ToUpper
                NUM_DA = RS("NUM_DA").ToString.Trim.ToUpper
                COD_MOD = RS("COD_MOD").ToString.Trim
                IND_EMIT = RS("IND_EMIT").ToString.Trim
                COD_SIT = RS("COD_SIT").ToString.Trim
                ' Closing here frees the connection for the item query that reuses cmd.
                RS.Close()

                Dim TabelaItens As New DataTable("TabItens")
                TabelaItens.Columns.Add("C170_NUM_ITEM")
                TabelaItens.Columns.Add("C170_COD_ITEM")
                TabelaItens.Columns.Add("C170_CFOP")
                TabelaItens.Columns.Add("C170_QTD")
                TabelaItens.Columns.Add("C170_VL_ITEM")
                TabelaItens.Columns.Add("C170_VL_ICMS")
                TabelaItens.Columns.Add("C170_VL_ICMS_ST")
                Dim LinhaItens As DataRow


                ' Same five filters as the header query, so the items belong to the note just
                ' read; the parameters are added again after Clear in the order of the five ?
                ' marks.
                SQL = "select * "
                SQL += " from Buffer_RessarcNF b (nolock)"
                SQL += " where CaixaEntrada  = ?"
                SQL += " and b.IND_OPER = ?"
                SQL += " and b.COD_PART = ?"
                SQL += " and b.SER = ?"
                SQL += " and b.NUM_DOC = ?"

                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                AdicionaParametro(CaixaEntrada)
                AdicionaParametro(IND_OPER)
                AdicionaParametro(COD_PART)
                AdicionaParametro(SER)
                AdicionaParametro(NUM_DOC)
                RS = cmd.ExecuteReader
                Do While RS.Read
                    LinhaItens = TabelaItens.NewRow
                    LinhaItens("C170_NUM_ITEM") = RS("C170_NUM_ITEM").ToString.Trim
                    LinhaItens("C170_COD_ITEM") = RS("C170_COD_ITEM").ToString.Trim
                    LinhaItens("C170_CFOP") = RS("C170_CFOP").ToString.Trim
                    LinhaItens("C170_QTD") = RS("C170_QTD").ToString.Trim
                    LinhaItens("C170_VL_ITEM") = RS("C170_VL_ITEM").ToString.Trim
                    LinhaItens("C170_VL_ICMS") = RS("C170_VL_ICMS").ToString.Trim
                    LinhaItens("C170_VL_ICMS_ST") = RS("C170_VL_ICMS_ST").ToString.Trim
                    TabelaItens.Rows.Add(LinhaItens)
                Loop
                RS.Close()

                DataSetItens.Tables.Add(TabelaItens)
                RS.Close()
                Retorno = True
            End If
        Catch ex As System.Data.OleDb.OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = 1 Then
                DB.Close()
            End If
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' CnpjCpf is ByRef and hides the field of the same name, so assigning it from the row updates
    ''' the caller's variable with the stored, trimmed value and leaves the field untouched. Errors
    ''' show a message box and yield False, the same result as no match.
    ''' </summary>
    Public Function SelectParticipante(ByRef CnpjCpf As String) As Boolean
        Dim Retorno As Boolean = False

        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            If DB.State = 0 Then
                DB.Open()
            End If

            SQL = "select *"
            SQL += " from Participante (nolock)"
            SQL += " where CnpjCpf  = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CnpjCpf)
            RS = cmd.ExecuteReader
            If RS.Read Then
                CnpjCpf = RS("CnpjCpf").ToString.Trim
                RazaoSocial = RS("RazaoSocial").ToString.Trim
                Endereco = RS("Endereco").ToString.Trim
                Nro = RS("Nro").ToString.Trim
                Bairro = RS("Bairro").ToString.Trim
                Cidade = RS("Cidade").ToString.Trim
                CEP = RS("CEP").ToString.Trim
                IE = RS("IE").ToString.Trim
                UF = RS("UF").ToString.Trim
                Suframa = RS("Suframa").ToString.Trim
                Complemento = RS("Complemento").ToString.Trim
                telefone = RS("telefone").ToString.Trim
                CodigoCidade = RS("CodigoCidade").ToString.Trim
                Cidade = RS("cidade").ToString.Trim
                CodigoPais = RS("CodigoPais").ToString.Trim
                Pais = RS("Pais").ToString.Trim

                Retorno = True

            End If
            RS.Close()

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = 1 Then
                DB.Close()
            End If
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Returns True when at least one Produtos row matches. The text Funcoes.AjustaAtividade
    ''' returns for IndAtiv is appended after the product condition, so it has to continue the WHERE
    ''' clause. A database error shows a message box and also returns False, so False does not prove
    ''' the product is absent.
    ''' </summary>
    Public Function VerificaProdutoCadastrado(ByVal Produto As String, ByVal IndAtiv As String) As Boolean
        Dim Retorno As Boolean = False

        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            If DB.State = 0 Then
                DB.Open()
            End If

            SQL = "select 1"
            SQL += " from Produtos p with (nolock)"
            SQL += " where p.Produto = ?"
            SQL += Funcoes.AjustaAtividade(IndAtiv, "f")

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(Produto)
            RS = cmd.ExecuteReader
            If RS.Read Then
                Retorno = True
            End If
            RS.Close()

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = 1 Then
                DB.Close()
            End If
        End Try
        Return Retorno
    End Function


    ''' <summary>
    ''' Rewrites one note: deletes the rows stored under CaixaEntrada and the *Anterior key, then
    ''' inserts one row per grid line with the current header fields. Each statement takes effect as
    ''' it runs, so if an insert throws, the delete and earlier inserts stay applied while the
    ''' method shows a message box and returns False.
    ''' </summary>
    Public Function SalvarNotaDigitada(ByVal CaixaEntrada As String, ByVal Acao As String, ByRef DtgItens As DataGridView) As Boolean
        Dim Retorno As Boolean = False

        Try
            DB.ConnectionString = Me.ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            If DB.State = 0 Then
                DB.Open()
            End If

            ' All eight key columns must match, so when the Anterior fields are empty or describe
            ' no stored note nothing is removed and the save acts as a plain insert.
            SQL = "Delete From Buffer_RessarcNF"
            SQL += " where CaixaEntrada = ?"
            SQL += " and IND_OPER = ?"
            SQL += " and IND_EMIT = ?"
            SQL += " and COD_PART = ?"
            SQL += " and COD_MOD = ?"
            SQL += " and COD_SIT = ?"
            SQL += " and SER = ?"
            SQL += " and NUM_DOC = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(IND_OPERAnterior)
            AdicionaParametro(IND_EMITAnterior)
            AdicionaParametro(COD_PARTAnterior)
            AdicionaParametro(COD_MODAnterior)
            AdicionaParametro(COD_SITAnterior)
            AdicionaParametro(SERAnterior)
            AdicionaParametro(NUM_DOCAnterior)
            cmd.ExecuteNonQuery()


            For i As Integer = 0 To DtgItens.Rows.Count - 1
                ' The empty row the grid offers for adding records is skipped; it is the last row,
                ' so real rows keep their numbering.
                If DtgItens.Rows(i).IsNewRow Then Continue For
                SQL = " Insert Buffer_RessarcNF ("
                SQL += " CaixaEntrada,"
                SQL += " IND_OPER,"
                SQL += " IND_EMIT,"
                SQL += " COD_PART,"
                SQL += " COD_MOD,"
                SQL += " COD_SIT,"
                SQL += " SER,"
                SQL += " NUM_DOC,"
                SQL += " DT_E_S,"
                SQL += " CHV_NFE,"
                SQL += " NUM_DA,"
                SQL += " C170_NUM_ITEM,"
                SQL += " C170_COD_ITEM,"
                SQL += " C170_CFOP,"
                SQL += " C170_VL_ITEM,"
                SQL += " C170_QTD,"
                SQL += " C170_VL_ICMS,"
                SQL += " C170_VL_ICMS_ST) Values ("

                ' Of the eighteen values, thirteen are ? marks and five are spliced as text:
                ' DT_E_S after the first eight marks and the four decimals at the end. The
                ' thirteen parameters below follow mark order: the eight header keys, CHV_NFE,
                ' NUM_DA, the item number, C170_COD_ITEM and C170_CFOP.
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                SQL = SQL & Funcoes.SQLDate(DT_E_S, "S", "") & ","
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                SQL += "?,"
                ' Cells are read by column name, so the grid needs columns C170_VL_ITEM, C170_QTD,
                ' C170_VL_ICMS and C170_VL_ICMS_ST; Convert.ToString turns an empty cell holding
                ' Nothing or DBNull into an empty string before Funcoes.SQLDecimal formats it.
                SQL = SQL & Funcoes.SQLDecimal(Convert.ToString(DtgItens.Rows(i).Cells("C170_VL_ITEM").Value)) & ","
                SQL = SQL & Funcoes.SQLDecimal(Convert.ToString(DtgItens.Rows(i).Cells("C170_QTD").Value)) & ","
                SQL = SQL & Funcoes.SQLDecimal(Convert.ToString(DtgItens.Rows(i).Cells("C170_VL_ICMS").Value)) & ","
                SQL = SQL & Funcoes.SQLDecimal(Convert.ToString(DtgItens.Rows(i).Cells("C170_VL_ICMS_ST").Value)) & ")"

                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                AdicionaParametro(CaixaEntrada)
                AdicionaParametro(IND_OPER)
                AdicionaParametro(IND_EMIT)
                AdicionaParametro(COD_PART)
                AdicionaParametro(COD_MOD)
                AdicionaParametro(COD_SIT)
                AdicionaParametro(SER)
                AdicionaParametro(NUM_DOC)
                AdicionaParametro(CHV_NFE)
                AdicionaParametro(NUM_DA)
                ' Item numbers come from grid position, not from the number the item had before:
                ' the row at index 0 is stored as 1, index 2 as 3.
                AdicionaParametro(CStr(i + 1))
                AdicionaParametro(Convert.ToString(DtgItens.Rows(i).Cells("C170_COD_ITEM").Value))
                AdicionaParametro(Convert.ToString(DtgItens.Rows(i).Cells("C170_CFOP").Value))
                cmd.ExecuteNonQuery()
            Next

            ' Reached only when the delete and every insert ran without throwing.
            Retorno = True

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = 1 Then
                DB.Close()
            End If
        End Try

        Return Retorno
    End Function

End Class
