' Database routines on the partial Arquivos class for SAT and ECF data: they rebuild SQL text in
' the shared SQL field and run it through the class-level cmd against the connection DB. Inputs
' come from shared fields such as Identificacao, DataMovimento, DataMovimentoAte, NSerieSAT,
' DataDe and DataAte, which must be set before a call. Each database method opens DB if it is
' closed and closes it in Finally. Because SQL and cmd are shared, calls must not overlap. The
' Boolean methods show errors in a message box and return False instead of throwing.
Imports System.Data.OleDb
Imports HtmlAgilityPack

Partial Public Class Arquivos


    ''' <summary>
    ''' Replaces the maintenance row for the current caixa, movement date and SAT serial. The
    ''' existing row is always deleted, and Status is inserted only when it is non-blank and the map
    ''' has no movement, so a blank Status just clears the row. Returns True only after the commit.
    ''' </summary>
    Public Function ManutencaoSAT(ByVal Status As String) As Boolean
        ManutencaoSAT = False
        Try
            ' Clearing objTran makes the catch blocks roll back only a transaction begun in this
            ' call; an error during the lookup finds Nothing and skips Rollback.
            objTran = Nothing
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Dim TemMapaSAT As Boolean
            TemMapaSAT = False

            ' The lookup runs before the transaction; finding any RFDSATMapa row with Movimento >
            ' 0 sets TemMapaSAT, which later blocks the insert.
            SQL = "select DataEmissao from RFDSATMapa"
            SQL = SQL + " where CaixaEntrada = " & Funcoes.aspas(Identificacao)
            ' CDate throws on an unparsable DataMovimento, and that error lands in the generic
            ' Catch with the function still False.
            SQL = SQL + " and DataEmissao = " & Funcoes.aspas(Format(CDate(DataMovimento), "yyyy/MM/dd"))
            SQL = SQL + " and nserieSAT = " & Funcoes.aspas(NSerieSAT)
            SQL = SQL + " and Movimento > 0"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            TemMapaSAT = RS.Read
            RS.Close()

            ' The delete and the insert share one transaction, so the old row is removed only if
            ' the whole step commits.
            objTran = DB.BeginTransaction
            cmd.Transaction = objTran

            SQL = "delete from RFDManutencaoSAT "
            SQL = SQL + " where CaixaEntrada = " & Funcoes.aspas(Identificacao)
            SQL = SQL + " and DataMovimento = " & Funcoes.aspas(Format(CDate(DataMovimento), "yyyy/MM/dd"))
            SQL = SQL + " and NSerieSAT = " & Funcoes.aspas(NSerieSAT)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Example: Status "   " trims to length 0, so only the delete runs; a non-blank Status
            ' with an existing map is also dropped without any message.
            If Status.Trim.Length <> 0 And Not TemMapaSAT Then
                SQL = "insert RFDManutencaoSAT ("
                SQL = SQL + "CaixaEntrada,"
                SQL = SQL + "DataMovimento,"
                SQL = SQL + "NSerieSAT,"
                SQL = SQL + "Status,"
                SQL = SQL + "UltimaAlteracao,"
                SQL = SQL + "usuarioAlteracao"
                SQL = SQL + ") values ("
                SQL = SQL & Funcoes.aspas(Identificacao) & ","
                SQL = SQL & Funcoes.aspas(Format(CDate(DataMovimento), "yyyy/MM/dd")) & ","
                SQL = SQL & Funcoes.aspas(NSerieSAT) & ","
                SQL = SQL & Funcoes.aspas(Status) & ","
                ' UltimaAlteracao takes the server clock, not the client's.
                SQL = SQL + "getdate(),"
                SQL = SQL & Funcoes.aspas(My.Settings.UsuarioLogin) & ")"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If
            objTran.Commit()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDbException
            Dim MensagemErro As String
            MensagemErro = ex.Message
            ' Rolls back the delete if the insert or commit failed.
            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            MsgBox("Aviso do Banco de Dados: " & MensagemErro, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            Dim MensagemErro As String
            MensagemErro = ex.Message
            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            MsgBox(MensagemErro, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' Reached only when no exception occurred; each Exit Function above leaves the result
        ' False.
        ManutencaoSAT = True
    End Function

    ''' <summary>
    ''' Moves to the first of the next month, then back one day. Example: Mes "12" gives the first
    ''' of December, plus a month gives 1 January of the next year, and minus a day gives 31
    ''' December. There is no Catch here, so non-numeric input raises the CInt error to the caller.
    ''' </summary>
    Public Function Func_Ultimo_Dia_Mes(ByVal Ano As String, ByVal Mes As String) As Date
        Func_Ultimo_Dia_Mes = DateAdd("m", 1, DateSerial(CInt(Ano), CInt(Mes), 1))
        Func_Ultimo_Dia_Mes = DateAdd("d", -1, Func_Ultimo_Dia_Mes)
    End Function


    Public Function RecalcularMapaSat() As Boolean
        RecalcularMapaSat = False
        Dim DataEmissao As String
        Dim DataEmissaoAte As String
        ' The dates are rebuilt as day/month/year text and parsed again by CDate below, so the
        ' round trip relies on the current culture reading the day first.
        DataEmissao = CDate(DataMovimento).Day & "/" & CDate(DataMovimento).Month & "/" & CDate(DataMovimento).Year
        DataEmissaoAte = CDate(DataMovimentoAte).Day & "/" & CDate(DataMovimentoAte).Month & "/" & CDate(DataMovimentoAte).Year
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "exec  PrRFDSATMapa "
            SQL = SQL + " @Funcao = 'V',"
            SQL = SQL + (" @CaixaEntrada = " & Funcoes.aspas(Identificacao) & ",")
            SQL = SQL + (" @DataInicial = " & Funcoes.aspas(Format(CDate(DataEmissao), "yyyy/MM/dd")) & ",")
            SQL = SQL + (" @DataFinal = " & Funcoes.aspas(Format(CDate(DataEmissaoAte), "yyyy/MM/dd")) & ",")
            SQL = SQL + (" @UsuarioLogin = " & Funcoes.aspas(My.Settings.UsuarioLogin))

            ' A timeout of 0 lets the procedure run without limit, and this value stays on the
            ' shared cmd for later calls.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            RecalcularMapaSat = True
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Calls PrRFDSATMapa twice: 'F' returns sequence gaps, which are formatted into Quebras, and
    ''' then 'C' runs over the same range. Quebras is assigned only when gaps exist, so otherwise
    ''' the caller's value is left as it was.
    ''' </summary>
    Public Function RecalcularSATFaturamento(ByRef Quebras As String) As Boolean
        RecalcularSATFaturamento = False
        Dim DataEmissao As String
        Dim DataEmissaoAte As String
        DataEmissao = CDate(DataMovimento).Day & "/" & CDate(DataMovimento).Month & "/" & CDate(DataMovimento).Year
        DataEmissaoAte = CDate(DataMovimentoAte).Day & "/" & CDate(DataMovimentoAte).Month & "/" & CDate(DataMovimentoAte).Year

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim DataSet As DataSet
            DataSet = New DataSet

            SQL = "exec  PrRFDSATMapa "
            SQL = SQL + " @Funcao = 'F',"
            SQL = SQL + (" @CaixaEntrada = " & Funcoes.aspas(Identificacao) & ",")
            ' These dates go through Funcoes.SQLDate, while the 'C' call below passes quoted
            ' yyyy/MM/dd text.
            SQL = SQL + " @DataInicial = " & Funcoes.SQLDate(DataEmissao, "S", "smalldatetime") & ","
            SQL = SQL + " @DataFinal = " & Funcoes.SQLDate(DataEmissaoAte, "S", "smalldatetime")

            cmd.CommandText = SQL
            Dim dataadapter As OleDb.OleDbDataAdapter
            dataadapter = New OleDb.OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            dataadapter.Fill(DataSet, "Tabela")

            ' Each gap row adds a new line in the form DataEmissao-nserieSAT-FaixasAusentes after
            ' the header text.
            If DataSet.Tables(0).Rows.Count > 0 Then
                Quebras = "ATENÇÃO! Foram encontradas as seguintes quebras de sequencial: "
                Quebras = Quebras & "DATA - SAT - FAIXA AUSENTE: "
                For i As Integer = 0 To DataSet.Tables(0).Rows.Count - 1
                    Quebras = Quebras & vbCrLf & DataSet.Tables(0).Rows(i).Item("DataEmissao") & "-" & DataSet.Tables(0).Rows(i).Item("nserieSAT") & "-" & DataSet.Tables(0).Rows(i).Item("FaixasAusentes")
                Next
            End If

            ' The 'C' call runs whether or not gaps were found, and gaps alone never make the
            ' result False.
            SQL = "exec  PrRFDSATMapa "
            SQL = SQL + " @Funcao = 'C',"
            SQL = SQL + (" @CaixaEntrada = " & Funcoes.aspas(Identificacao) & ",")
            SQL = SQL + (" @DataInicial = " & Funcoes.aspas(Format(CDate(DataEmissao), "yyyy/MM/dd")) & ",")
            SQL = SQL + (" @DataFinal = " & Funcoes.aspas(Format(CDate(DataEmissaoAte), "yyyy/MM/dd")) & ",")
            SQL = SQL + (" @UsuarioLogin = " & Funcoes.aspas(My.Settings.UsuarioLogin))

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            RecalcularSATFaturamento = True
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Fills the grid with the latest reception for each ECF device and date in DataDe to DataAte
    ''' that is not yet imported into SPED and not yet listed in RFDTurboSpedTicket for this
    ''' centralizer. Rows qualify when VisaoSitSPED is 'B', or when it is 'V' with a Sefaz message
    ''' starting 104 or 124.
    ''' </summary>
    Public Sub PopulaGridAberturaTicket(ByRef DataGridView1 As DataGridView)
        Try

            ' Clearing the columns lets the grid build its columns from the new result set.
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Both statements run as one batch on one command, so the temporary table #t built
            ' here is still available to the select that follows.
            SQL = "select NroFabricacao, DataMovimento,  SeqRecepcao = max(SeqRecepcao)"
            SQL += " into #t"
            SQL += " from RFDArquivos with (nolock)"
            SQL = SQL + " where Identificacao = " & Funcoes.aspas(Identificacao)
            SQL += " and modelo = 'ECF' "
            SQL = SQL + " and DataMovimento >= " & Funcoes.aspas(Format(CDate(DataDe), "yyyy/MM/dd"))
            SQL = SQL + " and DataMovimento <= " & Funcoes.aspas(Format(CDate(DataAte), "yyyy/MM/dd"))
            SQL += " and DataHoraImpSPED is null"
            SQL += " AND not exists (select 1 from BRANCO.MYGASGER.dbo.RFDTurboSpedTicket t with (NOLOCK)"
            SQL += " where t.Centralizador = " & Funcoes.aspas(My.Settings.IDCentralizador)
            SQL += " and t.CaixaEntrada = RFDArquivos.Identificacao"
            SQL += " and t.NroFabricacao = RFDArquivos.NroFabricacao"
            SQL += " and t.DataMovimento = RFDArquivos.DataMovimento"
            SQL += " and t.SeqRecepcao =  RFDArquivos.SeqRecepcao)"
            SQL += " and ("
            SQL += " ( VisaoSitSPED = 'V' and substring(UltimaMensagemSefaz,1,3) in ( '104', '124' ) )"
            SQL += " or VisaoSitSPED = 'B' )"
            ' Rows whose LogAuditoriaJust contains "(11" are excluded, as are rows with an empty
            ' or null NroFabricacao.
            SQL += " and charindex( '(11' , isnull(LogAuditoriaJust,'') ) = 0"
            SQL += " and isnull(NroFabricacao,'') <> ''"
            SQL += " group by NroFabricacao, DataMovimento "

            SQL += " select a.NroFabricacao,"
            SQL += "a.DataMovimento,"
            SQL += "a.SeqRecepcao,"
            SQL += "a.DataHoraRecepcao,"
            SQL += "a.UltimaMensagemSefaz,"
            SQL += "a.DataHoraImpSPED,"
            SQL += "a.VisaoSit,"
            SQL += "a.VisaoSitSPED,"
            SQL += "a.LogSubida,"
            SQL += "a.LogAuditoria"
            SQL += " from RFDArquivos a (nolock), #t"

            SQL = SQL + " where a.Identificacao = " & Funcoes.aspas(Identificacao)
            SQL += " and a.NroFabricacao     = #t.NroFabricacao"
            SQL += " and a.modelo            = 'ECF'"
            SQL += " and a.DataMovimento     = #t.DataMovimento"
            ' This join condition keeps only files whose period starts and ends on the same day.
            SQL += " and a.DataMovimentoAte  = #t.DataMovimento"
            SQL += " and a.SeqRecepcao       = #t.SeqRecepcao"

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL

            Dim DataSet As DataSet
            DataSet = New DataSet

            Dim dataadapter As New OleDb.OleDbDataAdapter
            dataadapter.SelectCommand = cmd
            dataadapter.Fill(DataSet, "Tabela")
            ' The grid binds to the "Tabela" table that Fill created inside the DataSet.
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub


End Class
