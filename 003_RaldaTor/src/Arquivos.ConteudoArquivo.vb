' Reads, edits and searches fiscal transmission records kept in the RFDRegistros, RFDManutencaoECF
' and rfdlayout tables. All methods share the class members DB (connection), cmd (command), RS
' (reader) and objTran (transaction). Each public method opens DB if it is closed, reuses cmd with
' positional "?" parameters loaded through DefineParametros, shows any error in a message box and
' closes DB in Finally. It returns True only when it reaches its last line. The key members
' Identificacao, Modelo, NroFabricacao, DataMovimento, DataMovimentoAte and SeqRecepcao must be
' set before calling, because every record query filters on them.
Imports System.Data.OleDb
Imports System.Web.HttpUtility

Partial Public Class Arquivos

    ''' <summary>
    ''' OleDb binds "?" markers by position, so Valores must be passed in the same order as the
    ''' markers appear in cmd.CommandText. Clearing first keeps parameters from the previous command
    ''' from shifting those positions. A Nothing value is sent as an empty string.
    ''' </summary>
    Private Sub DefineParametros(ByVal ParamArray Valores() As Object)
        cmd.Parameters.Clear()
        For Each Valor As Object In Valores
            cmd.Parameters.AddWithValue("?", If(Valor, String.Empty))
        Next
    End Sub

    ''' <summary>
    ''' Appends to ConteudoArquivo rather than resetting it, so the caller should pass an empty
    ''' string. Each record of the selected reception is added in SeqRegistro order, right-padded to
    ''' its layout length, with a CRLF between records but none after the last.
    ''' </summary>
    Public Function LerConteudoArquivo(ByRef ConteudoArquivo As String) As Boolean
        LerConteudoArquivo = False
        Dim I As Integer
        Dim X As Integer
        Dim Tamanho As String
        Dim TamanhoRegistro As Integer
        Dim ListTamanho() As String
        Dim Registros As String
        Dim ListRegistros() As String
        Dim TotalRegistros As Integer

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Snippet para obter a versão do Banco (Tabela de LayOut)
            ' Snippet para criar uma string com o conteudo do arquivo a ser enviado pela internet
            Registros = ""
            Tamanho = ""
            I = 0
            TamanhoRegistro = 0

            ' For each record type of the ECF model, the highest end position (fim) in the layout
            ' is taken as that type's full record length, returned in the column Tamanho.
            SQL = "select distinct tipo, Tamanho = MAX(fim) from rfdlayout"
            SQL = SQL & " where modelo = 'ECF'"
            SQL = SQL & " group by tipo"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' An empty layout table ends the method here with False, before any record is read.
            If RS.HasRows = False Then
                MsgBox("Tabela de Lay-Out não Atualizada! " & vbCrLf & _
                       "Acesse no menu Arquivos a tela C002 - Ferramentas e faça a atualização do Lay-Out NFP/CAT-52! ", _
                       vbCritical, "MENSAGEM")
                Exit Function
            End If

            While RS.Read
                Registros = Registros & RS("tipo") & ","
                Tamanho = Tamanho & RS("Tamanho") & ","
            End While
            RS.Close()
            ' Drops the trailing comma, e.g. "E01,E02," becomes "E01,E02". Both lists are filled
            ' in the same loop, so ListRegistros(i) and ListTamanho(i) describe the same type.
            Registros = Mid(Registros, 1, Registros.Length - 1)
            Tamanho = Mid(Tamanho, 1, Tamanho.Length - 1)
            ListTamanho = Tamanho.Split(",")
            ListRegistros = Registros.Split(",")

            SQL = "select Max(SeqRegistro) SeqRegistro from RFDRegistros (NOLOCK)"
            SQL = SQL & " where identificacao = ?"
            SQL = SQL & " and   Modelo = ?"
            SQL = SQL & " and   NroFabricacao = ?"
            SQL = SQL & " and   DataMovimento = ?"
            SQL = SQL & " and   DataMovimentoAte = ?"
            ' SeqRecepcao is placed in the SQL text through Funcoes.SQLDecimal, so it takes no "?"
            ' slot; only the five values in DefineParametros are bound.
            SQL = SQL & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
            ' Timeout is in seconds.
            cmd.CommandTimeout = 120
            cmd.CommandText = SQL
            DefineParametros(Identificacao, Modelo, NroFabricacao, Format(CDate(DataMovimento), "yyyy/MM/dd"), Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            RS = cmd.ExecuteReader
            TotalRegistros = 0
            If RS.Read Then
                ' The highest SeqRegistro marks the last record and decides where the final line
                ' break is left out. A NULL maximum (no records) gives "" and Val turns it into 0.
                TotalRegistros = Val(RS("SeqRegistro").ToString)
            End If
            RS.Close()
            SQL = "select SeqRegistro, registro from RFDRegistros (NOLOCK)"
            SQL = SQL & " where identificacao = ?"
            SQL = SQL & " and   Modelo = ?"
            SQL = SQL & " and   NroFabricacao = ?"
            SQL = SQL & " and   DataMovimento = ?"
            SQL = SQL & " and   DataMovimentoAte = ?"
            SQL = SQL & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
            SQL = SQL & " order by SeqRegistro"
            cmd.CommandTimeout = 120
            cmd.CommandText = SQL
            DefineParametros(Identificacao, Modelo, NroFabricacao, Format(CDate(DataMovimento), "yyyy/MM/dd"), Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            RS = cmd.ExecuteReader
            ' X counts the rows read, starting at 1. With SeqRegistro values 1, 2 and 3, X equals
            ' TotalRegistros = 3 on the third row, so that row gets no CRLF.
            X = 1
            While RS.Read
                ' The record's type is its first three characters after trimming. TamanhoRegistro
                ' is reset on every pass, so a record with no matching layout type keeps 0, and
                ' PadRight(0) leaves it unchanged.
                For I = 0 To ListRegistros.Count - 1
                    TamanhoRegistro = 0
                    If Mid(RS("Registro").ToString.Trim.ToString, 1, 3) = ListRegistros(I).ToString.Trim Then
                        ' The length string is converted implicitly to Integer. For example, a
                        ' 150-character record whose type has length 200 gets 50 trailing spaces.
                        TamanhoRegistro = ListTamanho(I)
                        Exit For
                    End If
                Next
                ConteudoArquivo = ConteudoArquivo & _
                 (RS("Registro").ToString.Trim.PadRight(TamanhoRegistro)) & _
                 IIf(X = TotalRegistros, "", vbCrLf)
                X = X + 1
            End While
            RS.Close()
            cmd.Parameters.Clear()
            ' Libera Database
            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            ' Erros Especificos do Banco de Dados
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            ' Outros Erros Genericos do Programa
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Finally
            ' Closes a reader left open when an exception interrupted a loop, so the next method
            ' can use cmd again.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        LerConteudoArquivo = True
    End Function

    ''' <summary>
    ''' In one transaction, for each grid row whose text colour is red, rewrites the stored record
    ''' as its first 177 characters followed by the 14-digit CPF/CNPJ taken from cell 18. The row's
    ''' SeqRegistro is read from the grid's last column.
    ''' </summary>
    Public Function AtualizaCPF(ByRef tab14 As DataGridView) As Boolean
        AtualizaCPF = False
        Dim Registro As String
        Dim I As Integer
        Dim Msg As String

        Try
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Abre a Transação 
            objTran = DB.BeginTransaction()
            cmd.Transaction = objTran
            For I = 0 To tab14.Rows.Count - 1
                If tab14.Rows(I).DefaultCellStyle.ForeColor = Color.Red Then
                    ' Pads on the left to 14 digits, e.g. "12345678901" becomes "00012345678901".
                    ' A value shorter than 11 characters makes Substring throw, which rolls back
                    ' the whole batch.
                    CPFCNPJ = "000" & tab14.Rows(I).Cells(18).Value.ToString.Trim
                    CPFCNPJ = CPFCNPJ.Substring(CPFCNPJ.Length - 14, 14)
                    SeqRegistro = tab14.Rows(I).Cells(tab14.Columns.Count - 1).Value.ToString.Trim

                    SQL = "select registro from RFDRegistros with (NOLOCK)"
                    SQL = SQL & " where identificacao = ?"
                    SQL = SQL & " and   Modelo = ?"
                    SQL = SQL & " and   NroFabricacao = ?"
                    SQL = SQL & " and   DataMovimento = ?"
                    SQL = SQL & " and   DataMovimentoAte = ?"
                    SQL = SQL & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
                    SQL = SQL & " and   SeqRegistro   = " & Funcoes.SQLDecimal(SeqRegistro)
                    cmd.CommandText = SQL
                    DefineParametros(Identificacao, Modelo, NroFabricacao, Format(CDate(DataMovimento), "yyyy/MM/dd"), Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
                    RS = cmd.ExecuteReader
                    Registro = ""
                    If RS.Read Then
                        ' Left returns the whole string when the record is shorter than 177
                        ' characters, so the CPF/CNPJ is then appended directly after it.
                        Registro = Left(RS("Registro"), 177)
                    End If
                    RS.Close()
                    ' A missing or blank record raises an exception, which rolls back every update
                    ' already made in this call.
                    If Registro.Trim.Length = 0 Then Throw New Exception("Problemas Na Leitura do Registro")
                    Registro = Registro & CPFCNPJ
                    SQL = "update RFDRegistros set "
                    SQL = SQL & " registro = ?"
                    SQL = SQL & " where identificacao = ?"
                    SQL = SQL & " and   Modelo = ?"
                    SQL = SQL & " and   NroFabricacao = ?"
                    SQL = SQL & " and   DataMovimento = ?"
                    SQL = SQL & " and   DataMovimentoAte = ?"
                    SQL = SQL & " and   SeqRecepcao   = " & Funcoes.SQLDecimal(SeqRecepcao)
                    SQL = SQL & " and   SeqRegistro   = " & Funcoes.SQLDecimal(SeqRegistro)
                    cmd.CommandText = SQL
                    ' Registro comes first because the first "?" is the SET value; the remaining
                    ' values follow the WHERE order.
                    DefineParametros(Registro, Identificacao, Modelo, NroFabricacao, Format(CDate(DataMovimento), "yyyy/MM/dd"), Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()
                End If
            Next
            ' Committing only after the loop makes the batch all-or-nothing.
            objTran.Commit()
            ' Libera Database
            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            ' Erros Especificos do Banco de Dados
            Msg = ex.Message
            ' Roll back the transaction. 
            If Not (objTran Is Nothing) Then objTran.Rollback()
            MsgBox("Aviso do Banco de Dados: " & Msg, vbCritical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            ' Outros Erros Genericos do Programa
            Msg = ex.Message
            ' Roll back the transaction. 
            If Not (objTran Is Nothing) Then objTran.Rollback()
            MsgBox(Msg, vbCritical, "MENSAGEM")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        AtualizaCPF = True

    End Function

    ''' <summary>
    ''' Replaces the maintenance status row for the current Identificacao, DataMovimento and
    ''' NroFabricacao. The old row is always deleted, and a new one is inserted only when Status is
    ''' not blank, so a blank Status just clears it. Both steps share one transaction.
    ''' </summary>
    Public Function ManutencaoECF(ByVal Status As String) As Boolean
        ManutencaoECF = False
        Dim Msg As String

        Try
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Abre a Transação 
            objTran = DB.BeginTransaction()
            cmd.Transaction = objTran

            SQL = "delete from RFDManutencaoECF "
            SQL = SQL & " where Identificacao = ?"
            SQL = SQL & " and DataMovimento = ?"
            SQL = SQL & " and NroFabricacao = ?"
            cmd.CommandText = SQL
            ' Order matches the WHERE clause: Identificacao, DataMovimento, NroFabricacao.
            DefineParametros(Identificacao, Format(CDate(DataMovimento), "yyyy/MM/dd"), NroFabricacao)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            ' The insert records the server time through getdate(), the logged-in user from
            ' My.Settings.UsuarioLogin and Origem "A".
            If Status.Trim.Length <> 0 Then
                SQL = "insert RFDManutencaoECF ("
                SQL = SQL & "Identificacao,"
                SQL = SQL & "DataMovimento,"
                SQL = SQL & "NroFabricacao,"
                SQL = SQL & "Status,"
                SQL = SQL & "UltimaAlteracao,"
                SQL = SQL & "usuarioAlteracao,"
                SQL = SQL & "Origem"
                SQL = SQL & ") values ("
                SQL = SQL & "?,"
                SQL = SQL & "?,"
                SQL = SQL & "?,"
                SQL = SQL & "?,"
                SQL = SQL & "getdate()" & ","
                SQL = SQL & "?,"
                SQL = SQL & "?)"
                cmd.CommandText = SQL
                DefineParametros(Identificacao, Format(CDate(DataMovimento), "yyyy/MM/dd"), NroFabricacao, Status, My.Settings.UsuarioLogin, "A")
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            End If
            ' The delete only takes effect together with the optional insert when this commit
            ' runs; any error rolls both back.
            objTran.Commit()
            ' Libera Database
            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            ' Erros Especificos do Banco de Dados
            Msg = ex.Message
            ' Roll back the transaction. 
            If Not (objTran Is Nothing) Then objTran.Rollback()
            MsgBox("Aviso do Banco de Dados: " & Msg, vbCritical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            ' Outros Erros Genericos do Programa
            Msg = ex.Message
            ' Roll back the transaction. 
            If Not (objTran Is Nothing) Then objTran.Rollback()
            MsgBox(Msg, vbCritical, "MENSAGEM")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ManutencaoECF = True

    End Function

    ' Pesquisa conforme a solicitado CPF/CNPJ
    Public Function PesquisaCPFCupom(ByRef DataGridView1 As DataGridView, ByVal ValorPesquisar As String, ByVal Funcao As String) As Boolean
        ' Runs stored procedure RFDCen03 for the period DataDe to DataAte, looking for
        ' ValorPesquisar under the given Funcao. The rows are copied into a new DataTable named
        ' "Tabela" with twelve text columns, which is then bound to the grid.
        PesquisaCPFCupom = False

        Try
            ' Limpa o dataGridView
            ' Monta a Grade do Grid
            DataGridView1.Columns.Clear()
            ' Pesquisa CPF/CNPJ
            Dim DataRow As DataRow
            Dim DataTable As DataTable

            ' Abre Database
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Define a Tabela 
            DataTable = New DataTable("Tabela")
            DataTable.Columns.Add("modelo")
            DataTable.Columns.Add("DataMovimento")
            DataTable.Columns.Add("DataMovimentoAte")
            DataTable.Columns.Add("DataHoraRecepcao")
            DataTable.Columns.Add("NomeArquivo")
            DataTable.Columns.Add("SeqRecepcao")
            DataTable.Columns.Add("QtdeRegistros")
            DataTable.Columns.Add("ProtocoloSefaz")
            DataTable.Columns.Add("DataHoraProcessamentoSefaz")
            DataTable.Columns.Add("QtdeCupomProcesadoSefaz")
            DataTable.Columns.Add("UltimaMensagemSefaz")
            DataTable.Columns.Add("NroFabricacao")

            ' Procedure para Multiplos Registros de Pesquisa
            SQL = "Exec RFDCen03 "
            ' Named procedure arguments still use positional "?" markers, so the values given to
            ' DefineParametros follow this textual order.
            SQL = SQL & "@DataMovimento = ?,"
            SQL = SQL & "@DataMovimentoAte = ?,"
            SQL = SQL & "@CnpjCpf = ?,"
            SQL = SQL & "@Funcao = ?"
            ' On Yes, @Identificacao is added to the text and the current Identificacao becomes
            ' the fifth bound value. On No, the procedure is called without it.
            If MsgBox("Restringir a Pesquisa a Caixa de Entrada Selecionada?", vbQuestion + vbYesNo, "MENSAGEM") = vbYes Then
                SQL = SQL & ", @Identificacao = ?"
                DefineParametros(Format(CDate(DataDe), "yyyy/MM/dd"), Format(CDate(DataAte), "yyyy/MM/dd"), ValorPesquisar, Funcao, Identificacao)
            Else
                DefineParametros(Format(CDate(DataDe), "yyyy/MM/dd"), Format(CDate(DataAte), "yyyy/MM/dd"), ValorPesquisar, Funcao)
            End If
            cmd.CommandText = SQL
            ' A longer timeout than the record reads, in seconds.
            cmd.CommandTimeout = 200
            RS = cmd.ExecuteReader
            While RS.Read()
                'Preenche a Grade
                DataRow = DataTable.NewRow()
                DataRow("modelo") = RS("modelo").ToString.Trim
                ' Dates are shown as dd/MM/yyyy, while the query parameters are sent as
                ' yyyy/MM/dd.
                DataRow("DataMovimento") = Format(RS("DataMovimento"), "dd/MM/yyyy")
                DataRow("DataMovimentoAte") = Format(RS("DataMovimentoAte"), "dd/MM/yyyy")
                DataRow("DataHoraRecepcao") = RS("DataHoraRecepcao").ToString.Trim
                DataRow("NomeArquivo") = RS("NomeArquivo").ToString.Trim
                DataRow("SeqRecepcao") = RS("SeqRecepcao").ToString.Trim
                DataRow("QtdeRegistros") = RS("QtdeRegistros").ToString.Trim
                DataRow("ProtocoloSefaz") = RS("ProtocoloSefaz").ToString.Trim
                DataRow("DataHoraProcessamentoSefaz") = RS("DataHoraProcessamentoSefaz").ToString.Trim
                DataRow("QtdeCupomProcesadoSefaz") = RS("QtdeCupomProcesadoSefaz").ToString.Trim
                DataRow("UltimaMensagemSefaz") = RS("UltimaMensagemSefaz").ToString.Trim
                DataRow("NroFabricacao") = RS("NroFabricacao").ToString.Trim
                DataTable.Rows.Add(DataRow)
            End While
            RS.Close()
            cmd.Parameters.Clear()
            ' Libera Database
            If DB.State = ConnectionState.Open Then DB.Close()
            ' Liga a tabela no DataSet e no DataGrid
            DataSet = New DataSet
            DataSet.Tables.Add(DataTable)
            ' DataMember must equal the name the DataTable was created with, "Tabela". The DataSet
            ' member is replaced on every search, so the grid shows only the latest result.
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException
            ' Erros Especificos do Banco de Dados
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            ' Outros Erros Genericos do Programa
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Function
        Finally
            ' Closes DB even when the reader or the binding raised an exception after the
            ' connection was opened.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        PesquisaCPFCupom = True
    End Function

End Class
