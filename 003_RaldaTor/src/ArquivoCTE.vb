''' <summary>
''' Loads fiscal document rows from the database into a Windows Forms DataGridView by building
''' SELECT text from the caller's filters and filling a DataSet through an OleDb data adapter. Both
''' methods share the one connection and command set up in the constructor. Each opens the
''' connection if it is closed, sets the command text, fills a table named "Tabela", binds the grid
''' to that table and closes the connection again in Finally. PopulaGrid lists CT-e rows for one
''' mailbox and shows failures in a message box. PopulaGridCTENFEIntFiscal merges NF-e, CT-e and
''' model 66 rows into one table and rethrows failures to its caller.
''' </summary>
Public Class ArquivoCTE
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by both methods and opened and closed inside each call, so it is only open while a
    ''' query runs.
    ''' </summary>
    Public DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Reused for every query. Its CommandText is overwritten each time, and its Parameters
    ''' collection is cleared around the parameterised NF-e query so no later query inherits
    ''' placeholders.
    ''' </summary>
    Public cmd As New OleDb.OleDbCommand
    Public objTran As OleDb.OleDbTransaction
    ''' <summary>
    ''' Replaced with a new DataSet on each PopulaGrid call, so the grid never shows rows left over
    ''' from an earlier search.
    ''' </summary>
    Private DataSet As New DataSet
    Private dtAdapter As New OleDb.OleDbDataAdapter
    Private RS As OleDb.OleDbDataReader
    ''' <summary>
    ''' Scratch buffer for the statement being built. It is rebuilt from scratch at the start of
    ''' each query.
    ''' </summary>
    Private SQL As String

    ''' <summary>
    ''' Binds the shared command to the shared connection once. Every query therefore runs against
    ''' the connection string from the application settings without opening anything here.
    ''' </summary>
    Public Sub New()
        DB.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Clears the grid's columns, builds one CT-e query for the mailbox given in Identificacao and
    ''' binds the result. Both date bounds are required because they are parsed without an emptiness
    ''' check. An empty or unparsable date raises an error that the generic handler reports in a
    ''' message box, and the grid stays empty.
    ''' </summary>
    Public Sub PopulaGrid(ByRef DataGridView1 As System.Windows.Forms.DataGridView, _
                          ByVal Identificacao As String, _
                          ByVal Status As String, _
                          ByVal TipoMovimento As String, _
                          ByVal ModeloCT As String, _
                          ByVal Ambiente As String, _
                          ByVal DataInicio As String, _
                          ByVal DataFinal As String, _
                          ByVal GridCompleta As Boolean, _
                          ByVal NumeroEspecifico As String, _
                          ByVal FiltroRazaoSocial As String, _
                          ByVal Origem As String)

        Try
            DataGridView1.Columns.Clear()
            ' Opens only when closed, so a connection left open by an earlier call is reused
            ' rather than opened twice.
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT "
            SQL += "e.ChaveAcessoCTE,"
            SQL += "e.SeqRecepcao,"
            SQL += "e.Serie,"
            SQL += "e.Numero,"
            SQL += "e.NumeroCTE,"
            SQL += "e.DataEmissao,"
            SQL += "e.CFOP,"
            SQL += "e.NaturezaOperacao,"
            SQL += "e.FormaPagto,"
            SQL += "e.TipoEmissao,"
            SQL += "e.TipoCTE,"
            SQL += "e.Modal,"
            SQL += "e.TipoServico,"
            SQL += "e.InicioPrestacaoCidade,"
            SQL += "e.InicioPrestacaoUF,"
            SQL += "e.FinalPrestacaoCidade,"
            SQL += "e.FinalPrestacaoUF,"
            SQL += "e.PapelTomador,"
            SQL += "e.CNPJCPFEmitente,"
            SQL += "e.IEEmitente,"
            SQL += "e.RazaoSocialEmitente,"
            SQL += "e.EnderecoEmitente,"
            SQL += "e.NroEmitente,"
            SQL += "e.ComplementoEmitente,"
            SQL += "e.BairroEmitente,"
            SQL += "e.CidadeEmitente,"
            SQL += "e.CEPEmitente,"
            SQL += "e.UFEmitente,"
            SQL += "e.PaisEmitente,"
            SQL += "e.FoneEmitente,"
            SQL += "e.ValorPrestacao,"
            ' Adds the service value a second time under the name ValorTotal, so grids that read a
            ' ValorTotal column work for CT-e rows too.
            SQL += "ValorTotal = e.ValorPrestacao,"
            SQL += "e.CNPJCPFRemetente,"
            SQL += "e.CNPJCPFDestinatario,"
            SQL += "e.RazaoSocialDestinatario,"

            SQL += "e.ValorReceber,"
            SQL += "e.ModeloCT,"
            ' The full grid adds sender, recipient and ICMS detail columns. Without it, only the
            ' summary columns plus the response and SPED columns further down are returned.
            If GridCompleta Then
                SQL += "e.IERemetente,"
                SQL += "e.RazaoSocialRemetente,"
                SQL += "e.EnderecoRemetente,"

                SQL += "e.NroRemetente,"
                SQL += "e.ComplementoRemetente,"
                SQL += "e.BairroRemetente,"
                SQL += "e.CidadeRemetente,"
                SQL += "e.CEPRemetente,"
                SQL += "e.UFRemetente,"
                SQL += "e.PaisRemetente,"
                SQL += "e.FoneRemetente,"

                SQL += "e.IEDestinatario,"

                SQL += "e.SuframaDestinatario,"
                SQL += "e.EnderecoDestinatario,"

                SQL += "e.NroDestinatario,"
                SQL += "e.ComplementoDestinatario,"
                SQL += "e.BairroDestinatario,"
                SQL += "e.CidadeDestinatario,"
                SQL += "e.CEPDestinatario,"
                SQL += "e.UFDestinatario,"
                SQL += "e.PaisDestinatario,"
                SQL += "e.FoneDestinatario,"

                SQL += "e.ValorPrestacao,"
                SQL += "e.CSTICMS,"
                SQL += "e.BaseICMS,"
                SQL += "e.ReducaoBaseICMS,"
                SQL += "e.ICMS,"
                SQL += "e.ValorICMS,"
                SQL += "e.ValorCreditoOutorgado,"
                SQL += "e.pRedBCOutraUF,"
                SQL += "e.vBCOutraUF,"
                SQL += "e.pICMSOutraUF,"
                SQL += "e.vICMSOutraUF,"
                SQL += "e.VersaoCT,"
            End If

            SQL += "e.AmbienteSubmetido,"
            SQL += "e.DataHoraRecibo,"
            SQL += "e.ProtocoloSefaz,"
            SQL += "e.CodigoResposta,"
            SQL += "e.MensagemResposta,"
            SQL += "e.DataHoraGravacao,"
            SQL += "e.Microcomputador,"
            ' Null consult status comes back as 'N', so the grid never shows an empty status cell.
            SQL += "StatusConsultaNFe = isnull(e.StatusConsultaNFe, 'N'), "
            ' Bracketed alias because the column header contains a space and a dot.
            SQL += " [Usuario Valid.] = e.UsuarioConsultaNFe,"
            SQL += "e.DataHoraConsultaNFe,"
            SQL += "e.DataHoraConsultaEventoRobo,"
            SQL += "e.DataEntradaSaidaApuracao,"
            SQL += "e.DataHoraImpSPED,"
            SQL += "e.UsuarioImpSPED,"
            SQL += "e.DataHoraUltimaExclusao"
            SQL += " FROM RFDCTE e with (nolock)"
            ' Every query is limited to one mailbox, taken from Identificacao.
            SQL += " where e.CaixaEntrada = " & Funcoes.aspas(Identificacao)
            ' Origin "C151" filters strictly on emission date. Any other origin uses the apuração
            ' date and falls back to emission when that date is null. Both sides are converted to
            ' date, so the time of day is ignored and both bounds are inclusive.
            If Origem = "C151" Then
                ' CDate parses the text using the current culture, and Format rewrites it as
                ' year/month/day, which the database compares against the converted column.
                SQL += " AND convert(date,e.DataEmissao) >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                SQL += " AND convert(date,e.DataEmissao) <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
            Else
                SQL += " AND isnull(convert(date,e.DataEntradaSaidaApuracao),convert(date,e.DataEmissao)) >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                SQL += " AND isnull(convert(date,e.DataEntradaSaidaApuracao),convert(date,e.DataEmissao)) <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
            End If

            ' A direction of "S" keeps documents whose issuer is the mailbox itself. "E" keeps
            ' documents from any other issuer. Blank or any other value applies no direction
            ' filter.
            If TipoMovimento.Trim.Length <> 0 Then
                If TipoMovimento = "S" Then 'Emitidas
                    SQL += " and e.CaixaEntrada = e.CNPJCPFEmitente"
                ElseIf TipoMovimento = "E" Then 'Recebidas
                    SQL += " and e.CaixaEntrada <> e.CNPJCPFEmitente"
                End If
            End If

            SQL += " and e.ModeloCT = " & Funcoes.aspas(ModeloCT)

            ' The value "<" means all response codes. Any other value must match CodigoResposta
            ' exactly.
            If Status <> "<" Then
                SQL += " AND e.CodigoResposta = " & Funcoes.aspas(Status)

            End If

            ' Accepts a comma-separated list. For example, "10, 12" splits into "10" and " 12",
            ' each is trimmed and passed through Funcoes.aspas with a comma after it, Mid then
            ' drops the final comma, and the closing bracket completes the IN list. Empty entries
            ' such as in "10,,12" still become list items.
            If NumeroEspecifico.Trim.Length <> 0 Then
                SQL += " and e.NumeroCTE  IN ("
                For i As Integer = 0 To NumeroEspecifico.Split(",").Length - 1
                    SQL += Funcoes.aspas(NumeroEspecifico.Split(",")(i).Trim) & ","
                Next
                SQL = Mid(SQL, 1, SQL.Length - 1)

                SQL += ")"
            End If

            If FiltroRazaoSocial.Trim.Length <> 0 Then
                ' Quotes are doubled and * becomes the SQL wildcard, so "TRANS*" turns into like
                ' 'TRANS%'. Without a *, the name must match exactly.
                SQL += " and e.RazaoSocialEmitente like '" + FiltroRazaoSocial.Replace("'", "''").Replace("*", "%") + "'"
            End If


            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' A new DataSet prevents Fill from appending to rows from the previous search.
            Me.DataSet = New DataSet
            dtAdapter.Fill(DataSet, "Tabela")
            ' DataMember must name the filled table because the grid is bound to the whole
            ' DataSet.
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"
            ' Closed here and again in Finally. The state check keeps the second close from doing
            ' anything after a successful run.
            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDb.OleDbException
            ' Errors are shown to the user and not rethrown, so callers cannot tell an empty
            ' result from a failed query.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills one "Tabela" table from three queries in turn: NF-e joined to TORROREXNota1, CT-e
    ''' models 57/67, and model 66. Fill matches columns by name, so the later queries alias their
    ''' columns to the NF-e names. A new name would add an extra column instead. Errors are rethrown
    ''' with a prefixed message.
    ''' </summary>
    Public Sub PopulaGridCTENFEIntFiscal(ByRef DataGridView1 As System.Windows.Forms.DataGridView, _
                                         ByRef Competencia As System.Windows.Forms.DateTimePicker, _
                                         ByVal Ambiente As String, _
                                         ByVal Status As String,
                                         ByVal StatusCTE As String,
                                         ByVal SerieEspecifico As String, _
                                         ByVal NumeroEspecifico As String, _
                                         ByVal MySettingsNotaFiscalSQL As String, _
                                         ByVal MySettingsCaixaEntradaCorrente As String, _
                                         ByVal DataInicio As String, _
                                         ByVal DataFinal As String, _
                                         ByVal TipoMovimento As String, _
                                         ByVal BAK As String,
                                         ByVal ChamadoTela08IntegracaoFiscal As Boolean, _
                                         ByVal FiltroRazaoSocial As String, _
                                         ByVal FiltrarXMLAindaNãoIntegrados As Boolean, ByVal PegaManifestacao As String, ByVal TipoData As String)

        Try
            ' Unbinding before clearing rows and columns is required, because a bound grid does
            ' not allow Rows.Clear.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()
            ' Removes parameters left on the shared command so that the placeholders added below
            ' line up only with this query.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' A null document model is shown as '55'.
            SQL = "select Modelo = isnull(ModeloDocumento, '55'),"
            SQL += "e.Serie,"
            SQL += "e.Numero,"
            SQL += "e.DataEmissao,"
            SQL += "e.CnpjCpf,"
            SQL += "e.RazaoSocial,"
            SQL += "e.ValorTotal,"
            ' Statuses 8 and 9 do not join TORROREXNota1 (alias n), so every column normally read
            ' from n is replaced by a constant or a typed null. This keeps the same column names
            ' and types in both cases.
            If Status <> "8" And Status <> "9" Then
                SQL += "n.CFOP,"
            Else
                SQL += "CFOP = '',"
            End If
            SQL += "e.NumeroNFE"
            SQL += ",e.ChaveAcessoNFE"
            SQL += ",e.SeqRecepcao"
            ' A setting of "S" selects the case expression and nolock hints. Any other setting
            ' uses iif and no table hints.
            If MySettingsNotaFiscalSQL = "S" Then
                ' Submitted environments '1' and '3' display as 'Produção', and everything else as
                ' 'Homologação'.
                SQL += ",AmbienteSubmetido = case when e.AmbienteSubmetido in ('1','3') then 'Produção' else 'Homologação' end"
            Else
                SQL += ", iif(e.AmbienteSubmetido in ('1','3'), 'Produção', 'Homologação') AS AmbienteSubmetido"
            End If

            SQL += ",e.DataHoraEnvio"
            SQL += ",e.DataHoraConsultaNFe"
            SQL += ",e.StatusConsultaNFe"
            SQL += ",e.CodigoResposta"
            SQL += ",e.MensagemResposta"
            SQL += ",e.DataHoraRecibo"
            SQL += ",e.ProtocoloSefaz"
            If Status <> "8" And Status <> "9" Then
                SQL += ",n.CNPJCPFEmitente, e.RazaoSocialEmitente"
                SQL += ",n.DataEntradaSaidaApuracao"
                SQL += ",n.DataHoraImpSPED"
                SQL += ",n.TudoCertoParaSPED"
                SQL += ",n.UsuarioImpSPED"
            Else
                SQL += ",e.CNPJCPFEmitente, e.RazaoSocialEmitente"
                ' Converting null to a type gives the column a definite type even though every
                ' value is null. The later fills then add rows into columns of that type.
                SQL += ",DataEntradaSaidaApuracao = convert(datetime, null)"
                SQL += ",DataHoraImpSPED = convert(datetime, null)"
                SQL += ",TudoCertoParaSPED = convert(varchar, null)"
                SQL += ",UsuarioImpSPED = convert(varchar, null)"
            End If
            If MySettingsNotaFiscalSQL = "S" Then
                SQL += " from RFDNFE e with (nolock)"
            Else
                SQL += " from RFDNFE e"

            End If
            'Se for otômatico, desconsidera TORROREXNota
            If Status <> "8" And Status <> "9" Then
                If MySettingsNotaFiscalSQL = "S" Then
                    SQL += ", TORROREXNota1 n with (nolock)"
                Else
                    SQL += ", TORROREXNota1 n"
                End If
            End If


            SQL += " where e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            If Status <> "8" And Status <> "9" Then
                SQL += " and  e.Serie = n.Serie"
                SQL += " and e.Numero = n.Numero"
            End If
            If MySettingsNotaFiscalSQL = "S" Then
                If Status <> "8" And Status <> "9" Then
                    SQL += " and e.CaixaEntrada = n.CaixaEntrada"
                    SQL += " and e.CNPJCPFEmitente = n.CNPJCPFEmitente"
                End If
                ' Outside BAK mode, received documents are also limited to those whose issuer is
                ' the current mailbox. This only happens with the "S" setting.
                If BAK <> "S" And TipoMovimento = "E" Then
                    SQL += " and e.CNPJCPFEmitente = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                End If
            End If

            ' For these statuses, rows must also match TORROREXNota1 on access key and NF-e
            ' number, not only on series and number.
            If Status = "3" Or _
               Status = "4" Or _
               Status = "7" Or _
               Status = "W" Or _
               Status = "X" Or _
               Status = "C" Or _
               Status = "E" Then
                SQL += " and e.ChaveAcessoNFE = n.ChaveAcessoNFE"
                SQL += " and e.NumeroNFE = n.NumeroNFE"
            End If

            ' Statuses 8 and 9 skip this because n is not in the query. Status G skips it as well,
            ' and "S" and "E" then read the output and input flags on n.
            If TipoMovimento.Trim.Length <> 0 And Status <> "8" And Status <> "9" And Status <> "G" Then
                If TipoMovimento = "S" Then 'Emitidas
                    SQL += " and n.TipoSaida = 'X'"
                ElseIf TipoMovimento = "E" Then 'Recebidas
                    SQL += " and n.TipoEntrada = 'X'"
                End If


            End If

            If SerieEspecifico.Trim.Length <> 0 Or NumeroEspecifico.Trim.Length <> 0 Then

                If SerieEspecifico.Trim.Length <> 0 Then
                    SQL += " and e.Serie     = " & Funcoes.aspas(SerieEspecifico.Trim)
                End If
                If NumeroEspecifico.Trim.Length <> 0 Then
                    ' Val keeps the leading numeric part and returns 0 for text with none. For
                    ' example, "123A" filters Numero = 123 and "A" filters Numero = 0.
                    SQL += " and e.Numero  = " & Val(NumeroEspecifico.Trim)
                End If

                ' A series without a number also limits rows to the mailbox's own issued
                ' documents.
                If SerieEspecifico.Trim.Length <> 0 And NumeroEspecifico.Trim.Length = 0 Then
                    SQL += " and e.CNPJCPFEmitente = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                End If


            End If

            ' "S" filters on the recipient name and "E" on the issuer name. Any other direction
            ' ignores this filter.
            If FiltroRazaoSocial.Trim.Length <> 0 Then
                If TipoMovimento = "S" Then
                    SQL += " and e.RazaoSocial like '" + FiltroRazaoSocial.Replace("'", "''").Replace("*", "%") + "'"
                ElseIf TipoMovimento = "E" Then
                    SQL += " and e.RazaoSocialEmitente like '" + FiltroRazaoSocial.Replace("'", "''").Replace("*", "%") + "'"
                End If
            End If

            If DataInicio.Trim.Length <> 0 Or DataFinal.Trim.Length <> 0 Then
                ' Outside screen 08, or for status G, dates go through Funcoes.SQLDate. Otherwise
                ' TipoData "E" (and statuses 8 and 9, which have no n) uses the emission date, and any
                ' other value uses the apuração date, falling back to emission.
                If ChamadoTela08IntegracaoFiscal = False Or Status = "G" Then
                    ' Funcoes.SQLDate receives the database setting and the type "date", so it
                    ' formats the bound for the syntax that setting selects.
                    SQL += " and e.DataEmissao >= " + Funcoes.SQLDate(DataInicio, MySettingsNotaFiscalSQL, "date")
                    SQL += " and e.DataEmissao <= " + Funcoes.SQLDate(DataFinal, MySettingsNotaFiscalSQL, "date")
                Else
                    If TipoData = "E" Or Status = "8" Or Status = "9" Then
                        SQL += " and e.DataEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                        SQL += " and e.DataEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
                    Else
                        SQL += " and isnull(n.DataEntradaSaidaApuracao, e.DataEmissao) >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                        SQL += " and isnull(n.DataEntradaSaidaApuracao, e.DataEmissao) <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
                    End If
                End If
            End If

            ' Status G adds no status condition, so every event row for the mailbox passes.
            ' Otherwise W, X, C and E match their own letter, a direction of "<" matches statuses
            ' 4 and 7, and any other status must match exactly. For example, Status "2" with
            ' direction "S" adds e.Status = "2".
            If Status <> "G" Then
                If TipoMovimento = "<" Or _
                   Status = "W" Or _
                   Status = "X" Or _
                   Status = "C" Or _
                   Status = "E" Then
                    If Status = "W" Then
                        SQL += " and e.Status = 'W'"
                    ElseIf Status = "X" Then
                        SQL += " and e.Status = 'X'"
                    ElseIf Status = "C" Then
                        SQL += " and e.Status = 'C'"
                    ElseIf Status = "E" Then
                        SQL += " and e.Status = 'E'"
                    Else
                        SQL += " and e.Status in ('4', '7')"
                    End If
                Else
                    SQL += " and e.Status = " & Funcoes.aspas(Status)
                End If
                If MySettingsNotaFiscalSQL = "S" Then
                    If ChamadoTela08IntegracaoFiscal Then
                        ' The not-yet-posted filter needs all three conditions: the "S" setting, a
                        ' call from screen 08 and the flag. It keeps rows whose DataHoraContabil
                        ' is still null.
                        If FiltrarXMLAindaNãoIntegrados Then
                            SQL += " and e.DataHoraContabil is null"

                        End If
                    End If
                End If
            End If

            ' An empty list skips the event check. Otherwise it applies only to the listed
            ' statuses, and 8, 9 and G are then excluded because the subquery refers to n.
            If PegaManifestacao.Length <> 0 Then
                If Status = "2" Or _
                       Status = "3" Or _
                       Status = "4" Or _
                       Status = "5" Or _
                       Status = "7" Or _
                       Status = "8" Or _
                       Status = "9" Or _
                       Status = "W" Or _
                       Status = "X" Or _
                       Status = "C" Or _
                       Status = "E" Or _
                       Status = "G" Then

                    If Status <> "8" And Status <> "9" And Status <> "G" Then 'G=Importar Eventos
                        SQL += " and exists (SELECT * "
                        SQL += " FROM RFDNFEEVE v WITH (NOLOCK) WHERE v.CaixaEntrada=n.CaixaEntrada "
                        SQL += " and v.ChaveAcessoNFE=n.ChaveAcessoNFE and v.CaixaEntrada=e.CaixaEntrada "
                        ' Split always returns at least one element, so the marker array is never
                        ' empty. For example, "'A', 'B'" yields A and B after trimming spaces and
                        ' then quotes, and the IN list becomes ?,?.
                        Dim Eventos() As String = PegaManifestacao.Split(","c)
                        Dim Marcadores(Eventos.Length - 1) As String
                        For i As Integer = 0 To Eventos.Length - 1
                            Marcadores(i) = "?"
                            ' OleDb binds ? placeholders by position, not by name. The parameters
                            ' must be added in the same order as the markers, and the names only
                            ' need to be distinct.
                            cmd.Parameters.AddWithValue("@TpEvento" & i, Eventos(i).Trim.Trim("'"c))
                        Next
                        SQL += " and v.ChaveAcessoNFE=e.ChaveAcessoNFE and v.TpEvento IN(" + String.Join(",", Marcadores) + "))"

                    End If
                End If
            End If

            ' Sorting applies only to the NF-e rows. The CT-e and model 66 rows are appended after
            ' them in the order those queries return.
            SQL += " order by e.numeroNFE"


            cmd.CommandText = SQL

            ' These locals hide the class fields of the same names, so this method neither reads
            ' nor replaces the DataSet that PopulaGrid keeps.
            Dim DataSet As New DataSet
            Dim dtAdapter As New OleDb.OleDbDataAdapter 'Carrego as informações do Banco de Dados, para a memória do DataSet
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")
            ' Cleared before the CT-e query, which has no placeholders. Leftover event parameters
            ' would not match its text.
            cmd.Parameters.Clear()


            ' Each alias renames a CT-e column to its NF-e counterpart so that Fill puts the value
            ' into the existing column. For example, NumeroCTE lands in NumeroNFE and
            ' ValorPrestacao lands in ValorTotal.
            SQL = "SELECT Modelo = ModeloCT,"
            SQL += "e.Serie,"
            SQL += "e.Numero,"
            SQL += "e.DataEmissao,"
            SQL += "CnpjCpf = e.CNPJCPFEmitente,"
            SQL += "RazaoSocial = e.RazaoSocialEmitente,"
            SQL += "ValorTotal = e.ValorPrestacao,"
            SQL += "e.CFOP,"
            SQL += "NumeroNFE = e.NumeroCTE,"
            SQL += "ChaveAcessoNFE = e.ChaveAcessoCTE,"
            SQL += "e.SeqRecepcao,"
            SQL += "e.AmbienteSubmetido,"
            SQL += "DataHoraEnvio = e.DataHoraGravacao,"
            SQL += "e.StatusConsultaNFE,"
            SQL += "e.DataHoraConsultaNFe,"
            SQL += "e.CodigoResposta,"
            ' Response 100 displays 'Processadas pela SEFAZ' and 101 displays 'Canceladas'. Any
            ' other code leaves the message null.
            SQL += "MensagemResposta = case when e.CodigoResposta = '100' then 'Processadas pela SEFAZ' when e.CodigoResposta = '101' then 'Canceladas' end,"
            SQL += "e.DataHoraRecibo,"
            SQL += "e.ProtocoloSefaz,"
            SQL += "e.CNPJCPFEmitente,"
            SQL += "e.RazaoSocialEmitente,"
            SQL += "e.DataEntradaSaidaApuracao,"
            SQL += "e.DataHoraImpSPED,"
            SQL += "e.UsuarioImpSPED,"
            ' Every CT-e row is marked ready for SPED.
            SQL += "TudoCertoParaSPED = 'S',"
            SQL += "e.DataHoraUltimaExclusao"
            SQL += " FROM RFDCTE e with (nolock)"
            SQL += " left join [branco].[lanrobex].dbo.TORROREXUsuariosAdmin u2 with (NOLOCK) on (u2.cpf=e.UsuarioConsultaNFe) and len(rtrim(u2.cpf))>0"


            SQL += " where e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)

            ' Unlike the NF-e query, each date bound is applied only when given. The apuração date
            ' falls back to the emission date, and both are compared without time of day.
            If DataInicio.Trim.Length <> 0 Then
                SQL += " AND isnull(convert(DATE, e.DataEntradaSaidaApuracao),convert(DATE, e.DataEmissao)) >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
            End If
            If DataFinal.Trim.Length <> 0 Then
                SQL += " AND isnull(convert(DATE, e.DataEntradaSaidaApuracao),convert(DATE, e.DataEmissao)) <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
            End If
            If TipoMovimento.Trim.Length <> 0 Then
                If TipoMovimento = "S" Then 'Emitidas
                    SQL += " and e.CaixaEntrada = e.CNPJCPFEmitente"
                ElseIf TipoMovimento = "E" Then 'Recebidas
                    SQL += " and e.CaixaEntrada <> e.CNPJCPFEmitente"
                End If
            End If

            ' Only models 57 and 67 are read here. Model 66 comes from its own table in the third
            ' query.
            SQL += " and e.ModeloCT in ('57', '67')"
            ' Whether to filter is decided by Status, but the value compared against
            ' CodigoResposta is StatusCTE.
            If Status <> "<" Then
                SQL += " AND e.CodigoResposta = " & Funcoes.aspas(StatusCTE)

            End If

            If NumeroEspecifico.Trim.Length <> 0 Then
                ' Val turns the text into a number, so a list such as "10,12" keeps only its
                ' leading digits.
                SQL += " and e.NumeroCTE  = " & Val(NumeroEspecifico.Trim)
            End If

            If FiltroRazaoSocial.Trim.Length <> 0 Then
                SQL += " and e.RazaoSocialEmitente like '" + FiltroRazaoSocial.Replace("'", "''").Replace("*", "%") + "'"
            End If

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' The same adapter and table name make Fill append these rows to "Tabela" rather than
            ' create a second table.
            dtAdapter.Fill(DataSet, "Tabela")


            ' Columns that RFDNF3e lacks are filled with constants such as sequence 1, 'Produção',
            ' status 'V' and empty strings. This lets the rows fit the NF-e shape, and every row
            ' is reported as model 66.
            SQL = "SELECT Modelo = '66',"
            SQL += "e.Serie,"
            SQL += "Numero = NumeroNF3e,"
            SQL += "DataEmissao = DataHoraEmissao,"
            SQL += "CnpjCpf = e.CNPJCPFDestinatario,"
            SQL += "RazaoSocial = e.RazaoSocialDestinatario,"
            SQL += "ValorTotal,"
            SQL += "CFOP ='',"
            SQL += "NumeroNFE = e.NumeroNF3e,"
            SQL += "ChaveAcessoNFE = e.ChaveAcessoNF3e,"

            SQL += "SeqRecepcao = 1,"
            SQL += "AmbienteSubmetido = 'Produção',"
            SQL += "DataHoraEnvio = e.DataHoraGravacao,"
            SQL += "StatusConsultaNFE= 'V',"
            SQL += "DataHoraConsultaNFe = DataHoraEmissao,"
            SQL += "CodigoResposta= '',"
            SQL += "MensagemResposta = '',"
            SQL += "DataHoraRecibo=  DataHoraEmissao,"
            SQL += "ProtocoloSefaz= '',"
            SQL += "CNPJCPFEmitente = e.CNPJCPFEmitente,"
            SQL += "RazaoSocialEmitente,"
            SQL += "DataEntradaSaidaApuracao = DataHoraEmissao,"

            SQL += "e.DataHoraImpSPED,"
            SQL += "e.UsuarioImpSPED,"
            SQL += "TudoCertoParaSPED = 'S',"
            SQL += "DataHoraUltimaExclusao= NULL"


            SQL += " FROM RFDNF3e e with (nolock)"


            SQL += " where e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            If DataInicio.Trim.Length <> 0 Then
                ' The lower bound compares the full timestamp to a midnight date, so any time on
                ' the start day passes. The upper bound is converted to a date first, so any time
                ' on the final day also passes.
                SQL += " AND e.DataHoraEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
            End If
            If DataFinal.Trim.Length <> 0 Then
                SQL += " AND convert(DATE, e.DataHoraEmissao) <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
            End If

            If TipoMovimento.Trim.Length <> 0 Then
                If TipoMovimento = "S" Then 'Emitidas
                    SQL += " and e.CaixaEntrada = e.CNPJCPFEmitente"
                ElseIf TipoMovimento = "E" Then 'Recebidas
                    SQL += " and e.CaixaEntrada <> e.CNPJCPFEmitente"
                End If
            End If

            ' This status selection repeats the NF-e rules without the G exception. For example,
            ' Status "G" with direction "E" adds e.Status = 'G'.
            If TipoMovimento = "<" Or _
                   Status = "W" Or _
                   Status = "X" Or _
                   Status = "C" Or _
                   Status = "E" Then
                If Status = "W" Then
                    SQL += " and e.Status = 'W'"
                ElseIf Status = "X" Then
                    SQL += " and e.Status = 'X'"
                ElseIf Status = "C" Then
                    SQL += " and e.Status = 'C'"
                ElseIf Status = "E" Then
                    SQL += " and e.Status = 'E'"
                Else
                    SQL += " and e.Status in ('4', '7')"
                End If
            Else
                SQL += " and e.Status = " & Funcoes.aspas(Status)
            End If
            If NumeroEspecifico.Trim.Length <> 0 Then
                SQL += " and e.NumeroNF3e  = " & Val(NumeroEspecifico.Trim)
            End If
            If FiltroRazaoSocial.Trim.Length <> 0 Then
                SQL += " and e.RazaoSocialDestinatario like '" + FiltroRazaoSocial.Replace("'", "''").Replace("*", "%") + "'"
            End If
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")

            ' Bound only after all three fills, so the grid receives the merged table once.
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDb.OleDbException
            ' The error is rethrown as a plain Exception with a prefix. Callers must catch it,
            ' because no message box is shown here.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)

        Finally
            ' Runs on both success and failure, so parameters added in the event loop never carry
            ' over to the next call on the shared command.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

End Class
