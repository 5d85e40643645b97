' Lists the latest reception of each ECF and NF1 file per equipment and period for one
' Identificacao and date range, and marks or unmarks those files as generated by setting or
' clearing DataHoraGeracaoNFEPMSP in RFDArquivos. Callers set Identificacao, DataDe and DataAte,
' call PopulaGridMovimentoNFEPMSP to fill a grid, and then pass that grid to
' AtualizaStatusArquivosGerados, which reads each row's key back out of the displayed cells. Date
' text therefore makes a round trip: the grid shows dd/MM/yyyy and the update turns it back into
' yyyy/MM/dd. Both methods share one connection and one command, and each closes the connection
' when it finishes.
Imports System.Data.OleDb

Public Class MovimentoNFE

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    ''' <summary>
    ''' Kept across calls so the grid stays bound to the same DataSet while only its Tabela table is
    ''' swapped.
    ''' </summary>
    Private DataSet As New DataSet
    Private dtAdapter As New OleDb.OleDbDataAdapter
    Private RS As System.Data.OleDb.OleDbDataReader
    Private SQL As String

    Public Identificacao As String
    Public DataDe As String
    Public DataAte As String

    ''' <summary>
    ''' Scratch values for one grid row, overwritten on each pass of the update loop.
    ''' </summary>
    Private Modelo As String
    Private NroFabricacao As String
    Private DataMovimento As String
    Private DataMovimentoAte As String
    Private SeqRecepcao As String

    ''' <summary>
    ''' The connection string comes from application settings, not from a parameter.
    ''' </summary>
    Sub New()
        DB.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = DB
    End Sub


    ''' <summary>
    ''' Builds the rows in an in-memory table instead of binding the reader, so dates become
    ''' dd/MM/yyyy text and a null generation time becomes blank. Status "Movimento Não Gerado"
    ''' lists files not yet generated; any other value lists files already generated.
    ''' </summary>
    Public Sub PopulaGridMovimentoNFEPMSP(ByRef DataGridView1 As DataGridView, ByVal Status As String)
        Try
            DataGridView1.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Every column is untyped text; the names modelo, NroFabricacao, DataMovimento,
            ' DataMovimentoAte and SeqRecepcao must match the cells AtualizaStatusArquivosGerados
            ' reads.
            Dim tableTemp As New Data.DataTable("Tabela")
            tableTemp.Columns.Add("modelo")
            tableTemp.Columns.Add("DataMovimento")
            tableTemp.Columns.Add("DataMovimentoAte")
            tableTemp.Columns.Add("DataHoraRecepcao")
            tableTemp.Columns.Add("NomeArquivo")
            tableTemp.Columns.Add("SeqRecepcao")
            tableTemp.Columns.Add("QtdeRegistros")
            tableTemp.Columns.Add("ProtocoloSefaz")
            tableTemp.Columns.Add("DataHoraProcessamentoSefaz")
            tableTemp.Columns.Add("QtdeCupomProcesadoSefaz")
            tableTemp.Columns.Add("UltimaMensagemSefaz")
            tableTemp.Columns.Add("NroFabricacao")
            tableTemp.Columns.Add("CodigoLocal")
            tableTemp.Columns.Add("DataHoraGeracaoNFEPMSP")


            ' First step: the temp table #t keeps, for each Identificacao, modelo, equipment and
            ' period, only the highest SeqRecepcao. For example, receptions 1, 2 and 3 of one ECF
            ' period leave a single #t row with SeqRecepcao 3.
            SQL = "select Identificacao, modelo, NroFabricacao, DataMovimento, DataMovimentoAte, SeqRecepcao = max(SeqRecepcao)"
            SQL += " into #t"
            SQL += " from RFDArquivos a with (nolock)"
            SQL += " where a.Identificacao = " & Funcoes.aspas(Identificacao)
            ' DataDe and DataAte must be text that CDate can parse in the current culture;
            ' otherwise an exception is raised before any SQL runs.
            SQL += " and a.DataMovimento >= " & Funcoes.aspas(Format(CDate(DataDe), "yyyy/MM/dd"))
            SQL += " and a.DataMovimento <= " & Funcoes.aspas(Format(CDate(DataAte), "yyyy/MM/dd"))
            SQL += " and a.modelo  in ('ECF', 'NF1')"
            SQL += " group by Identificacao, modelo, NroFabricacao, DataMovimento, DataMovimentoAte"
            cmd.CommandText = SQL
            ' #t belongs to the session of this open connection, so the second query must run
            ' before the connection closes.
            cmd.ExecuteNonQuery()

            SQL = "select a.modelo,"
            SQL += "a.DataMovimento,"
            SQL += "a.DataMovimentoAte,"
            SQL += "a.DataHoraRecepcao,"
            SQL += "a.NomeArquivo,"
            SQL += "a.SeqRecepcao,"
            SQL += "a.QtdeRegistros,"
            SQL += "a.ProtocoloSefaz,"
            SQL += "a.DataHoraProcessamentoSefaz,"
            SQL += "a.QtdeCupomProcesadoSefaz,"
            SQL += "a.UltimaMensagemSefaz,"
            SQL += "a.NroFabricacao,"
            SQL += "a.DataHoraGeracaoNFEPMSP,"
            SQL += "e.CodigoLocal"

            ' Second step: joining on every #t column keeps only the latest reception row and adds
            ' the equipment's CodigoLocal; inner joins drop any file with no matching row in
            ' RFDCaixaEntrada or RFDCaixaEntradaEquipamentos.
            SQL += " from RFDArquivos a with (nolock), RFDCaixaEntrada c with (nolock), #t with (nolock), RFDCaixaEntradaEquipamentos e with (nolock)"
            SQL += " where a.identificacao   = c.identificacao"
            SQL += " and a.Identificacao     = #t.Identificacao"
            SQL += " and a.NroFabricacao     = #t.NroFabricacao"
            SQL += " and a.modelo            = #t.modelo"
            SQL += " and a.DataMovimento     = #t.DataMovimento"
            SQL += " and a.DataMovimentoAte  = #t.DataMovimentoAte"
            SQL += " and a.SeqRecepcao       = #t.SeqRecepcao"

            SQL += " and a.identificacao     = e.identificacao"
            SQL += " and a.NroFabricacao     = e.NroFabricacao"

            If Status.Trim = "Movimento Não Gerado" Then
                SQL += " and  a.DataHoraGeracaoNFEPMSP is null"
            Else
                SQL += " and  a.DataHoraGeracaoNFEPMSP is not null"
            End If
            SQL += " order by a.Modelo, a.DataMovimento"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Dim rowTemp As Data.DataRow
            While RS.Read

                rowTemp = tableTemp.NewRow
                rowTemp("modelo") = RS("modelo").ToString.Trim
                rowTemp("DataMovimento") = Format(RS("DataMovimento"), "dd/MM/yyyy")
                rowTemp("DataMovimentoAte") = Format(RS("DataMovimentoAte"), "dd/MM/yyyy")
                rowTemp("DataHoraRecepcao") = RS("DataHoraRecepcao").ToString.Trim
                rowTemp("NomeArquivo") = RS("NomeArquivo").ToString.Trim
                rowTemp("SeqRecepcao") = RS("SeqRecepcao").ToString.Trim
                rowTemp("QtdeRegistros") = RS("QtdeRegistros").ToString.Trim
                rowTemp("ProtocoloSefaz") = RS("ProtocoloSefaz").ToString.Trim
                rowTemp("DataHoraProcessamentoSefaz") = RS("DataHoraProcessamentoSefaz").ToString.Trim
                rowTemp("QtdeCupomProcesadoSefaz") = RS("QtdeCupomProcesadoSefaz").ToString.Trim
                rowTemp("UltimaMensagemSefaz") = RS("UltimaMensagemSefaz").ToString.Trim
                rowTemp("NroFabricacao") = RS("NroFabricacao").ToString.Trim
                rowTemp("CodigoLocal") = RS("CodigoLocal").ToString.Trim
                ' A null generation time becomes empty text, so the column stays blank for files
                ' not yet generated.
                If IsDBNull(RS("DataHoraGeracaoNFEPMSP")) Then
                    rowTemp("DataHoraGeracaoNFEPMSP") = ""
                Else
                    rowTemp("DataHoraGeracaoNFEPMSP") = Format(RS("DataHoraGeracaoNFEPMSP"), "dd/MM/yyyy HH:mm")
                End If
                tableTemp.Rows.Add(rowTemp)
            End While
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()


            ' DataSet is a class field, so the "Tabela" of an earlier call on the same instance
            ' is removed before the new one is added.
            DataGridView1.DataSource = Nothing
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables.Remove("Tabela")
            DataSet.Tables.Add(tableTemp)
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' On the normal path the reader is already closed; this covers an error raised while
            ' it was still open.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' When Marcar is True, sets DataHoraGeracaoNFEPMSP to the server's current time for every grid
    ''' row; when False, sets it back to NULL. All rows share one transaction, so any error rolls
    ''' back every row and is rethrown instead of being shown, and the caller must handle it.
    ''' </summary>
    Public Sub AtualizaStatusArquivosGerados(ByRef DataGridView1 As DataGridView, ByVal Marcar As Boolean)
        Dim i As Integer, ErroMsg As String
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            objTran = DB.BeginTransaction
            cmd.Transaction = objTran
            ' Every row in the grid is processed, not only the selected ones; each key cell must
            ' hold a value, since ToString is called on it directly.
            For i = 0 To DataGridView1.Rows.Count - 1
                Modelo = DataGridView1.Rows(i).Cells("Modelo").Value.ToString.Trim
                NroFabricacao = DataGridView1.Rows(i).Cells("NroFabricacao").Value.ToString.Trim
                DataMovimento = DataGridView1.Rows(i).Cells("DataMovimento").Value.ToString.Trim
                DataMovimentoAte = DataGridView1.Rows(i).Cells("DataMovimentoAte").Value.ToString.Trim
                SeqRecepcao = DataGridView1.Rows(i).Cells("SeqRecepcao").Value.ToString.Trim


                SQL = "update RFDArquivos set "
                If Marcar Then
                    SQL += "DataHoraGeracaoNFEPMSP = getdate()"
                Else
                    SQL += "DataHoraGeracaoNFEPMSP = NULL"
                End If

                SQL += " where Identificacao = " & Funcoes.aspas(Identificacao)

                ' Matches the row's equipment and its exact reception period, DataMovimento and
                ' DataMovimentoAte. The dd/MM/yyyy text from the grid is read back by CDate in the
                ' current culture.
                SQL += " and NroFabricacao = ?"

                SQL += " and DataMovimento = " & Funcoes.aspas(Format(CDate(DataMovimento), "yyyy/MM/dd"))

                SQL += " and DataMovimentoAte = " & Funcoes.aspas(Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))

                SQL += " and Modelo = " & Funcoes.aspas(Modelo)

                ' CLng makes the sequence numeric, so text that is not a number raises an
                ' exception and rolls back the whole batch.
                SQL += " and SeqRecepcao = " & CLng(SeqRecepcao).ToString

                cmd.CommandText = SQL
                ' The command is reused for each row, so the previous parameter is cleared first;
                ' OLE DB fills the single ? placeholder by position, not by the parameter's name.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NroFabricacao", NroFabricacao)
                cmd.ExecuteNonQuery()
            Next
            objTran.Commit()


        Catch ex As OleDbException
            ErroMsg = ex.Message
            ' Rollback runs only while the transaction is still tied to a connection.
            If objTran IsNot Nothing AndAlso objTran.Connection IsNot Nothing Then objTran.Rollback()
            Throw New Exception("Aviso do Banco de Dados: " + ErroMsg)
        Catch ex As Exception
            ErroMsg = ex.Message
            If objTran IsNot Nothing AndAlso objTran.Connection IsNot Nothing Then objTran.Rollback()
            Throw New Exception(ErroMsg)
        Finally
            ' Clears the parameter list so the last row's parameter does not stay on the shared
            ' command for later calls.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub


End Class
