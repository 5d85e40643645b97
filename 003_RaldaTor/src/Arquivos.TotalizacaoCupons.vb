' Loads file reception records into a grid, builds a coupon totalization report, and saves one
' record with an optional audit entry. All three methods share class members: the connection DB,
' the command cmd, the SQL string, and filter values such as Identificacao, DataDe, DataAte and
' Modelo. Each method opens DB if it is closed and builds SQL with positional "?" markers, adding
' each parameter in marker order. It then runs the command and closes DB again in Finally. Because
' cmd and its parameter list are shared, parameters are cleared before each new command.
' SalvarE021213 alone uses the shared objTran transaction and rethrows errors; the other two
' methods show errors in a message box and swallow them.
Partial Public Class Arquivos
#Region "Propriedades"
#End Region

#Region "CaixaEntrada"

#End Region

    ''' <summary>
    ''' Fills the grid with one row per file key, keeping only the latest reception of each. It
    ''' reads Identificacao, DataDe, DataAte and Modelo from the class and replaces the DataSet
    ''' member. Errors end in a message box, so the caller cannot tell whether the grid was
    ''' refreshed.
    ''' </summary>
    Public Sub PopulaGridIntegracao(ByRef DataGridView1 As DataGridView)
        Try
            ' Clearing the columns first lets the grid take the new table's column set when the
            ' data source is rebound.
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            'Popula o gridview
            'cabecalho......
            Dim dataTable As New DataTable("Tabela")


            ' Columns added by name alone are String columns, so dates are stored as already
            ' formatted text and the grid compares them as text.
            dataTable.Columns.Add("modelo")
            dataTable.Columns.Add("DataMovimento")
            dataTable.Columns.Add("DataMovimentoAte")
            dataTable.Columns.Add("DataHoraRecepcao")
            dataTable.Columns.Add("NomeArquivo")
            dataTable.Columns.Add("SeqRecepcao")
            dataTable.Columns.Add("QtdeRegistros")
            dataTable.Columns.Add("ProtocoloSefaz")
            dataTable.Columns.Add("DataHoraProcessamentoSefaz")
            dataTable.Columns.Add("QtdeCupomProcesadoSefaz")
            dataTable.Columns.Add("UltimaMensagemSefaz")
            dataTable.Columns.Add("NroFabricacao")
            dataTable.Columns.Add("VisaoSit")
            dataTable.Columns.Add("VisaoSitSPED")
            dataTable.Columns.Add("DataHoraContabil")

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
            SQL += "a.VisaoSit,"
            SQL += "a.VisaoSitSPED,"
            SQL += "a.DataHoraContabil"
            SQL += " from RFDArquivos a (nolock), RFDCaixaEntrada c (nolock),"
            ' Derived table t holds the highest SeqRecepcao for each Identificacao, modelo,
            ' NroFabricacao, DataMovimento and DataMovimentoAte in the filter. Joining back on all
            ' six keys keeps only that reception; for example, receptions 1, 2 and 3 of the same
            ' key yield only row 3. The join to RFDCaixaEntrada drops files whose Identificacao
            ' has no row there.
            SQL += " (select Identificacao, modelo, NroFabricacao, DataMovimento, DataMovimentoAte, SeqRecepcao = max(SeqRecepcao)"
            SQL += " from RFDArquivos a (nolock)"
            SQL += " where a.Identificacao = ?"
            SQL += " and a.DataMovimento >= ?"
            SQL += " and a.DataMovimento <= ?"
            SQL += " and a.modelo = ?"
            SQL += " group by Identificacao, modelo, NroFabricacao, DataMovimento, DataMovimentoAte) t"
            SQL += " where a.identificacao   = c.identificacao"
            SQL += " and a.Identificacao     = t.Identificacao"
            SQL += " and a.NroFabricacao     = t.NroFabricacao"
            SQL += " and a.modelo            = t.modelo"
            SQL += " and a.DataMovimento     = t.DataMovimento"
            SQL += " and a.DataMovimentoAte  = t.DataMovimentoAte"
            SQL += " and a.SeqRecepcao       = t.SeqRecepcao"
            SQL += " order by a.identificacao, a.DataMovimento"
            ' OleDb binds "?" markers by position, not by name, so the four values must be added
            ' in marker order: Identificacao, start date, end date, modelo.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Identificacao)
            ' Dates are sent as "yyyy/MM/dd" text. CDate parses DataDe with the current culture
            ' and throws on invalid text, which lands in the generic handler.
            cmd.Parameters.AddWithValue("?", Format(CDate(DataDe), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("?", Format(CDate(DataAte), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("?", Modelo)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                Dim row As DataRow = dataTable.NewRow

                row("modelo") = RS("modelo").ToString.Trim
                row("DataMovimento") = Format(RS("DataMovimento"), "dd/MM/yyyy")
                row("DataMovimentoAte") = Format(RS("DataMovimentoAte"), "dd/MM/yyyy")
                row("DataHoraRecepcao") = RS("DataHoraRecepcao").ToString.Trim
                row("NomeArquivo") = RS("NomeArquivo").ToString.Trim
                row("SeqRecepcao") = RS("SeqRecepcao").ToString.Trim
                row("QtdeRegistros") = RS("QtdeRegistros").ToString.Trim
                row("ProtocoloSefaz") = RS("ProtocoloSefaz").ToString.Trim
                row("DataHoraProcessamentoSefaz") = RS("DataHoraProcessamentoSefaz").ToString.Trim
                row("QtdeCupomProcesadoSefaz") = RS("QtdeCupomProcesadoSefaz").ToString.Trim
                row("UltimaMensagemSefaz") = RS("UltimaMensagemSefaz").ToString.Trim
                row("NroFabricacao") = RS("NroFabricacao").ToString.Trim
                row("VisaoSit") = RS("VisaoSit").ToString.Trim
                row("VisaoSitSPED") = RS("VisaoSitSPED").ToString.Trim
                ' A null accounting timestamp becomes an empty cell rather than a formatted value.
                If IsDBNull(RS("DataHoraContabil")) Then
                    row("DataHoraContabil") = ""
                Else
                    row("DataHoraContabil") = Format(RS("DataHoraContabil"), "dd/MM/yyyy HH:mm")
                End If

                dataTable.Rows.Add(row)

            Loop
            RS.Close()
            cmd.Parameters.Clear()

            ' Closes DB on the success path; the Finally check covers errors raised while reading.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If


            ' A new DataSet each call: adding a second table named "Tabela" to the kept one throws.
            DataSet = New DataSet
            DataSet.Tables.Add(dataTable)
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"
        Catch SqlEx As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & SqlEx.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch excp As Exception
            MsgBox(excp.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try



    End Sub
    Public Sub RelTotalizacaoCupons(ByVal NomeCaixaEntrada As String, ByVal SomenteProblemas As Boolean, ByVal ComGrandTotal As String, cmbNroFabricacao As ToolStripComboBox, TSPED As String, ArquivoTotalizacaoPDF As String)
        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Each parameter is added right after its placeholder is appended, which keeps markers
            ' and values in the same order.
            cmd.Parameters.Clear()
            SQL = "exec PrRFDFaturamentoECF "
            SQL += " @Funcao = ?,"
            cmd.Parameters.AddWithValue("?", "F")
            SQL += " @Identificacao = ?,"
            cmd.Parameters.AddWithValue("?", Identificacao)
            SQL += " @DataInicio = ?,"
            cmd.Parameters.AddWithValue("?", Format(CDate(DataDe), "yyyy/MM/dd"))
            SQL += " @DataFinal = ?,"
            cmd.Parameters.AddWithValue("?", Format(CDate(DataAte), "yyyy/MM/dd"))
            ' No trailing comma here, because the @SomenteProblema clause that always follows
            ' starts with its own comma.
            SQL += " @ComGrandTotal = ?"
            cmd.Parameters.AddWithValue("?", ComGrandTotal)

            If SomenteProblemas = True Then
                SQL += " ,@SomenteProblema = ?"
                cmd.Parameters.AddWithValue("?", "S")
            Else
                SQL += " ,@SomenteProblema = ?"
                cmd.Parameters.AddWithValue("?", "N")
            End If

            If Not cmbNroFabricacao Is Nothing Then
                If Not cmbNroFabricacao.Text = "<todos números>" Then
                    SQL += " ,@NroFabricacao = ?"
                    cmd.Parameters.AddWithValue("?", cmbNroFabricacao.Text)
                End If
            End If

            ' A CommandTimeout of 0 makes the command wait without limit.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            Dim ds As New DataSet
            Dim da As New OleDb.OleDbDataAdapter
            da.SelectCommand = cmd
            ' Fill runs on the already open connection and leaves it open, so DB is closed
            ' explicitly below.
            da.Fill(ds, "Tabela")


            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            ' The second query runs only when ConnectionStringSPED is non-blank. It reuses DB and
            ' cmd, so the parameter list is cleared before new markers are added.
            If ConnectionStringSPED.Trim.Length <> 0 Then

                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If

                SQL = "select DT_DOC = C405_DT_DOC, ECF_FAB,"
                ' LIQUIDO and CANCELADO sum item values per day and ECF. Only items with
                ' C460_COD_SIT '00' count toward LIQUIDO and only '02' toward CANCELADO; null item
                ' values count as zero.
                SQL += "LIQUIDO = sum( case when C460_COD_SIT = '00' then isnull(C470_VL_ITEM, 0) else 0 end),"
                SQL += "CANCELADO = sum( case when C460_COD_SIT = '02' then isnull(C470_VL_ITEM, 0) else 0 end) "
                cmd.Parameters.Clear()
                SQL += " from buffer_c400 (nolock)"
                ' Ano and Mes both come from DataDe, so only the start date's month is read even
                ' when DataAte falls in a later month.
                SQL += " WHERE Ano = ?"
                cmd.Parameters.AddWithValue("?", Format(CDate(DataDe), "yyyy"))
                SQL += " and Mes = ?"
                cmd.Parameters.AddWithValue("?", Format(CDate(DataDe), "MM"))
                SQL += " and CaixaEntrada = ?"
                cmd.Parameters.AddWithValue("?", Identificacao)
                SQL += " and COD_MOD = '2D'"
                SQL += " and C405_DT_DOC >= ?"
                cmd.Parameters.AddWithValue("?", Format(CDate(DataDe), "yyyy/MM/dd"))
                SQL += " and C405_DT_DOC <= ?"
                cmd.Parameters.AddWithValue("?", Format(CDate(DataAte), "yyyy/MM/dd"))
                If Not cmbNroFabricacao Is Nothing Then
                    If Not cmbNroFabricacao.Text = "<todos números>" Then
                        SQL += " and ECF_FAB = ?"
                        cmd.Parameters.AddWithValue("?", cmbNroFabricacao.Text)
                    End If
                End If
                SQL += " group by C405_DT_DOC, ECF_FAB"
                SQL += " order by C405_DT_DOC, ECF_FAB"
                cmd.CommandTimeout = 0
                cmd.CommandText = SQL
                Dim ds2 As New DataSet
                Dim da2 As New OleDb.OleDbDataAdapter
                da2.SelectCommand = cmd
                da2.Fill(ds2, "Tabela2")

                Dim x, y As Integer
                ' Pairs each procedure row with the SPED total that has the same day, compared as
                ' "yyyy/MM/dd" text, and the same trimmed manufacturing number. The pair's totals
                ' are written into C470_LIQUIDO and C470_CANCELADO, which must already exist in
                ' the procedure's result or the assignment throws.
                For x = 0 To ds.Tables("Tabela").Rows.Count - 1
                    For y = 0 To ds2.Tables("Tabela2").Rows.Count - 1

                        If Format(ds2.Tables("Tabela2").Rows(y).Item("DT_DOC"), "yyyy/MM/dd") = Format(ds.Tables("Tabela").Rows(x).Item("DataMovimento"), "yyyy/MM/dd") Then
                            If ds2.Tables("Tabela2").Rows(y).Item("ECF_FAB").ToString.Trim = ds.Tables("Tabela").Rows(x).Item("NroFabricacao").ToString.Trim Then
                                ds.Tables("Tabela").Rows(x).Item("C470_LIQUIDO") = ds2.Tables("Tabela2").Rows(y).Item("LIQUIDO")
                                ds.Tables("Tabela").Rows(x).Item("C470_CANCELADO") = ds2.Tables("Tabela2").Rows(y).Item("CANCELADO")
                                ' Removing a matched SPED row keeps it from being assigned to a
                                ' second row. Exit For stops the inner loop before the shifted
                                ' indexes are read. Rows left unmatched keep whatever the
                                ' procedure returned in those columns.
                                ds2.Tables("Tabela2").Rows.RemoveAt(y)
                                Exit For

                            End If
                        End If
                    Next
                Next

            End If

            Dim Relatorio As New ZALSALIX_Relatorios.ZALSALIX_relatorioDataTable
            Dim r As ZALSALIX_Relatorios.ZALSALIX_relatorioRow
            Relatorio.Namespace = "Relatorio"
            Dim z As Integer
            For z = 0 To ds.Tables("Tabela").Rows.Count - 1

                r = CType(Relatorio.NewRow, ZALSALIX_Relatorios.ZALSALIX_relatorioRow)
                r.Identificacao = Identificacao
                r.Nome = NomeCaixaEntrada
                r.DataMovimento = ds.Tables("Tabela").Rows(z).Item("DataMovimento")
                r.NroFabricacao = ds.Tables("Tabela").Rows(z).Item("NroFabricacao")
                r.SeqRecepcao = ds.Tables("Tabela").Rows(z).Item("SeqRecepcao")
                r.qtde = ds.Tables("Tabela").Rows(z).Item("E12_Qtde")
                r.valor = ds.Tables("Tabela").Rows(z).Item("E14_BRUTO")
                r.valor2 = ds.Tables("Tabela").Rows(z).Item("E14_CANCELADO")
                r.valor3 = ds.Tables("Tabela").Rows(z).Item("E14_LIQUIDO")
                r.valor4 = ds.Tables("Tabela").Rows(z).Item("E15_LIQUIDO")
                r.valor5 = ds.Tables("Tabela").Rows(z).Item("E15_CANCELADO")
                r.valor6 = ds.Tables("Tabela").Rows(z).Item("DIFERENCA")
                r.valor7 = ds.Tables("Tabela").Rows(z).Item("E12_VendaBrutaNaECF")
                r.valor8 = ds.Tables("Tabela").Rows(z).Item("C470_LIQUIDO")
                r.valor9 = ds.Tables("Tabela").Rows(z).Item("C470_CANCELADO")

                If ComGrandTotal = "S" Then
                    ' GRANDTOTAL is read as text and divided by 100, so "123456" gives 1234.56.
                    ' Blank text, or text with no leading digits, makes Val return 0.
                    r.ComGrandTotal = Val(ds.Tables("Tabela").Rows(z).Item("GRANDTOTAL").ToString.Trim) / 100
                    r.CRZ = ds.Tables("Tabela").Rows(z).Item("CRZ").ToString.Trim
                End If
                Relatorio.Rows.Add(r)
            Next


            Dim dt As New DataTable("Tabela")
            dt = Relatorio


            Dim rr As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptSF09 As New rptCen03
            Dim rptSF09_comValor As New rptCen03_ComGrandTotal

            ' Only "N" selects the plain layout and any other value picks the grand-total layout,
            ' whereas GRANDTOTAL and CRZ above are filled only for "S".
            If ComGrandTotal = "N" Then
                rr = rptSF09
            Else
                rr = rptSF09_comValor
            End If
            rr.SetDataSource(dt)
            Dim frm As New TorreNo.rptViewer()
            frm.rptDocument = rr
            ' A blank ArquivoTotalizacaoPDF shows the report in a modal viewer. Otherwise the
            ' report is written straight to that path as PDF and no viewer opens.
            If ArquivoTotalizacaoPDF.Trim.Length = 0 Then
                frm.ShowDialog()
            Else
                rr.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ArquivoTotalizacaoPDF)
            End If

        Catch SqlEx As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & SqlEx.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch excp As Exception
            MsgBox(excp.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Clearing here leaves the shared command without stale parameters even when an error
            ' stopped the method partway.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Saves one record through PrRFDSalvarE12, or through PrRFDSalvarE13 when Tipo is "E13", in
    ''' which case it also writes an audit entry in the same transaction. Key values come from the
    ''' class members Identificacao, Modelo, NroFabricacao, DataMovimento, DataMovimentoAte and
    ''' SeqRecepcao. WorkStation and Usuario are used only by the audit call.
    ''' </summary>
    Public Sub SalvarE021213(ByVal Registro As String, ByVal Tipo As String, ByVal WorkStation As String, ByVal Usuario As String)
        Dim Ano, Dia, Mes As String
        Dim ErroJustificado As String
        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' A transaction is begun only when none is pending. cmd must be enlisted in it,
            ' because OleDb refuses to run a command that lacks its connection's pending local
            ' transaction.
            If objTran Is Nothing Then
                objTran = DB.BeginTransaction
                cmd.Transaction = objTran
            End If

            ' Any Tipo other than "E13", not only "E12", goes to the E12 procedure.
            If Not Tipo = "E13" Then
                SQL = "exec PrRFDSalvarE12 "
            Else
                SQL = "exec PrRFDSalvarE13 "
            End If
            SQL += "@Identificacao = ?,"
            SQL += "@modelo  = ?,"
            SQL += "@NroFabricacao = ?,"
            SQL += "@DataMovimento  = ?,"
            SQL += "@DataMovimentoAte  = ?,"
            SQL += "@SeqRecepcao = ?,"
            SQL += "@Registro = ?,"
            SQL += "@Tipo = ?"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", Identificacao)
            cmd.Parameters.AddWithValue("?", Modelo)
            cmd.Parameters.AddWithValue("?", NroFabricacao)
            cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimento), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("?", Format(CDate(DataMovimentoAte), "yyyy/MM/dd"))
            ' Val turns SeqRecepcao text into a number, so "7" gives 7 and blank text gives 0.
            cmd.Parameters.AddWithValue("?", Val(SeqRecepcao))
            cmd.Parameters.AddWithValue("?", Registro)
            cmd.Parameters.AddWithValue("?", Tipo)

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()


            ' Year, month and day are sent as zero-padded text such as "03", taken from
            ' DataMovimento rather than from the range filters.
            If Tipo = "E13" Then
                Ano = Format(CDate(DataMovimento), "yyyy")
                Mes = Format(CDate(DataMovimento), "MM")
                Dia = Format(CDate(DataMovimento), "dd")
                ErroJustificado = "12"

                'executar automaticamente a nova tabela auditoria
                SQL = "exec PrRFDAuditoriaECF "
                SQL += " @Estacao = ?,"
                ' @Funcao is fixed in the SQL text and has no "?" marker, so the nine values below
                ' line up with the nine markers.
                SQL += " @Funcao = " & "'J',"
                SQL += " @Ano = ?,"
                SQL += " @Mes = ?,"
                SQL += " @Identificacao = ?,"
                SQL += " @Usuario = ?,"
                SQL += " @Dia = ?,"
                SQL += " @NroFabricacao = ?,"
                SQL += " @SeqRecepcao = ?,"
                SQL += " @ErroJustificado = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", WorkStation)
                cmd.Parameters.AddWithValue("?", Ano)
                cmd.Parameters.AddWithValue("?", Mes)
                cmd.Parameters.AddWithValue("?", Identificacao)
                cmd.Parameters.AddWithValue("?", Usuario)
                cmd.Parameters.AddWithValue("?", Dia)
                cmd.Parameters.AddWithValue("?", NroFabricacao)
                cmd.Parameters.AddWithValue("?", Val(SeqRecepcao))
                cmd.Parameters.AddWithValue("?", ErroJustificado)

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            ' Commit runs only after every call has succeeded, so the save and the audit entry are
            ' stored together or not at all.
            If Not objTran Is Nothing Then
                objTran.Commit()
            End If


        Catch SqlEx As OleDb.OleDbException
            Dim strMsgint As String = SqlEx.Message
            ' Rollback undoes whatever already ran. Wrapping the message in a new Exception means
            ' callers see neither the OleDbException type nor its stack.
            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            Throw New Exception("Aviso do Banco de Dados: " & strMsgint)
        Catch ex As Exception
            Dim strMsgint As String = ex.Message
            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If

            Throw New Exception(strMsgint)

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            cmd.Parameters.Clear()
            ' Clearing objTran after commit or rollback makes the next call begin a fresh
            ' transaction instead of reusing a finished one.
            objTran = Nothing

        End Try

    End Sub

End Class
