Imports System.Data.OleDb

''' <summary>
''' Holds one invoice's header as string fields, and the connection, command and reader shared by
''' all methods. Each database method opens the connection if closed and closes it in its Finally,
''' so calls on one instance must not overlap.
''' </summary>
Public Class ArquivoNF3e
    ''' <summary>
    ''' Helper object whose aspas method wraps each text value placed in the SQL built below: inbox,
    ''' status, series, emitter, access key, dates and product codes. Numeric filters skip it and go
    ''' in through Val instead.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Public, so a caller can see or change the connection between calls. Every query in this
    ''' class runs on it through cmd. The methods open it only when it is closed and close it in
    ''' their Finally blocks.
    ''' </summary>
    Public DB As New OleDbConnection
    ''' <summary>
    ''' A single command shared by every query in the class. Each method overwrites CommandText
    ''' before executing. PopulaDadosGeralNota also hands it to NF3eLida.ARCHIVE_XMLNF3e while the
    ''' connection is still open. Two queries can therefore never be prepared on one instance at the
    ''' same time.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' Kept for the life of the instance and used only by PopulaGridNF3eIntFiscal. That method
    ''' clears it and refills it on every call, so its grid stays bound to this same object.
    ''' </summary>
    Dim DataSet As New Data.DataSet
    ''' <summary>
    ''' Adapter reused by PopulaGridNF3eIntFiscal. Its SelectCommand points at the shared cmd, so it
    ''' runs whatever text that method has just set.
    ''' </summary>
    Dim dtAdapter As New OleDbDataAdapter

    ''' <summary>
    ''' Holds the reader currently open on cmd. An OleDb connection allows only one open reader, so
    ''' each reader kept here is closed before the next query runs on the connection.
    ''' </summary>
    Dim RS As OleDbDataReader

    ''' <summary>
    ''' Text of the query being built. Each method starts it with a plain assignment, so text left
    ''' over from a previous call never leaks into a new query.
    ''' </summary>
    Dim SQL As String

    ''' <summary>
    ''' After PopulaDadosGeralNota matches a row, this holds the invoice XML passed through
    ''' NF3eLida.ARCHIVE_XMLNF3e. It gets an XML declaration in front when it has none. If no row
    ''' matches, it keeps whatever it held before.
    ''' </summary>
    Public ConteudoXML As String = ""

    ''' <summary>
    ''' Not assigned by the code here. PopulaGridNotas and PopulaDadosGeralNota take the inbox as a
    ''' parameter with the same name, which hides this field inside them.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' After a successful load, at most one of TipoEntrada and TipoSaida is True. If the stored
    ''' TipoEntrada marker is "X", TipoSaida stays False even when its own marker is also "X".
    ''' </summary>
    Public TipoEntrada As Boolean = False
    Public TipoSaida As Boolean = False
    ''' <summary>
    ''' Filled from the stored row by PopulaDadosGeralNota. In PopulaGridNotas a parameter with the
    ''' same name hides it, so setting this field has no effect on that search.
    ''' </summary>
    Public Status As String = ""
    ''' <summary>
    ''' Set only from the stored row. The items query and the XML retrieval both use this value, not
    ''' the lookup fields, to find the rest of the invoice.
    ''' </summary>
    Public ChaveAcessoNF3e As String = ""
    ''' <summary>
    ''' Input as well as output. Before PopulaDadosGeralNota it must hold the number to look up,
    ''' which goes through Val, so "15" and "15abc" both search 15. After a match it holds the
    ''' stored number as trimmed text.
    ''' </summary>
    Public NumeroNF3e As String = ""
    Public Serie As String = ""
    ''' <summary>
    ''' Holds only the date part, as dd/MM/yyyy, after a load. The time of emission is not kept.
    ''' </summary>
    Public DataHoraEmissao As String = ""
    Public FinalidadeNF3e As String = ""

    ''' <summary>
    ''' Part of the lookup key for PopulaDadosGeralNota. It is compared exactly as set, and then
    ''' replaced by the stored, trimmed value.
    ''' </summary>
    Public CNPJCPFEmitente As String = ""
    Public RazaoSocialEmitente As String = ""
    Public IEEmitente As String = ""
    Public EnderecoEmitente As String = ""
    Public NroEmitente As String = ""
    Public ComplementoEmitente As String = ""
    Public BairroEmitente As String = ""
    Public CodigoCidadeEmitente As String = ""
    Public CidadeEmitente As String = ""
    Public CEPEmitente As String = ""
    Public UFEmitente As String = ""

    Public CNPJCPFDestinatario As String = ""
    Public RazaoSocialDestinatario As String = ""
    Public idOutrosDestinatario As String = ""
    Public indIEDestDestinatario As String = ""
    Public IEDestinatario As String = ""
    Public IMDestinatario As String = ""
    Public NBDestinatario As String = ""
    Public NomeAdicionalDestinatario As String = ""
    Public EnderecoDestinatario As String = ""
    Public NroDestinatario As String = ""
    Public ComplementoDestinatario As String = ""
    Public BairroDestinatario As String = ""
    Public CodigoCidadeDestinatario As String = ""
    Public CidadeDestinatario As String = ""
    Public CEPDestinatario As String = ""
    Public UFDestinatario As String = ""

    Public IdentificacaoCodigoCliente As String = ""
    Public IdentificacaoAcesso As String = ""
    Public TipoAcessante As String = ""
    Public NomeUC As String = ""
    Public ClasseConsumo As String = ""
    Public SubClasseConsumo As String = ""
    Public TipoFaseLigacao As String = ""
    Public GrupoTensao As String = ""
    Public ModalidadeTarifa As String = ""

    Public CompetenciaFatura As String = ""
    Public NumeroFatura As String = ""
    ''' <summary>
    ''' The three invoice dates below are reduced to dd/MM/yyyy text on load, with no time part.
    ''' </summary>
    Public DataVencimentoFatura As String = ""
    Public DataApresentacaoFatura As String = ""
    Public DataProximaLeituraFatura As String = ""
    Public EnderecoFatura As String = ""
    Public NroEnderecoFatura As String = ""
    Public ComplementoFatura As String = ""
    Public BairroFatura As String = ""
    Public CodigoCidadeFatura As String = ""
    Public CidadeFatura As String = ""
    Public UFFatura As String = ""
    Public CEPFatura As String = ""


    ''' <summary>
    ''' All totals are display text produced with the pattern ###########0.00. They use the current
    ''' culture's decimal sign, so they are not meant to be parsed back with Val, which reads only
    ''' '.'.
    ''' </summary>
    Public TotalProduto As String = ""
    Public TotalBaseICMS As String = ""
    Public TotalICMS As String = ""
    Public TotalICMSDesonerado As String = ""
    Public TotalFCP As String = ""
    Public TotalBaseICMSST As String = ""
    Public TotalICMSST As String = ""
    Public TotalFCPST As String = ""
    Public TotalPIS As String = ""
    Public TotalCOFINS As String = ""
    Public TotalPISEfetivo As String = ""
    Public TotalCOFINSEfetivo As String = ""
    Public TotalPISRetido As String = ""
    Public TotalCOFINSRetido As String = ""
    Public TotalCSLLRetida As String = ""
    Public TotalIRRFRetido As String = ""

    Public ValorTotal As String = ""
    Public ObsFisco As String = ""
    Public ObsContribuinte1 As String = ""
    Public ObsContribuinte2 As String = ""
    Public ObsContribuinte3 As String = ""
    Public ObsContribuinte4 As String = ""
    Public ObsContribuinte5 As String = ""

    Public ChaveAcessoNF3eReferenciada As String = ""
    Public CNPJEmitenteNF6Referenciada As String = ""
    Public SerieNF6Referenciada As String = ""
    Public NumeroNF6Referenciada As String = ""
    Public CompetenciaEmissaoNF6Referenciada As String = ""
    Public CompetenciaApuracaoNF6Referenciada As String = ""
    Public Hash115NF6Referenciada As String = ""
    Public MotivoSubstituicaoNF6Referenciada As String = ""

    ''' <summary>
    ''' The four audit fields below are kept as text. DataHoraGravacao, DataHoraImpSPED and
    ''' DataHoraUltimaExclusaoSPED are set only when their column is not NULL, so an instance reused
    ''' for another invoice can keep values from the earlier one.
    ''' </summary>
    Public DataHoraGravacao As String = ""
    Public DataHoraImpSPED As String = ""
    Public UsuarioImpSPED As String = ""
    Public DataHoraUltimaExclusaoSPED As String = ""

    ''' <summary>
    ''' The connection string comes from settings. The connection is not opened here but by each
    ''' method that queries.
    ''' </summary>
    Public Sub New()
        ' The setting is read once, when the instance is created. A later change to
        ' ConnectionStringDB affects only instances created after it.
        DB.ConnectionString = My.Settings.ConnectionStringDB
        ' Binding the shared command to the shared connection here is what lets every method
        ' simply set CommandText and execute.
        cmd.Connection = DB
    End Sub
    ''' <summary>
    ''' Fills the grid with the invoices of one inbox that match the filters. Blank filter arguments
    ''' add no condition except the inbox and the date range, which are always applied.
    ''' </summary>
    Public Sub PopulaGridNotas(ByRef DataGridView1 As System.Windows.Forms.DataGridView, _
                               ByVal Status As String, _
                               ByVal SerieEspecifico As String, ByVal NumeroEspecifico As String, _
                               ByVal CaixaEntrada As String, _
                               ByVal DataInicio As String, _
                               ByVal DataFinal As String, _
                               ByVal TipoMovimento As String, _
                               Optional ByVal FiltroProduto As String = "")

        Try
            ' Unbinding first lets Rows.Clear and Columns.Clear run, since a bound grid does not
            ' allow its rows to be cleared directly. The grid is also left empty if the query
            ' below fails.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows().Clear()
            ' Removing every column means the grid's columns come only from the new result set.
            ' Columns set up by CriaColunasDataGridItens or an earlier call do not linger.
            DataGridView1.Columns().Clear()

            ' A connection that is already open is reused as it is. The Finally block below still
            ' closes it, even if it was opened somewhere else.
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT "

            SQL += " n.Serie,"
            SQL += " n.NumeroNF3e,"
            SQL += " n.DataHoraEmissao,"
            SQL += " n.ValorTotal,"
            SQL += " n.ChaveAcessoNF3e,"
            SQL += " n.Status,"
            SQL += " n.CNPJCPFDestinatario,"
            SQL += " n.RazaoSocialDestinatario,"
            SQL += " n.UFDestinatario,"

            SQL += " n.CNPJCPFEmitente,"
            SQL += " n.RazaoSocialEmitente,"
            SQL += " n.UFEmitente,"

            SQL += " n.DataHoraGravacao,"
            SQL += " n.DataHoraImpSPED,"
            SQL += " n.UsuarioImpSPED,"
            ' SQL Server alias syntax: the user's name comes back as a column named
            ' IdentificaoUsuarioImpSPED, which is also the header the auto-built grid column gets.
            SQL += " IdentificaoUsuarioImpSPED = u.nome"

            ' with (nolock) reads without waiting on other transactions' locks, so rows from
            ' uncommitted writes can appear in the list.
            SQL += " FROM RFDNF3e n with (nolock) "
            ' The extra condition len(rtrim(u.cpf))>0 stops users with a blank cpf from matching
            ' invoices whose UsuarioImpSPED is blank; without it such an invoice would come back
            ' once per blank-cpf user. The LEFT JOIN keeps invoices that have no matching user,
            ' with IdentificaoUsuarioImpSPED as NULL.
            SQL += " LEFT JOIN Usuario u with (NOLOCK) on (u.cpf = n.UsuarioImpSPED) and len(rtrim(u.cpf))>0 "

            ' The inbox condition is always present, so a blank CaixaEntrada searches only rows
            ' whose inbox equals the value aspas makes of a blank string, not every inbox.
            SQL += " WHERE n.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' A Status of "<" adds no status condition, so every status is listed.
            If Status <> "<" Then SQL += " AND n.Status = " & Funcoes.aspas(Status)

            ' "S" filters on the TipoSaida marker. Any other non-blank value filters on
            ' TipoEntrada, and blank applies neither.
            If TipoMovimento.Trim.Length <> 0 Then
                ' Only the exact text "S" selects the exit marker. Any other non-blank text, "E"
                ' or otherwise, selects the entry marker.
                If TipoMovimento = "S" Then
                    ' Both direction markers are stored as the letter X. A row with a blank or
                    ' NULL marker is left out once a direction is chosen.
                    SQL += " AND n.TipoSaida = 'X'"
                Else
                    SQL += " AND n.TipoEntrada = 'X'"
                End If
            End If

            ' The whole first and last days are included: from 00:00:00 on DataInicio to 23:59:59
            ' on DataFinal. CDate parses with the current culture and throws on text it cannot
            ' read, which surfaces as a "Mensagem do Processamento" exception.
            SQL += " AND n.DataHoraEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd 00:00:00"))
            ' In these custom formats "/" and ":" are replaced by the current culture's date and
            ' time separators. The text sent to the server therefore depends on the machine's
            ' regional settings as well as on the date.
            SQL += " AND n.DataHoraEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd 23:59:59"))

            ' The series and number conditions are added independently, so either one alone
            ' narrows the list.
            If SerieEspecifico.Trim.Length <> 0 Or NumeroEspecifico.Trim.Length <> 0 Then
                If SerieEspecifico.Trim.Length <> 0 Then
                    ' The trimmed series is compared as text, so "1" and "001" are different
                    ' series here.
                    SQL += " AND n.Serie     = " & Funcoes.aspas(SerieEspecifico.Trim)
                End If
                If NumeroEspecifico.Trim.Length <> 0 Then
                    ' NumeroEspecifico may be a comma list. One entry gives an equality test,
                    ' several give an IN list. For example "12, 15,abc" becomes IN (12,15).
                    Dim Numeros() As String = NumeroEspecifico.Trim.Split(",")
                    ' A text with no comma splits into one entry, so this branch handles every
                    ' single-number search.
                    If Numeros.Count = 1 Then
                        ' Val reads the leading number and yields 0 for text with none, so "abc"
                        ' filters on NumeroNF3e = 0 and "12x" on 12.
                        SQL += " AND n.NumeroNF3e  = " & Val(NumeroEspecifico.Trim)
                    Else
                        Dim InclusaoNumero As String = ""
                        ' Each entry is trimmed before Val, so spaces around the commas do not
                        ' matter. For example "12, 15" gives 12 and 15.
                        For nNro As Integer = 0 To Numeros.Count - 1
                            ' Val turns blank and non-numeric entries into 0, and those are
                            ' skipped. If every entry is skipped, no number condition is added at
                            ' all and the search is not narrowed by number.
                            If Val(Numeros(nNro).Trim) <> 0 Then InclusaoNumero += Val(Numeros(nNro).Trim) & ","
                        Next
                        If InclusaoNumero.Trim.Length <> 0 Then
                            ' Drops the trailing comma left by the loop, so "12,15," becomes
                            ' "12,15".
                            InclusaoNumero = Mid(InclusaoNumero, 1, Len(InclusaoNumero) - 1)
                            ' Only numbers produced by Val reach this list, never the raw entries,
                            ' so text typed between the commas does not reach the SQL.
                            SQL += " AND n.NumeroNF3e IN (" & InclusaoNumero & ")"
                        End If
                    End If
                End If

                ' When only a series is given, the search is also limited to invoices whose
                ' emitter is the inbox itself (CNPJCPFEmitente equal to CaixaEntrada). When a
                ' number is given, invoices from other emitters with that series and number still
                ' match.
                If SerieEspecifico.Trim.Length <> 0 And NumeroEspecifico.Trim.Length = 0 Then
                    ' The inbox value is used here as an emitter document number. This branch only
                    ' makes sense when CaixaEntrada holds such a number.
                    SQL += " AND n.CNPJCPFEmitente = " & Funcoes.aspas(CaixaEntrada)
                End If
            End If

            ' EXISTS returns each invoice once, however many of its items match the product
            ' filter. The subquery ties items to the invoice by both CaixaEntrada and
            ' ChaveAcessoNF3e.
            If FiltroProduto.Trim.Length <> 0 Then
                SQL += " AND EXISTS (SELECT 1 FROM RFDNF3eitem i with (nolock)"
                SQL += "   WHERE i.CaixaEntrada = n.CaixaEntrada"
                SQL += "   AND i.ChaveAcessoNF3e = n.ChaveAcessoNF3e"
                If FiltroProduto.Trim.Length <> 0 Then
                    Dim Produtos() As String = FiltroProduto.Trim.Split(",")
                    ' A single product code, with no comma, is compared with an equality test on
                    ' the whole trimmed filter text.
                    If Produtos.Count = 1 Then
                        ' isnull makes a NULL product code compare as an empty string instead of
                        ' never matching.
                        SQL += " AND isnull(i.CodigoProduto, '')  = " & Funcoes.aspas(FiltroProduto.Trim)
                    Else
                        Dim InclusaoProduto As String = ""
                        For nNro As Integer = 0 To Produtos.Count - 1
                            ' Blank entries are skipped and each code is quoted by Funcoes.aspas.
                            ' If all entries are blank, only the EXISTS test on any item remains.
                            If Produtos(nNro).Trim.Length <> 0 Then InclusaoProduto += Funcoes.aspas(Produtos(nNro).Trim) & ","
                        Next
                        If InclusaoProduto.Trim.Length <> 0 Then
                            ' Drops the trailing comma left by the loop, in the same way as the
                            ' number list above.
                            InclusaoProduto = Mid(InclusaoProduto, 1, Len(InclusaoProduto) - 1)
                            SQL += " AND isnull(i.CodigoProduto, '') IN (" & InclusaoProduto & ")"
                        End If
                    End If
                End If
                ' Closes the EXISTS subquery. It is added whether or not a code condition was
                ' appended inside, so the parentheses always balance.
                SQL += ")"
            End If

            ' Rows come back ordered by invoice number only, so equal numbers from different
            ' series or emitters have no set order among them.
            SQL += " ORDER BY n.NumeroNF3e"

            ' The shared command now carries this query. The adapter below reads it through
            ' SelectCommand, which does not change the text.
            cmd.CommandText = SQL

            ' A fresh DataSet on each call keeps rows from the previous search out of the grid.
            Dim ds As DataSet = New DataSet
            ' This method uses a local adapter and DataSet, not the dtAdapter and DataSet fields.
            ' A grid filled by PopulaGridNF3eIntFiscal is therefore not affected.
            Dim da As OleDbDataAdapter = New OleDbDataAdapter
            da.SelectCommand = cmd
            ' Fill runs the query on the already open connection and leaves it open, so the
            ' Finally block below is what closes it.
            da.Fill(ds, "Tabela")
            DataGridView1.DataSource = ds
            ' DataMember picks the "Tabela" table out of the bound DataSet. Without it the grid
            ' would show the DataSet's table list instead of the rows.
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException

            ' Only the message text is carried into the new exception; the original exception is
            ' not attached as InnerException.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Catch ex As Exception

            ' This also catches CDate failures on the date arguments and any grid error raised
            ' while binding. Only the message text survives, with this prefix.
            Throw New Exception("Mensagem do Processamento: " & ex.Message)

        Finally
            ' Runs on success and on failure, so the shared connection is never left open by this
            ' method.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads one invoice into this object's fields, its items into DataSetItens and its XML into
    ''' ConteudoXML. CNPJCPFEmitente, NumeroNF3e and Serie must be set on the instance before the
    ''' call, because together with CaixaEntrada they are the lookup key. They are then overwritten
    ''' with the stored values. If no row matches, every field, DataSetItens and ConteudoXML keep
    ''' their previous contents.
    ''' </summary>
    Public Sub PopulaDadosGeralNota(ByRef DataSetItens As DataSet, ByVal CaixaEntrada As String)
        Try
            ' The connection stays open through the header read, the items read and the XML
            ' retrieval. Only the Finally block closes it.
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT * "
            ' Unlike the other queries in this class, this read has no nolock hint, so it waits
            ' for rows locked by other transactions.
            SQL += " FROM RFDNF3e n"
            SQL += " WHERE n.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)

            ' The lookup uses the emitter, number and series as they stand on the instance when
            ' the call starts. That is why they must be set first.
            SQL += " AND n.CNPJCPFEmitente  = " & Funcoes.aspas(CNPJCPFEmitente)
            ' Val gives 0 for a non-numeric NumeroNF3e, and the search then looks for number 0.
            SQL += " AND n.NumeroNF3e  = " & Val(NumeroNF3e)
            SQL += " AND n.Serie = " & Funcoes.aspas(Serie)

            cmd.CommandText = SQL
            ' Every column of the row is read below by name through RS.Item. A column missing from
            ' RFDNF3e raises an exception, which ends up as a "Mensagem do Processamento" message.
            RS = cmd.ExecuteReader

            ' Only the first matching row is read. Any further rows with the same key are ignored.
            If RS.Read Then

                ChaveAcessoNF3e = RS.Item("ChaveAcessoNF3e").ToString.Trim
                ' The key fields are replaced by the stored values, so after the call NumeroNF3e
                ' holds the stored text, not the Val form of the input.
                NumeroNF3e = RS.Item("NumeroNF3e").ToString.Trim
                Serie = RS.Item("Serie").ToString.Trim
                Status = RS.Item("Status").ToString.Trim
                ' Format keeps only the date, with the culture's date separator in place of "/".
                ' The time of emission is dropped from this field.
                DataHoraEmissao = Format(RS.Item("DataHoraEmissao"), "dd/MM/yyyy")
                FinalidadeNF3e = RS.Item("FinalidadeNF3e").ToString.Trim

                ' TipoSaida is read only when TipoEntrada is not "X". Both flags are cleared first,
                ' so values from an earlier load on the same instance do not carry over.
                TipoEntrada = False
                TipoSaida = False
                ' The marker is trimmed before comparison, so a padded "X " still counts, but a
                ' lowercase "x" does not.
                If RS.Item("TipoEntrada").ToString.Trim = "X" Then
                    TipoEntrada = True
                Else
                    If RS.Item("TipoSaida").ToString.Trim = "X" Then TipoSaida = True
                End If

                ' From here on, text columns are trimmed with ToString, so a NULL column becomes
                ' an empty string rather than raising an error.
                CNPJCPFEmitente = RS.Item("CNPJCPFEmitente").ToString.Trim
                RazaoSocialEmitente = RS.Item("RazaoSocialEmitente").ToString.Trim
                IEEmitente = RS.Item("IEEmitente").ToString.Trim
                EnderecoEmitente = RS.Item("EnderecoEmitente").ToString.Trim
                NroEmitente = RS.Item("NroEmitente").ToString.Trim
                BairroEmitente = RS.Item("BairroEmitente").ToString.Trim
                ComplementoEmitente = RS.Item("ComplementoEmitente").ToString.Trim
                CodigoCidadeEmitente = RS.Item("CodigoCidadeEmitente").ToString.Trim
                CidadeEmitente = RS.Item("CidadeEmitente").ToString.Trim
                CEPEmitente = RS.Item("CEPEmitente").ToString.Trim
                UFEmitente = RS.Item("UFEmitente").ToString.Trim

                CNPJCPFDestinatario = RS.Item("CNPJCPFDestinatario").ToString.Trim
                RazaoSocialDestinatario = RS.Item("RazaoSocialDestinatario").ToString.Trim
                idOutrosDestinatario = RS.Item("idOutrosDestinatario").ToString.Trim
                indIEDestDestinatario = RS.Item("indIEDestDestinatario").ToString.Trim
                IEDestinatario = RS.Item("IEDestinatario").ToString.Trim
                IMDestinatario = RS.Item("IMDestinatario").ToString.Trim
                NBDestinatario = RS.Item("NBDestinatario").ToString.Trim
                NomeAdicionalDestinatario = RS.Item("NomeAdicionalDestinatario").ToString.Trim
                EnderecoDestinatario = RS.Item("EnderecoDestinatario").ToString.Trim
                NroDestinatario = RS.Item("NroDestinatario").ToString.Trim
                BairroDestinatario = RS.Item("BairroDestinatario").ToString.Trim
                ComplementoDestinatario = RS.Item("ComplementoDestinatario").ToString.Trim
                CodigoCidadeDestinatario = RS.Item("CodigoCidadeDestinatario").ToString.Trim
                CidadeDestinatario = RS.Item("CidadeDestinatario").ToString.Trim
                CEPDestinatario = RS.Item("CEPDestinatario").ToString.Trim
                UFDestinatario = RS.Item("UFDestinatario").ToString.Trim

                IdentificacaoCodigoCliente = RS.Item("IdentificacaoCodigoCliente").ToString.Trim
                IdentificacaoAcesso = RS.Item("IdentificacaoAcesso").ToString.Trim
                TipoAcessante = RS.Item("TipoAcessante").ToString.Trim
                NomeUC = RS.Item("NomeUC").ToString.Trim
                ClasseConsumo = RS.Item("ClasseConsumo").ToString.Trim
                SubClasseConsumo = RS.Item("SubClasseConsumo").ToString.Trim
                TipoFaseLigacao = RS.Item("TipoFaseLigacao").ToString.Trim
                GrupoTensao = RS.Item("GrupoTensao").ToString.Trim
                ModalidadeTarifa = RS.Item("ModalidadeTarifa").ToString.Trim

                CompetenciaFatura = RS.Item("CompetenciaFatura").ToString.Trim
                NumeroFatura = RS.Item("NumeroFatura").ToString.Trim

                ' The same date-only format is applied to the presentation, due and next-reading
                ' dates.
                DataApresentacaoFatura = Format(RS.Item("DataApresentacaoFatura"), "dd/MM/yyyy")
                DataVencimentoFatura = Format(RS.Item("DataVencimentoFatura"), "dd/MM/yyyy")
                DataProximaLeituraFatura = Format(RS.Item("DataProximaLeituraFatura"), "dd/MM/yyyy")

                ' The billing address fields are kept apart from the recipient address fields,
                ' even though they have parallel names.
                EnderecoFatura = RS.Item("EnderecoFatura").ToString.Trim
                NroEnderecoFatura = RS.Item("NroEnderecoFatura").ToString.Trim
                BairroFatura = RS.Item("BairroFatura").ToString.Trim
                ComplementoFatura = RS.Item("ComplementoFatura").ToString.Trim
                CodigoCidadeFatura = RS.Item("CodigoCidadeFatura").ToString.Trim
                CidadeFatura = RS.Item("CidadeFatura").ToString.Trim
                CEPFatura = RS.Item("CEPFatura").ToString.Trim
                UFFatura = RS.Item("UFFatura").ToString.Trim

                ' The format always shows at least one integer digit and exactly two decimals,
                ' with no thousands separator. For example 0.5 is shown as 0.50, using the current
                ' culture's decimal sign.
                TotalProduto = Format(RS.Item("TotalProduto"), "###########0.00")
                ' TotalProduto, TotalBaseICMS, TotalICMS, TotalICMSDesonerado, TotalBaseICMSST,
                ' TotalICMSST and ValorTotal apply Format to the column value itself. The
                ' remaining totals convert through text and Val first.
                TotalBaseICMS = Format(RS.Item("TotalBaseICMS"), "###########0.00")
                TotalICMS = Format(RS.Item("TotalICMS"), "###########0.00")
                TotalICMSDesonerado = Format(RS.Item("TotalICMSDesonerado"), "###########0.00")
                ' Val accepts only '.' as a decimal point, so a comma written by the
                ' culture-dependent ToString is swapped first. For example "12,5" becomes 12.5 and
                ' is shown as 12.50. An empty or NULL column gives Val("") = 0, shown as 0.00.
                TotalFCP = Format(Val(RS.Item("TotalFCP").ToString.Replace(",", ".")), "###########0.00")
                TotalBaseICMSST = Format(RS.Item("TotalBaseICMSST"), "###########0.00")
                TotalICMSST = Format(RS.Item("TotalICMSST"), "###########0.00")
                ' Same Val path as TotalFCP. A NULL or blank column ends up as 0.00 rather than an
                ' empty field.
                TotalFCPST = Format(Val(RS.Item("TotalFCPST").ToString.Replace(",", ".")), "###########0.00")
                TotalPIS = Format(Val(RS.Item("TotalPIS").ToString.Replace(",", ".")), "###########0.00")
                TotalCOFINS = Format(Val(RS.Item("TotalCOFINS").ToString.Replace(",", ".")), "###########0.00")
                TotalPISEfetivo = Format(Val(RS.Item("TotalPISEfetivo").ToString.Replace(",", ".")), "###########0.00")
                TotalCOFINSEfetivo = Format(Val(RS.Item("TotalCOFINSEfetivo").ToString.Replace(",", ".")), "###########0.00")
                TotalPISRetido = Format(Val(RS.Item("TotalPISRetido").ToString.Replace(",", ".")), "###########0.00")
                TotalCOFINSRetido = Format(Val(RS.Item("TotalCOFINSRetido").ToString.Replace(",", ".")), "###########0.00")
                TotalCSLLRetida = Format(Val(RS.Item("TotalCSLLRetida").ToString.Replace(",", ".")), "###########0.00")
                TotalIRRFRetido = Format(Val(RS.Item("TotalIRRFRetido").ToString.Replace(",", ".")), "###########0.00")
                ' ValorTotal uses the direct Format path, like TotalProduto.
                ValorTotal = Format(RS.Item("ValorTotal"), "###########0.00")
                ' The fiscal note and the five taxpayer notes are copied as trimmed text, with no
                ' length check.
                ObsFisco = RS.Item("ObsFisco").ToString.Trim
                ObsContribuinte1 = RS.Item("ObsContribuinte1").ToString.Trim
                ObsContribuinte2 = RS.Item("ObsContribuinte2").ToString.Trim
                ObsContribuinte3 = RS.Item("ObsContribuinte3").ToString.Trim
                ObsContribuinte4 = RS.Item("ObsContribuinte4").ToString.Trim
                ObsContribuinte5 = RS.Item("ObsContribuinte5").ToString.Trim

                ' The referenced-invoice fields are empty text when the invoice does not reference
                ' another one, because NULL columns become empty strings through ToString.
                ChaveAcessoNF3eReferenciada = RS.Item("ChaveAcessoNF3eReferenciada").ToString.Trim
                CNPJEmitenteNF6Referenciada = RS.Item("CNPJEmitenteNF6Referenciada").ToString.Trim
                SerieNF6Referenciada = RS.Item("SerieNF6Referenciada").ToString.Trim
                NumeroNF6Referenciada = RS.Item("NumeroNF6Referenciada").ToString.Trim
                CompetenciaEmissaoNF6Referenciada = RS.Item("CompetenciaEmissaoNF6Referenciada").ToString.Trim
                CompetenciaApuracaoNF6Referenciada = RS.Item("CompetenciaApuracaoNF6Referenciada").ToString.Trim
                Hash115NF6Referenciada = RS.Item("Hash115NF6Referenciada").ToString.Trim
                MotivoSubstituicaoNF6Referenciada = RS.Item("MotivoSubstituicaoNF6Referenciada").ToString.Trim

                ' These fields are assigned only when the column is not NULL; otherwise the
                ' earlier value, empty by default, stays.
                If Not IsDBNull(RS.Item("DataHoraGravacao")) Then DataHoraGravacao = Format(RS.Item("DataHoraGravacao"), "dd/MM/yyyy HH:mm:ss")
                If Not IsDBNull(RS.Item("DataHoraImpSPED")) Then DataHoraImpSPED = Format(RS.Item("DataHoraImpSPED"), "dd/MM/yyyy HH:mm:ss")


                ' This is the value PopulaGridNotas joins to Usuario.cpf to show the user's name.
                ' Here it is kept as the raw stored text, with no lookup.
                UsuarioImpSPED = RS.Item("UsuarioImpSPED").ToString.Trim

                If Not IsDBNull(RS.Item("DataHoraUltimaExclusaoSPED")) Then DataHoraUltimaExclusaoSPED = Format(RS.Item("DataHoraUltimaExclusaoSPED"), "dd/MM/yyyy HH:mm:ss")
                ' The header reader must be closed before the items query runs on the same command
                ' and connection, because a connection takes one open reader at a time.
                RS.Close()


                ' Columns.Add with only a name creates string columns, so every value below is
                ' stored as already formatted text. The column names must equal the
                ' DataPropertyName values set in CriaColunasDataGridItens, or the grid columns
                ' stay empty.
                Dim DataTableItens As New DataTable("TabItens")

                ' The order of these columns does not set the display order. The bound grid shows
                ' the columns in the order CriaColunasDataGridItens creates them.
                DataTableItens.Columns.Add("Sequencial")
                DataTableItens.Columns.Add("OrigemQuantidade")
                DataTableItens.Columns.Add("CodigoProduto")
                DataTableItens.Columns.Add("Descricao")
                DataTableItens.Columns.Add("CodigoClassificacao")
                DataTableItens.Columns.Add("CFOPItem")
                DataTableItens.Columns.Add("UnidadeMedida")
                DataTableItens.Columns.Add("QtdeFaturada")
                DataTableItens.Columns.Add("ValUni")
                DataTableItens.Columns.Add("ValTot")
                DataTableItens.Columns.Add("infAdProd")
                DataTableItens.Columns.Add("Tributacao")
                DataTableItens.Columns.Add("ValorBaseICMS")
                DataTableItens.Columns.Add("AliquotaICMS")
                DataTableItens.Columns.Add("ValorICMS")
                DataTableItens.Columns.Add("ValorFCP")
                DataTableItens.Columns.Add("AliquotaFCP")
                DataTableItens.Columns.Add("ValorBaseICMSST")
                DataTableItens.Columns.Add("AliquotaICMSST")
                DataTableItens.Columns.Add("ValorICMSST")
                DataTableItens.Columns.Add("ValorFCPST")
                DataTableItens.Columns.Add("AliquotaFCPST")
                DataTableItens.Columns.Add("ValorICMSDesonerado")
                DataTableItens.Columns.Add("cBenef")
                DataTableItens.Columns.Add("ValorBaseICMSSTRetido")
                DataTableItens.Columns.Add("AliquotaICMSSTRetido")
                DataTableItens.Columns.Add("ValorICMSSubstituto")
                DataTableItens.Columns.Add("ValorICMSSTRetido")
                DataTableItens.Columns.Add("ValorBaseFCPSTRetido")
                DataTableItens.Columns.Add("AliquotaFCPSTRetido")
                DataTableItens.Columns.Add("ValorFCPSTRetido")
                DataTableItens.Columns.Add("AliquotaReducaoBaseEfetiva")
                DataTableItens.Columns.Add("ValorBaseEfetiva")
                DataTableItens.Columns.Add("AliquotaICMSEfetiva")
                DataTableItens.Columns.Add("ValorICMSEfetivo")
                DataTableItens.Columns.Add("TributacaoPIS")
                DataTableItens.Columns.Add("ValorBasePIS")
                DataTableItens.Columns.Add("AliquotaPIS")
                DataTableItens.Columns.Add("ValorPIS")
                DataTableItens.Columns.Add("ValorBasePISEfetivo")
                DataTableItens.Columns.Add("AliquotaPISEfetivo")
                DataTableItens.Columns.Add("ValorPISEfetivo")
                DataTableItens.Columns.Add("TributacaoCOFINS")
                DataTableItens.Columns.Add("ValorBaseCOFINS")
                DataTableItens.Columns.Add("AliquotaCOFINS")
                DataTableItens.Columns.Add("ValorCOFINS")
                DataTableItens.Columns.Add("ValorBaseCOFINSEfetivo")
                DataTableItens.Columns.Add("AliquotaCOFINSEfetivo")
                DataTableItens.Columns.Add("ValorCOFINSEfetivo")
                DataTableItens.Columns.Add("ValorPISRetido")
                DataTableItens.Columns.Add("ValorCOFINSRetido")
                DataTableItens.Columns.Add("ValorCSLLRetida")
                DataTableItens.Columns.Add("ValorBaseIRRF")
                DataTableItens.Columns.Add("ValorIRRFRetido")
                DataTableItens.Columns.Add("NumeroMedicao")
                DataTableItens.Columns.Add("NumeroContratoMedicao")
                DataTableItens.Columns.Add("GrandezaMedicao")
                DataTableItens.Columns.Add("PostoTarifarioMedicao")
                DataTableItens.Columns.Add("UnidadeMedicao")
                DataTableItens.Columns.Add("ValorAnteriorMedicao")
                DataTableItens.Columns.Add("ValorAtualMedicao")
                DataTableItens.Columns.Add("FatorMultiplicacaoMedicao")
                DataTableItens.Columns.Add("ValorMedicao")
                DataTableItens.Columns.Add("PerdaTransformacaoMedicao")
                DataTableItens.Columns.Add("ValorMedioPosPerdaMedicao")
                DataTableItens.Columns.Add("ValorMedioPosPerdaTecnicaMedicao")
                DataTableItens.Columns.Add("MotivoNaoLeituraMedicao")


                ' The items are found by the access key just read from the header, not by emitter,
                ' number and series. Items stored under the same inbox and key are all included.
                SQL = "select i.* "

                SQL += " from RFDNF3eItem i (nolock)"

                SQL += " where i.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and i.ChaveAcessoNF3e   = " & Funcoes.aspas(ChaveAcessoNF3e)

                ' Sorting by Sequencial puts the rows into the table, and so into an unsorted
                ' grid, in item sequence order.
                SQL += " order by i.Sequencial"

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader

                Dim DataRowItens As Data.DataRow
                ' One DataRow per item row. An invoice with no items still gets an empty
                ' "TabItens" table added below.
                Do While RS.Read
                    DataRowItens = DataTableItens.NewRow()

                    ' Code columns such as Sequencial, CodigoProduto and CFOPItem keep the stored
                    ' text, trimmed, so leading zeros survive.
                    DataRowItens("Sequencial") = RS.Item("Sequencial").ToString.Trim
                    ' The stored text must equal a value in CriaComboOrigemQuantidade's list, for
                    ' example "2", for the combo column to show it.
                    DataRowItens("OrigemQuantidade") = RS.Item("OrigemQuantidade").ToString.Trim
                    DataRowItens("CodigoProduto") = RS.Item("CodigoProduto").ToString.Trim
                    DataRowItens("Descricao") = RS.Item("Descricao").ToString.Trim
                    DataRowItens("CodigoClassificacao") = RS.Item("CodigoClassificacao").ToString.Trim
                    DataRowItens("CFOPItem") = RS.Item("CFOPItem").ToString.Trim
                    ' The stored text must equal one of the values "1" to "5" in
                    ' CriaComboUnidadeMedida's list for the grid to display it.
                    DataRowItens("UnidadeMedida") = RS.Item("UnidadeMedida").ToString.Trim
                    ' Quantity keeps 4 decimals, and unit price and total keep 10 decimals. For
                    ' example 1234.5 becomes 1234.5000.
                    DataRowItens("QtdeFaturada") = Format(Val(RS.Item("QtdeFaturada").ToString.Replace(",", ".")), "###########0.0000")
                    ' Ten decimals keep small unit prices visible. For example 0.0001234 is shown
                    ' as 0.0001234000.
                    DataRowItens("ValUni") = Format(Val(RS.Item("ValUni").ToString.Replace(",", ".")), "###########0.0000000000")
                    DataRowItens("ValTot") = Format(Val(RS.Item("ValTot").ToString.Replace(",", ".")), "###########0.0000000000")
                    DataRowItens("infAdProd") = RS.Item("infAdProd").ToString.Trim
                    ' The ICMS situation code must be stored in two-digit form, such as "00" or
                    ' "10", to match CriaComboTributacaoICMS's values.
                    DataRowItens("Tributacao") = RS.Item("Tributacao").ToString.Trim
                    ' The tax values and rates from here on go through the same Val path. A NULL
                    ' or non-numeric column becomes 0.00, not blank.
                    DataRowItens("ValorBaseICMS") = Format(Val(RS.Item("ValorBaseICMS").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaICMS") = Format(Val(RS.Item("AliquotaICMS").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorICMS") = Format(Val(RS.Item("ValorICMS").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorFCP") = Format(Val(RS.Item("ValorFCP").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaFCP") = Format(Val(RS.Item("AliquotaFCP").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorBaseICMSST") = Format(Val(RS.Item("ValorBaseICMSST").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaICMSST") = Format(Val(RS.Item("AliquotaICMSST").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorICMSST") = Format(Val(RS.Item("ValorICMSST").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorFCPST") = Format(Val(RS.Item("ValorFCPST").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaFCPST") = Format(Val(RS.Item("AliquotaFCPST").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorICMSDesonerado") = Format(Val(RS.Item("ValorICMSDesonerado").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("cBenef") = RS.Item("cBenef").ToString.Trim
                    DataRowItens("ValorBaseICMSSTRetido") = Format(Val(RS.Item("ValorBaseICMSSTRetido").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaICMSSTRetido") = Format(Val(RS.Item("AliquotaICMSSTRetido").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorICMSSubstituto") = Format(Val(RS.Item("ValorICMSSubstituto").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorICMSSTRetido") = Format(Val(RS.Item("ValorICMSSTRetido").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorBaseFCPSTRetido") = Format(Val(RS.Item("ValorBaseFCPSTRetido").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaFCPSTRetido") = Format(Val(RS.Item("AliquotaFCPSTRetido").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorFCPSTRetido") = Format(Val(RS.Item("ValorFCPSTRetido").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaReducaoBaseEfetiva") = Format(Val(RS.Item("AliquotaReducaoBaseEfetiva").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorBaseEfetiva") = Format(Val(RS.Item("ValorBaseEfetiva").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaICMSEfetiva") = Format(Val(RS.Item("AliquotaICMSEfetiva").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorICMSEfetivo") = Format(Val(RS.Item("ValorICMSEfetivo").ToString.Replace(",", ".")), "###########0.00")
                    ' PIS and COFINS situation codes must be two-digit text such as "01" to match
                    ' their combo lists. A stored "1" would not match.
                    DataRowItens("TributacaoPIS") = RS.Item("TributacaoPIS").ToString.Trim
                    DataRowItens("ValorBasePIS") = Format(Val(RS.Item("ValorBasePIS").ToString.Replace(",", ".")), "###########0.00")
                    ' The PIS and COFINS rates keep 4 decimals, while the other rates in this row
                    ' keep 2.
                    DataRowItens("AliquotaPIS") = Format(Val(RS.Item("AliquotaPIS").ToString.Replace(",", ".")), "###########0.0000")
                    DataRowItens("ValorPIS") = Format(Val(RS.Item("ValorPIS").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorBasePISEfetivo") = Format(Val(RS.Item("ValorBasePISEfetivo").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaPISEfetivo") = Format(Val(RS.Item("AliquotaPISEfetivo").ToString.Replace(",", ".")), "###########0.0000")
                    DataRowItens("ValorPISEfetivo") = Format(Val(RS.Item("ValorPISEfetivo").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("TributacaoCOFINS") = RS.Item("TributacaoCOFINS").ToString.Trim
                    DataRowItens("ValorBaseCOFINS") = Format(Val(RS.Item("ValorBaseCOFINS").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaCOFINS") = Format(Val(RS.Item("AliquotaCOFINS").ToString.Replace(",", ".")), "###########0.0000")
                    DataRowItens("ValorCOFINS") = Format(Val(RS.Item("ValorCOFINS").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorBaseCOFINSEfetivo") = Format(Val(RS.Item("ValorBaseCOFINSEfetivo").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("AliquotaCOFINSEfetivo") = Format(Val(RS.Item("AliquotaCOFINSEfetivo").ToString.Replace(",", ".")), "###########0.0000")
                    DataRowItens("ValorCOFINSEfetivo") = Format(Val(RS.Item("ValorCOFINSEfetivo").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorPISRetido") = Format(Val(RS.Item("ValorPISRetido").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorCOFINSRetido") = Format(Val(RS.Item("ValorCOFINSRetido").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorCSLLRetida") = Format(Val(RS.Item("ValorCSLLRetida").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorBaseIRRF") = Format(Val(RS.Item("ValorBaseIRRF").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorIRRFRetido") = Format(Val(RS.Item("ValorIRRFRetido").ToString.Replace(",", ".")), "###########0.00")
                    ' The metering codes below, from GrandezaMedicao to UnidadeMedicao, are copied
                    ' as trimmed text and shown through combo columns. They must match those lists
                    ' exactly, for example "03" rather than "3" for GrandezaMedicao.
                    DataRowItens("NumeroMedicao") = RS.Item("NumeroMedicao").ToString.Trim
                    DataRowItens("NumeroContratoMedicao") = RS.Item("NumeroContratoMedicao").ToString.Trim
                    DataRowItens("GrandezaMedicao") = RS.Item("GrandezaMedicao").ToString.Trim
                    DataRowItens("PostoTarifarioMedicao") = RS.Item("PostoTarifarioMedicao").ToString.Trim
                    DataRowItens("UnidadeMedicao") = RS.Item("UnidadeMedicao").ToString.Trim
                    ' The previous and current readings keep two decimals, unlike the
                    ' multiplication factor below.
                    DataRowItens("ValorAnteriorMedicao") = Format(Val(RS.Item("ValorAnteriorMedicao").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorAtualMedicao") = Format(Val(RS.Item("ValorAtualMedicao").ToString.Replace(",", ".")), "###########0.00")
                    ' The multiplication factor keeps 6 decimals, for example 1.2 becomes
                    ' 1.200000.
                    DataRowItens("FatorMultiplicacaoMedicao") = Format(Val(RS.Item("FatorMultiplicacaoMedicao").ToString.Replace(",", ".")), "###########0.000000")
                    DataRowItens("ValorMedicao") = Format(Val(RS.Item("ValorMedicao").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("PerdaTransformacaoMedicao") = Format(Val(RS.Item("PerdaTransformacaoMedicao").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorMedioPosPerdaMedicao") = Format(Val(RS.Item("ValorMedioPosPerdaMedicao").ToString.Replace(",", ".")), "###########0.00")
                    DataRowItens("ValorMedioPosPerdaTecnicaMedicao") = Format(Val(RS.Item("ValorMedioPosPerdaTecnicaMedicao").ToString.Replace(",", ".")), "###########0.00")
                    ' MotivoNaoLeituraMedicao must be "1", "2", "3" or blank to match its combo
                    ' list.
                    DataRowItens("MotivoNaoLeituraMedicao") = RS.Item("MotivoNaoLeituraMedicao").ToString.Trim
                    ' The row becomes part of the table only here. A failure on any column of an
                    ' item aborts the whole load.
                    DataTableItens.Rows.Add(DataRowItens)
                Loop
                ' The items reader must be closed before the XML retrieval below, because that
                ' call receives the same command and connection.
                RS.Close()

                ' Adding a table named "TabItens" to a DataSet that already holds one throws, so
                ' callers need a DataSet without that table for each load.
                DataSetItens.Tables.Add(DataTableItens)

                '------------------------------------------------------------------------------
                'RECUPERA O XML
                '------------------------------------------------------------------------------
                Dim NF3eLida As New TORROREXFuncoes.NF3eLida
                ' Receives the shared cmd, whose connection is open at this point, the access key
                ' read from the header, and ConteudoXML. The checks below assume ConteudoXML holds
                ' the retrieved XML text afterwards.
                NF3eLida.ARCHIVE_XMLNF3e(cmd, ChaveAcessoNF3e, ConteudoXML)

                ' The declaration is prefixed only when ConteudoXML is non-empty and does not
                ' already contain "<?xml version". An empty result stays empty, and XML that
                ' already has a declaration is left as it is.
                Dim DescricaoArquivo As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>"

                ' ConteudoXML is treated as the invoice XML from here on.
                If ConteudoXML.Trim.Length <> 0 Then
                    ' The search covers the whole text with exact case, so a declaration anywhere
                    ' in the content, not only at the start, stops the prefix from being added.
                    If ConteudoXML.IndexOf("<?xml version") < 0 Then
                        ConteudoXML = DescricaoArquivo & ConteudoXML
                    End If
                End If
            End If

            ' When no row matched, this closes the header reader. When a row matched, the items
            ' reader was already closed above, and closing a closed OleDbDataReader again has no
            ' effect.
            RS.Close()

        Catch ex As OleDbException

            ' Database errors from the header query, the items query and the XML retrieval all end
            ' up here with this prefix and only their message text.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Catch ex As Exception

            ' Other errors, such as a missing column name, an unexpected value type in Format, or
            ' a second "TabItens" table, end up here with this prefix.
            Throw New Exception("Mensagem do Processamento: " & ex.Message)

        Finally
            ' Closes the shared connection whether the load succeeded, found nothing or failed, so
            ' the next call on this instance opens it again.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the item grid columns in a fixed order. Each column's DataPropertyName matches a
    ''' column of the "TabItens" table built in PopulaDadosGeralNota. Combo columns show the text of
    ''' a code list and store its value.
    ''' </summary>
    Public Sub CriaColunasDataGridItens(ByRef DataGridItens As System.Windows.Forms.DataGridView, ByVal NFP As Boolean, ByVal ExecutandoRaldaTor As Boolean)
        ' Unbinding before clearing lets the existing rows and columns be removed even if the grid
        ' was bound to an earlier "TabItens" table.
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows().Clear()
        DataGridItens.Columns().Clear()

        ' Columns.Add with a name and header creates a text box column. The DataPropertyName set
        ' on the next line is what ties it to the "Sequencial" table column.
        DataGridItens.Columns.Add("Sequencial", "Seq")
        DataGridItens.Columns("Sequencial").DataPropertyName = "Sequencial"

        ' A combo column cell whose value is not among the list's values raises the grid's
        ' DataError event. A stored code missing from CriaComboOrigemQuantidade's list therefore
        ' cannot be shown.
        Dim OrigemQuantidade As New System.Windows.Forms.DataGridViewComboBoxColumn
        ' Nothing is passed for the ComboBox, so the list binds to this grid column.
        CriaComboOrigemQuantidade(OrigemQuantidade, Nothing)
        OrigemQuantidade.Name = "OrigemQuantidade"
        OrigemQuantidade.HeaderText = "Origem Quantidade"
        ' getText and getValue are member names on the items of TORROREXFuncoes.ComboItem. The grid
        ' reads the display text and the stored value through them.
        OrigemQuantidade.DisplayMember = "getText"
        OrigemQuantidade.ValueMember = "getValue"
        OrigemQuantidade.DataPropertyName = "OrigemQuantidade"
        ' After this Add, the column can be looked up by its Name "OrigemQuantidade" on the next
        ' line.
        DataGridItens.Columns.Add(OrigemQuantidade)
        DataGridItens.Columns("OrigemQuantidade").DataPropertyName = "OrigemQuantidade"

        ' Text columns keep the stored text as it is. The product code and classification are
        ' shown exactly as loaded.
        DataGridItens.Columns.Add("CodigoProduto", "Codigo")
        DataGridItens.Columns("CodigoProduto").DataPropertyName = "CodigoProduto"

        DataGridItens.Columns.Add("Descricao", "Descrição")
        DataGridItens.Columns("Descricao").DataPropertyName = "Descricao"

        DataGridItens.Columns.Add("CodigoClassificacao", "Classificação")
        DataGridItens.Columns("CodigoClassificacao").DataPropertyName = "CodigoClassificacao"

        DataGridItens.Columns.Add("CFOPItem", "CFOP")
        DataGridItens.Columns("CFOPItem").DataPropertyName = "CFOPItem"

        ' CriaComboUnidadeMedida has no blank entry, so an item with an empty UnidadeMedida has no
        ' matching value in this column.
        Dim UnidadeMedida As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboUnidadeMedida(UnidadeMedida, Nothing)
        UnidadeMedida.Name = "UnidadeMedida"
        UnidadeMedida.HeaderText = "Unidade de Medida"
        UnidadeMedida.DisplayMember = "getText"
        UnidadeMedida.ValueMember = "getValue"
        UnidadeMedida.DataPropertyName = "UnidadeMedida"
        DataGridItens.Columns.Add(UnidadeMedida)
        DataGridItens.Columns("UnidadeMedida").DataPropertyName = "UnidadeMedida"

        ' The table columns are strings, so sorting this grid by a numeric column orders by text.
        ' For example "10.00" comes before "9.00".
        DataGridItens.Columns.Add("QtdeFaturada", "Qtd Faturada")
        DataGridItens.Columns("QtdeFaturada").DataPropertyName = "QtdeFaturada"

        DataGridItens.Columns.Add("ValUni", "Valor Unit")
        DataGridItens.Columns("ValUni").DataPropertyName = "ValUni"

        DataGridItens.Columns.Add("ValTot", "Total")
        DataGridItens.Columns("ValTot").DataPropertyName = "ValTot"

        DataGridItens.Columns.Add("infAdProd", "Informações adicionais")
        DataGridItens.Columns("infAdProd").DataPropertyName = "infAdProd"

        ' The ICMS situation list includes a blank entry, so items with no code show an empty
        ' cell.
        Dim TributacaoICMS As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboTributacaoICMS(TributacaoICMS, Nothing)
        TributacaoICMS.Name = "Tributacao"
        TributacaoICMS.HeaderText = "Tributacao ICMS"
        TributacaoICMS.DisplayMember = "getText"
        TributacaoICMS.ValueMember = "getValue"
        TributacaoICMS.DataPropertyName = "Tributacao"
        DataGridItens.Columns.Add(TributacaoICMS)
        DataGridItens.Columns("Tributacao").DataPropertyName = "Tributacao"

        ' The numeric columns below show the formatted strings built in PopulaDadosGeralNota.
        ' Their decimal places come from that method, not from the grid.
        DataGridItens.Columns.Add("ValorBaseICMS", "Base ICMS")
        DataGridItens.Columns("ValorBaseICMS").DataPropertyName = "ValorBaseICMS"

        DataGridItens.Columns.Add("AliquotaICMS", "Aliq ICMS")
        DataGridItens.Columns("AliquotaICMS").DataPropertyName = "AliquotaICMS"

        DataGridItens.Columns.Add("ValorICMS", "Valor ICMS")
        DataGridItens.Columns("ValorICMS").DataPropertyName = "ValorICMS"

        DataGridItens.Columns.Add("ValorFCP", "Valor FCP")
        DataGridItens.Columns("ValorFCP").DataPropertyName = "ValorFCP"

        DataGridItens.Columns.Add("AliquotaFCP", "Aliq FCP")
        DataGridItens.Columns("AliquotaFCP").DataPropertyName = "AliquotaFCP"

        DataGridItens.Columns.Add("ValorBaseICMSST", "Base ICMST")
        DataGridItens.Columns("ValorBaseICMSST").DataPropertyName = "ValorBaseICMSST"

        DataGridItens.Columns.Add("AliquotaICMSST", "Aliq ICMSST")
        DataGridItens.Columns("AliquotaICMSST").DataPropertyName = "AliquotaICMSST"

        DataGridItens.Columns.Add("ValorICMSST", "Valor ICMSST")
        DataGridItens.Columns("ValorICMSST").DataPropertyName = "ValorICMSST"

        DataGridItens.Columns.Add("ValorFCPST", "Valor FCPST")
        DataGridItens.Columns("ValorFCPST").DataPropertyName = "ValorFCPST"

        DataGridItens.Columns.Add("AliquotaFCPST", "Aliq FCPST")
        DataGridItens.Columns("AliquotaFCPST").DataPropertyName = "AliquotaFCPST"

        DataGridItens.Columns.Add("ValorICMSDesonerado", "ICMS Desonerado")
        DataGridItens.Columns("ValorICMSDesonerado").DataPropertyName = "ValorICMSDesonerado"

        DataGridItens.Columns.Add("cBenef", "Código de Benefício Fiscal")
        DataGridItens.Columns("cBenef").DataPropertyName = "cBenef"

        DataGridItens.Columns.Add("ValorBaseICMSSTRetido", "Base ICMSST Retido")
        DataGridItens.Columns("ValorBaseICMSSTRetido").DataPropertyName = "ValorBaseICMSSTRetido"

        DataGridItens.Columns.Add("AliquotaICMSSTRetido", "Aliq ICMSST Retido")
        DataGridItens.Columns("AliquotaICMSSTRetido").DataPropertyName = "AliquotaICMSSTRetido"

        DataGridItens.Columns.Add("ValorICMSSubstituto", "Valor ICMS Substituto")
        DataGridItens.Columns("ValorICMSSubstituto").DataPropertyName = "ValorICMSSubstituto"

        DataGridItens.Columns.Add("ValorICMSSTRetido", "Valor ICMSST Retido")
        DataGridItens.Columns("ValorICMSSTRetido").DataPropertyName = "ValorICMSSTRetido"

        DataGridItens.Columns.Add("ValorBaseFCPSTRetido", "Base FCPST Retido")
        DataGridItens.Columns("ValorBaseFCPSTRetido").DataPropertyName = "ValorBaseFCPSTRetido"

        DataGridItens.Columns.Add("AliquotaFCPSTRetido", "Aliq FCPST Retido")
        DataGridItens.Columns("AliquotaFCPSTRetido").DataPropertyName = "AliquotaFCPSTRetido"

        DataGridItens.Columns.Add("ValorFCPSTRetido", "Valor FCPST Retido")
        DataGridItens.Columns("ValorFCPSTRetido").DataPropertyName = "ValorFCPSTRetido"

        DataGridItens.Columns.Add("AliquotaReducaoBaseEfetiva", "Aliq Redução Base Efetiva")
        DataGridItens.Columns("AliquotaReducaoBaseEfetiva").DataPropertyName = "AliquotaReducaoBaseEfetiva"

        DataGridItens.Columns.Add("ValorBaseEfetiva", "Base Efetiva")
        DataGridItens.Columns("ValorBaseEfetiva").DataPropertyName = "ValorBaseEfetiva"

        DataGridItens.Columns.Add("AliquotaICMSEfetiva", "Aliq ICMS Efetiva")
        DataGridItens.Columns("AliquotaICMSEfetiva").DataPropertyName = "AliquotaICMSEfetiva"

        DataGridItens.Columns.Add("ValorICMSEfetivo", "Valor ICMS Efetivo")
        DataGridItens.Columns("ValorICMSEfetivo").DataPropertyName = "ValorICMSEfetivo"

        ' The PIS and COFINS columns each get a separate list instance, built by their own
        ' functions with identical codes.
        Dim TributacaoPIS As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboTributacaoPIS(TributacaoPIS, Nothing)
        TributacaoPIS.Name = "TributacaoPIS"
        TributacaoPIS.HeaderText = "Tributação PIS"
        TributacaoPIS.DisplayMember = "getText"
        TributacaoPIS.ValueMember = "getValue"
        TributacaoPIS.DataPropertyName = "TributacaoPIS"
        DataGridItens.Columns.Add(TributacaoPIS)
        DataGridItens.Columns("TributacaoPIS").DataPropertyName = "TributacaoPIS"

        DataGridItens.Columns.Add("ValorBasePIS", "Base PIS")
        DataGridItens.Columns("ValorBasePIS").DataPropertyName = "ValorBasePIS"

        ' The PIS and COFINS rate columns show four decimals, because of the load format, not
        ' because of a grid setting.
        DataGridItens.Columns.Add("AliquotaPIS", "Aliq PIS")
        DataGridItens.Columns("AliquotaPIS").DataPropertyName = "AliquotaPIS"

        DataGridItens.Columns.Add("ValorPIS", "Valor PIS")
        DataGridItens.Columns("ValorPIS").DataPropertyName = "ValorPIS"

        DataGridItens.Columns.Add("ValorBasePISEfetivo", "Base PIS Efetivo")
        DataGridItens.Columns("ValorBasePISEfetivo").DataPropertyName = "ValorBasePISEfetivo"

        DataGridItens.Columns.Add("AliquotaPISEfetivo", "Aliq PIS Efetivo")
        DataGridItens.Columns("AliquotaPISEfetivo").DataPropertyName = "AliquotaPISEfetivo"

        DataGridItens.Columns.Add("ValorPISEfetivo", "Valor PIS Efetivo")
        DataGridItens.Columns("ValorPISEfetivo").DataPropertyName = "ValorPISEfetivo"

        Dim TributacaoCOFINS As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboTributacaoCOFINS(TributacaoCOFINS, Nothing)
        TributacaoCOFINS.Name = "TributacaoCOFINS"
        TributacaoCOFINS.HeaderText = "Tributação COFINS"
        TributacaoCOFINS.DisplayMember = "getText"
        TributacaoCOFINS.ValueMember = "getValue"
        TributacaoCOFINS.DataPropertyName = "TributacaoCOFINS"
        DataGridItens.Columns.Add(TributacaoCOFINS)
        DataGridItens.Columns("TributacaoCOFINS").DataPropertyName = "TributacaoCOFINS"


        DataGridItens.Columns.Add("ValorBaseCOFINS", "Base COFINS")
        DataGridItens.Columns("ValorBaseCOFINS").DataPropertyName = "ValorBaseCOFINS"

        DataGridItens.Columns.Add("AliquotaCOFINS", "Aliq COFINS")
        DataGridItens.Columns("AliquotaCOFINS").DataPropertyName = "AliquotaCOFINS"

        DataGridItens.Columns.Add("ValorCOFINS", "Valor COFINS")
        DataGridItens.Columns("ValorCOFINS").DataPropertyName = "ValorCOFINS"

        DataGridItens.Columns.Add("ValorBaseCOFINSEfetivo", "Base COFINS Efetivo")
        DataGridItens.Columns("ValorBaseCOFINSEfetivo").DataPropertyName = "ValorBaseCOFINSEfetivo"

        DataGridItens.Columns.Add("AliquotaCOFINSEfetivo", "Aliq COFINS Efetivo")
        DataGridItens.Columns("AliquotaCOFINSEfetivo").DataPropertyName = "AliquotaCOFINSEfetivo"

        DataGridItens.Columns.Add("ValorCOFINSEfetivo", "Valor COFINS Efetivo")
        DataGridItens.Columns("ValorCOFINSEfetivo").DataPropertyName = "ValorCOFINSEfetivo"

        DataGridItens.Columns.Add("ValorPISRetido", "Valor PIS Retido")
        DataGridItens.Columns("ValorPISRetido").DataPropertyName = "ValorPISRetido"

        DataGridItens.Columns.Add("ValorCOFINSRetido", "Valor COFINS Retido")
        DataGridItens.Columns("ValorCOFINSRetido").DataPropertyName = "ValorCOFINSRetido"

        DataGridItens.Columns.Add("ValorCSLLRetida", "Valor CSLL Retida")
        DataGridItens.Columns("ValorCSLLRetida").DataPropertyName = "ValorCSLLRetida"

        DataGridItens.Columns.Add("ValorBaseIRRF", "Valor Base IRRF")
        DataGridItens.Columns("ValorBaseIRRF").DataPropertyName = "ValorBaseIRRF"

        DataGridItens.Columns.Add("ValorIRRFRetido", "Valor IRRF Retido")
        DataGridItens.Columns("ValorIRRFRetido").DataPropertyName = "ValorIRRFRetido"

        ' The measurement number and contract are plain text columns. Only the metering codes
        ' below use combo lists.
        DataGridItens.Columns.Add("NumeroMedicao", "Número Medição")
        DataGridItens.Columns("NumeroMedicao").DataPropertyName = "NumeroMedicao"

        DataGridItens.Columns.Add("NumeroContratoMedicao", "Número Contrato")
        DataGridItens.Columns("NumeroContratoMedicao").DataPropertyName = "NumeroContratoMedicao"

        ' The four metering combo lists below have values of different widths: two digits for
        ' GrandezaMedicao, one digit for the others.
        Dim GrandezaMedicao As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboGrandezaMedicao(GrandezaMedicao, Nothing)
        GrandezaMedicao.Name = "GrandezaMedicao"
        GrandezaMedicao.HeaderText = "Grandeza Medição"
        GrandezaMedicao.DisplayMember = "getText"
        GrandezaMedicao.ValueMember = "getValue"
        GrandezaMedicao.DataPropertyName = "GrandezaMedicao"
        DataGridItens.Columns.Add(GrandezaMedicao)
        DataGridItens.Columns("GrandezaMedicao").DataPropertyName = "GrandezaMedicao"

        Dim PostoTarifarioMedicao As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboPostoTarifarioMedicao(PostoTarifarioMedicao, Nothing)
        PostoTarifarioMedicao.Name = "PostoTarifarioMedicao"
        PostoTarifarioMedicao.HeaderText = "Posto Tarifario Medição"
        PostoTarifarioMedicao.DisplayMember = "getText"
        PostoTarifarioMedicao.ValueMember = "getValue"
        PostoTarifarioMedicao.DataPropertyName = "PostoTarifarioMedicao"
        DataGridItens.Columns.Add(PostoTarifarioMedicao)
        DataGridItens.Columns("PostoTarifarioMedicao").DataPropertyName = "PostoTarifarioMedicao"

        Dim UnidadeMedicao As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboUnidadeMedicao(UnidadeMedicao, Nothing)
        UnidadeMedicao.Name = "UnidadeMedicao"
        UnidadeMedicao.HeaderText = "Unidade Medição"
        UnidadeMedicao.DisplayMember = "getText"
        UnidadeMedicao.ValueMember = "getValue"
        UnidadeMedicao.DataPropertyName = "UnidadeMedicao"
        DataGridItens.Columns.Add(UnidadeMedicao)
        DataGridItens.Columns("UnidadeMedicao").DataPropertyName = "UnidadeMedicao"

        DataGridItens.Columns.Add("ValorAnteriorMedicao", "Valor Anterior Medição")
        DataGridItens.Columns("ValorAnteriorMedicao").DataPropertyName = "ValorAnteriorMedicao"

        DataGridItens.Columns.Add("ValorAtualMedicao", "Valor Atual Medição")
        DataGridItens.Columns("ValorAtualMedicao").DataPropertyName = "ValorAtualMedicao"

        ' This column shows the six-decimal factor text built during the load.
        DataGridItens.Columns.Add("FatorMultiplicacaoMedicao", "Fator  Multiplicação")
        DataGridItens.Columns("FatorMultiplicacaoMedicao").DataPropertyName = "FatorMultiplicacaoMedicao"

        DataGridItens.Columns.Add("ValorMedicao", "Valor Medição")
        DataGridItens.Columns("ValorMedicao").DataPropertyName = "ValorMedicao"

        DataGridItens.Columns.Add("PerdaTransformacaoMedicao", "Perda Transformação Medição")
        DataGridItens.Columns("PerdaTransformacaoMedicao").DataPropertyName = "PerdaTransformacaoMedicao"

        DataGridItens.Columns.Add("ValorMedioPosPerdaMedicao", "Pos Perda")
        DataGridItens.Columns("ValorMedioPosPerdaMedicao").DataPropertyName = "ValorMedioPosPerdaMedicao"

        DataGridItens.Columns.Add("ValorMedioPosPerdaTecnicaMedicao", "Valor Pós Perda Técnica")
        DataGridItens.Columns("ValorMedioPosPerdaTecnicaMedicao").DataPropertyName = "ValorMedioPosPerdaTecnicaMedicao"

        ' The last column of the grid. Any column added to "TabItens" later needs a matching
        ' column here to be shown with its own header and position.
        Dim MotivoNaoLeituraMedicao As New System.Windows.Forms.DataGridViewComboBoxColumn
        CriaComboMotivoNaoLeituraMedicao(MotivoNaoLeituraMedicao, Nothing)
        MotivoNaoLeituraMedicao.Name = "MotivoNaoLeituraMedicao"
        MotivoNaoLeituraMedicao.HeaderText = "Motivo Não Leitura Medição"
        MotivoNaoLeituraMedicao.DisplayMember = "getText"
        MotivoNaoLeituraMedicao.ValueMember = "getValue"
        MotivoNaoLeituraMedicao.DataPropertyName = "MotivoNaoLeituraMedicao"
        DataGridItens.Columns.Add(MotivoNaoLeituraMedicao)
        DataGridItens.Columns("MotivoNaoLeituraMedicao").DataPropertyName = "MotivoNaoLeituraMedicao"

    End Sub

    ''' <summary>
    ''' Fills the ICMS tax situation codes into a grid combo column or a ComboBox. When both are
    ''' given, only the grid column is bound, and when both are Nothing nothing is bound. The result
    ''' is True whenever no exception occurs.
    ''' </summary>
    Public Function CriaComboTributacaoICMS(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        ' The result is set to False first, so any path that leaves before the last line would
        ' return False. An exception, though, propagates to the caller rather than returning.
        CriaComboTributacaoICMS = False

        ' A new ComboItem is created on every call, so each column or ComboBox bound here gets its
        ' own list rather than a shared one.
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ' The blank first entry gives an unset code a matching value, so empty cells display
        ' without a DataError.
        ComboItem.add("", "")

        ' Each display text starts with the code it stores. For example the first entry shows
        ' "00-Tributada Integralmente" and stores "00".
        ComboItem.add("00-Tributada Integralmente", "00")
        ComboItem.add("10-Tributada / Subst. Tributária", "10")
        ComboItem.add("20-Com Redução Base Cálculo", "20")
        ComboItem.add("40-Isenta", "40")
        ComboItem.add("41-Nao Tributada", "41")
        ComboItem.add("51-Diferimento", "51")
        ComboItem.add("60-ICMS cobrado anteriormente por substituição tributária", "60")
        ComboItem.add("90-Outras", "90")


        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboTributacaoICMS = True
    End Function

    ''' <summary>
    ''' Same code list as CriaComboTributacaoCOFINS. A change to one list needs the same change in
    ''' the other so the two columns stay consistent.
    ''' </summary>
    Public Function CriaComboTributacaoPIS(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        ' The PIS list has the same blank entry and the same seven codes, "01" to "49", as the
        ' COFINS list.
        CriaComboTributacaoPIS = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ComboItem.add("", "")
        ' Only the two-digit code after the display text's first characters is stored. The long
        ' description is display only.
        ComboItem.add("01-Operação Tributável (Base Calc = Valor Operação e Alíq. Normal)", "01")
        ComboItem.add("02-Operação Tributável (Base Calc = Valor Operação e Alíq. Diferenciada)", "02")
        ComboItem.add("06-Operação Tributável (Alíq Zero)", "06")
        ComboItem.add("07-Operação Isenta da Contribuição", "07")
        ComboItem.add("08-Operação Sem Incidência da Contribuição", "08")
        ComboItem.add("09-Operação com Suspensão da Contribuição", "09")
        ComboItem.add("49-Outras Operações de Saída", "49")

        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboTributacaoPIS = True
    End Function

    Public Function CriaComboTributacaoCOFINS(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        ' Mirrors CriaComboTributacaoPIS entry for entry, including the blank first entry and the
        ' grid-before-ComboBox precedence.
        CriaComboTributacaoCOFINS = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ComboItem.add("", "")
        ComboItem.add("01-Operação Tributável (Base Calc = Valor Operação e Alíq. Normal)", "01")
        ComboItem.add("02-Operação Tributável (Base Calc = Valor Operação e Alíq. Diferenciada)", "02")
        ComboItem.add("06-Operação Tributável (Alíq Zero)", "06")
        ComboItem.add("07-Operação Isenta da Contribuição", "07")
        ComboItem.add("08-Operação Sem Incidência da Contribuição", "08")
        ComboItem.add("09-Operação com Suspensão da Contribuição", "09")
        ComboItem.add("49-Outras Operações de Saída", "49")

        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboTributacaoCOFINS = True
    End Function

    ''' <summary>
    ''' Values are single digits "1" to "6", plus blank, so a stored "01" would not match any entry.
    ''' </summary>
    Public Function CriaComboOrigemQuantidade(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        CriaComboOrigemQuantidade = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ' The blank entry lets items with no quantity origin show an empty cell instead of raising
        ' DataError.
        ComboItem.add("", "")
        ComboItem.add("1-Media", "1")
        ComboItem.add("2-Medido", "2")
        ComboItem.add("3-Contratada", "3")
        ComboItem.add("4-Calculada", "4")
        ComboItem.add("5-Custo de disponibilidade", "5")
        ComboItem.add("6-Sem quantidade", "6")

        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboOrigemQuantidade = True
    End Function

    ''' <summary>
    ''' Values are zero-padded, "01" to "05", plus blank.
    ''' </summary>
    Public Function CriaComboGrandezaMedicao(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        CriaComboGrandezaMedicao = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ComboItem.add("", "")
        ComboItem.add("01-Demanda", "01")
        ComboItem.add("02-Demanda Reativa", "02")
        ComboItem.add("03-Energia Ativa", "03")
        ComboItem.add("04-Energia Ativa injetada", "04")
        ComboItem.add("05-Energia Reativa", "05")

        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboGrandezaMedicao = True
    End Function


    ''' <summary>
    ''' "0" is a real entry distinct from the blank one, so a stored "0" shows "0-Único/Não se
    ''' aplica" while an empty value shows blank.
    ''' </summary>
    Public Function CriaComboPostoTarifarioMedicao(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        CriaComboPostoTarifarioMedicao = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ComboItem.add("", "")
        ComboItem.add("0-Único/Não se aplica", "0")
        ComboItem.add("1-Ponta", "1")
        ComboItem.add("2-Fora Ponta", "2")
        ComboItem.add("3-Intermediário", "3")
        ComboItem.add("4-Ponta Reservado", "4")
        ComboItem.add("5-Fora ponta Reservado", "5")
        ComboItem.add("6-Intermediário Reservado", "6")
        ComboItem.add("7-Reservado", "7")

        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboPostoTarifarioMedicao = True
    End Function


    ''' <summary>
    ''' Unlike the other grid lists, this one has no blank entry.
    ''' </summary>
    Public Function CriaComboUnidadeMedida(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        ' With no blank entry, only the codes "1" to "5" display in the grid column.
        CriaComboUnidadeMedida = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ' "1" and "3" here share codes with CriaComboUnidadeMedicao. The two lists differ only by
        ' the blank entry and the "5-UN" entry.
        ComboItem.add("1-kW (Aplica-se somente a TUSD)", "1")
        ComboItem.add("2-kWh (Aplica-se tanto a TUSD quanto TE)", "2")
        ComboItem.add("3-kVAr", "3")
        ComboItem.add("4-kVArh", "4")
        ComboItem.add("5-UN", "5")

        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboUnidadeMedida = True
    End Function

    ''' <summary>
    ''' Covers the same first four codes as CriaComboUnidadeMedida, without "5" and with a blank
    ''' entry.
    ''' </summary>
    Public Function CriaComboUnidadeMedicao(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        CriaComboUnidadeMedicao = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ComboItem.add("", "")
        ComboItem.add("1-kW", "1")
        ComboItem.add("2-kWh", "2")
        ComboItem.add("3-kVAr", "3")
        ComboItem.add("4-kVArh", "4")

        ' As in every grid list, the grid column takes precedence over the ComboBox argument.
        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboUnidadeMedicao = True
    End Function

    ''' <summary>
    ''' Values "1" to "3" plus blank. Items with a reading have an empty reason and show the blank
    ''' entry.
    ''' </summary>
    Public Function CriaComboMotivoNaoLeituraMedicao(ByRef combogrid As System.Windows.Forms.DataGridViewComboBoxColumn _
                                 , ByRef combobox As System.Windows.Forms.ComboBox) As Boolean
        CriaComboMotivoNaoLeituraMedicao = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem
        ComboItem.add("", "")
        ComboItem.add("1-Consumidor", "1")
        ComboItem.add("2-Distribuidora", "2")
        ComboItem.add("3-Independente do Consumidor e distribuidora", "3")

        If combogrid IsNot Nothing Then
            ComboItem.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            ComboItem.Bind(combobox)
        End If

        CriaComboMotivoNaoLeituraMedicao = True
    End Function


    ''' <summary>
    ''' ComboBox-only lists bind unconditionally, so a Nothing combo is passed straight to
    ''' ComboItem.Bind.
    ''' </summary>
    Public Function CriaComboFinalidadeNF3e(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        ' The list has no blank entry, so a ComboBox bound here offers only the three finalities
        ' "1", "2" and "3".
        CriaComboFinalidadeNF3e = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ComboItem.add("1-NF3e Normal", "1")
        ComboItem.add("2-NF3e de Substituição", "2")
        ComboItem.add("3-NF3e Ajuste", "3")

        ComboItem.Bind(combo)

        CriaComboFinalidadeNF3e = True
    End Function

    ''' <summary>
    ''' Values run from "0" to "8". "0" is a real code here, not an empty choice.
    ''' </summary>
    Public Function CriaComboTipoAcessante(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        CriaComboTipoAcessante = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ComboItem.add("0-Gerador", "0")
        ComboItem.add("1-Cativo", "1")
        ComboItem.add("2-Livre", "2")
        ComboItem.add("3-Parcialmente Livre", "3")
        ComboItem.add("4-Consumidor Especial", "4")
        ComboItem.add("5-Parcialmente Especial", "5")
        ComboItem.add("6-Comunhão", "6")
        ComboItem.add("7-Suprimento", "7")
        ComboItem.add("8-Distribuidora", "8")

        ComboItem.Bind(combo)

        CriaComboTipoAcessante = True
    End Function

    ''' <summary>
    ''' Has a blank first entry, unlike most ComboBox-only lists in this class.
    ''' </summary>
    Public Function CriaComboClasseConsumo(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        CriaComboClasseConsumo = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ' The blank entry allows an invoice with no consumption class to be shown without picking
        ' one.
        ComboItem.add("", "")
        ComboItem.add("01-Comercial", "01")
        ComboItem.add("02-Consumo Próprio", "02")
        ComboItem.add("03-Iluminação Pública", "03")
        ComboItem.add("04-Industrial", "04")
        ComboItem.add("05-Poder Público", "05")
        ComboItem.add("06-Residencial", "06")
        ComboItem.add("07-Rural", "07")
        ComboItem.add("08-Serviço Público", "08")

        ComboItem.Bind(combo)

        CriaComboClasseConsumo = True
    End Function

    ''' <summary>
    ''' Codes run from "01" to "28", then jump to "99" for the catch-all entry. The values are
    ''' always two digits.
    ''' </summary>
    Public Function CriaComboSubClasseConsumo(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        CriaComboSubClasseConsumo = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ComboItem.add("", "")
        ComboItem.add("01-Residencial", "01")
        ComboItem.add("02-Residencial baixa renda", "02")
        ComboItem.add("03-Residencial baixa renda indígena", "03")
        ComboItem.add("04-Residencial baixa renda quilombola", "04")
        ComboItem.add("05-Residencial baixa renda benefício de prestação continuada da assistência social", "05")
        ComboItem.add("06-Residencial baixa renda multifamiliar", "06")
        ComboItem.add("07-Comercial", "07")
        ComboItem.add("08-Serviços de transporte, exceto tração elétrica", "08")
        ComboItem.add("09-Serviços de comunicação e telecomunicação", "09")
        ComboItem.add("10-Associação e entidades filantrópicas", "10")
        ComboItem.add("11-Templos religiosos", "11")
        ComboItem.add("12-Administração condominial: iluminação e instalações de uso comum de prédio ou conjunto de edificações", "12")
        ComboItem.add("13-Iluminação em rodovias solicitada por quem detenha concessão ou autorização para administração em rodovias", "13")
        ComboItem.add("14-Semáforos, radares e câmeras de monitoramento de trânsito, solicitados por quem detenha concessão ou autorização para controle de trânsito", "14")
        ' The trailing space after this display text is part of the shown text only. The stored
        ' value is "15".
        ComboItem.add("15-Outros serviços e outras atividades da classe comercial ", "15")
        ComboItem.add("16-Agropecuária rural", "16")
        ComboItem.add("17-Agropecuária urbana", "17")
        ComboItem.add("18-Residencial rural", "18")
        ComboItem.add("19-Cooperativa de eletrificação rural", "19")
        ComboItem.add("20-Agroindustrial", "20")
        ComboItem.add("21-Serviço público de irrigação rural", "21")
        ComboItem.add("22-Escola agrotécnica", "22")
        ComboItem.add("23-Aquicultura", "23")
        ComboItem.add("24-Poder público Federal", "24")
        ComboItem.add("25-Poder Público Estadual ou Distrital", "25")
        ComboItem.add("26-Poder público Municipal", "26")
        ComboItem.add("27-Tração Elétrica", "27")
        ComboItem.add("28-Água esgoto ou saneamento", "28")
        ComboItem.add("99-Outros.", "99")

        ComboItem.Bind(combo)

        CriaComboSubClasseConsumo = True
    End Function

    ''' <summary>
    ''' Three single-digit values with no blank entry.
    ''' </summary>
    Public Function CriaComboTipoFaseLigacao(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        CriaComboTipoFaseLigacao = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ComboItem.add("1-Monofásico", "1")
        ComboItem.add("2-Bifásico", "2")
        ComboItem.add("3-Trifásico", "3")

        ComboItem.Bind(combo)

        CriaComboTipoFaseLigacao = True
    End Function

    ''' <summary>
    ''' The values "01" to "14" number the entries in order. The tension group letters, such as A1
    ''' or B4a, appear only in the display text.
    ''' </summary>
    Public Function CriaComboGrupoTensao(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        CriaComboGrupoTensao = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ComboItem.add("01-A1 - Alta Tensão (230kV ou mais)", "01")
        ComboItem.add("02-A2 - Alta Tensão (88 a 138kV)", "02")
        ComboItem.add("03-A3 - Alta Tensão (69kV)", "03")
        ComboItem.add("04-A3a - Alta Tensão (30kV a 44kV)", "04")
        ComboItem.add("05-A4 - Alta Tensão (2,3kV a 25kV)", "05")
        ComboItem.add("06-AS - Alta Tensão Subterrâneo", "06")
        ComboItem.add("07-B1 - Residencial", "07")
        ComboItem.add("08-B1 - Residencial Baixa Renda", "08")
        ComboItem.add("09-B2 - Rural", "09")
        ComboItem.add("10-B2 - Cooperativa de Eletrificação Rural", "10")
        ComboItem.add("11-B2 - Serviço Público de Irrigação", "11")
        ComboItem.add("12-B3 - Demais Classes", "12")
        ComboItem.add("13-B4a - Iluminação Pública - rede de distribuição", "13")
        ComboItem.add("14-B4b - Iluminação Pública - bulbo de lâmpada", "14")

        ComboItem.Bind(combo)

        CriaComboGrupoTensao = True
    End Function

    ''' <summary>
    ''' The display texts here use an en dash after the code. The values are plain digit strings
    ''' like in the other lists.
    ''' </summary>
    Public Function CriaComboModalidadeTarifa(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        ' The result is set to False first and to True at the end, as in the other list builders.
        CriaComboModalidadeTarifa = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ComboItem.add("01–Convencional Monômia", "01")
        ComboItem.add("02–Convencional Binômia", "02")
        ComboItem.add("03–Horária Azul", "03")
        ComboItem.add("04–Horária Azul APE", "04")
        ComboItem.add("05–Horária Verde", "05")
        ComboItem.add("06–Horária Verde APE", "06")
        ComboItem.add("07–Horária Branca", "07")
        ComboItem.add("08–Pré-pagamento", "08")
        ComboItem.add("09–Geração", "09")
        ComboItem.add("10–Distribuição", "10")

        ComboItem.Bind(combo)

        CriaComboModalidadeTarifa = True
    End Function

    ''' <summary>
    ''' Entries "01", "02" and "05" use an en dash after the code, while "03" and "04" use a hyphen.
    ''' Code that takes the code back out of the display text cannot rely on one separator.
    ''' </summary>
    Public Function CriaComboMotivoSubstituicao(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        CriaComboMotivoSubstituicao = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ComboItem.add("01–Erro de Leitura", "01")
        ComboItem.add("02–Erro de Preço ou Erro de Tarifa", "02")
        ComboItem.add("03-Decisão Judicial", "03")
        ComboItem.add("04-Erro Cadastral", "04")
        ComboItem.add("05–Erro de Tributação", "05")

        ComboItem.Bind(combo)

        CriaComboMotivoSubstituicao = True
    End Function

    ''' <summary>
    ''' Seven single-digit values with no blank entry, bound to the ComboBox without the grid-column
    ''' branch.
    ''' </summary>
    Public Function CriaComboTipoServicoUtilizado(ByRef combo As System.Windows.Forms.ComboBox) As Boolean
        CriaComboTipoServicoUtilizado = False
        Dim ComboItem As New TORROREXFuncoes.ComboItem

        ComboItem.add("1-Telefonia", "1")
        ComboItem.add("2-Comunicação de dados", "2")
        ComboItem.add("3-TV por Assinatura", "3")
        ComboItem.add("4-Provimento de acesso à Internet", "4")
        ComboItem.add("5-Multimídia", "5")
        ComboItem.add("6-Outros", "6")
        ComboItem.add("7-Varios", "7")

        ' Bound straight to the ComboBox argument, with no check for Nothing.
        ComboItem.Bind(combo)

        CriaComboTipoServicoUtilizado = True
    End Function

    Public Sub PopulaComboSerieNF3e(ByRef combobox As System.Windows.Forms.ToolStripComboBox, caixaentrada As String)
        ' The items are cleared before the Try block, so the list is empty if the query later
        ' fails.
        combobox.Items.Clear()

        Try
            ' Same open-if-closed pattern as the other methods. The Finally block closes the
            ' connection.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' DISTINCT with ORDER BY gives each series once, in the server's text order, so "10"
            ' sorts before "2".
            SQL = "select distinct Serie"

            SQL += " from RFDNF3e with (nolock) "

            SQL += " where CaixaEntrada = " & Funcoes.aspas(caixaentrada)

            SQL += " order by Serie"

            cmd.CommandText = SQL
            ' The series are read through the shared RS reader, which is closed before the method
            ' ends on the success path.
            RS = cmd.ExecuteReader

            combobox.Items.Add("<todos>")
            Do While RS.Read
                ' Each series is trimmed, so a padded stored series appears here without its
                ' spaces.
                combobox.Items.Add(RS.Item("Serie").ToString.Trim)
            Loop
            RS.Close()

        Catch ex As OleDbException

            ' Unlike the grid and load methods, errors here are shown in a message box and not
            ' thrown, so the caller continues with an empty or partly filled list.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")

        Catch ex As Exception

            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")

        Finally
            ' Runs after the message box is closed, so the connection is released on every path.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Lists invoices of one inbox for the tax integration screen. Unlike PopulaGridNotas,
    ''' direction is decided by comparing CaixaEntrada with the emitter, not by the TipoEntrada or
    ''' TipoSaida markers.
    ''' </summary>
    Public Sub PopulaGridNF3eIntFiscal(ByRef DataGridView1 As System.Windows.Forms.DataGridView, _
                                      ByVal MySettingsCaixaEntradaCorrente As String, _
                                      ByVal DataInicio As String, ByVal DataFinal As String, ByVal TipoMovimento As String, _
                                      ByVal FiltroRazaoSocial As String, ByVal NumeroEspecifico As String)
        Try
            ' Clearing the binding, rows and columns first means a failed search leaves an empty
            ' grid, not the previous result.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows().Clear()
            DataGridView1.Columns().Clear()

            ' The connection stays open only for the Fill below and is closed in the Finally
            ' block.
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT "

            ' The selected columns are fewer than in PopulaGridNotas. There is no series, no
            ' recipient state and no user name join.
            SQL += "e.NumeroNF3e,"
            SQL += "e.DataHoraEmissao,"
            SQL += "e.CNPJCPFDestinatario,"
            SQL += "e.RazaoSocialDestinatario,"
            SQL += "e.ValorTotal,"
            SQL += "e.ChaveAcessoNF3e,"
            SQL += "e.Status,"
            SQL += "e.DataHoraImpSPED,"
            SQL += "e.UsuarioImpSPED,"
            SQL += "e.CNPJCPFEmitente,"
            SQL += "e.RazaoSocialEmitente"
            ' The query has no ORDER BY, so rows come back in whatever order the server returns
            ' them.
            SQL += " FROM RFDNF3e e with (nolock)"

            ' The current inbox value is always applied, in the same way as CaixaEntrada in
            ' PopulaGridNotas.
            SQL += " where e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            ' The start date is sent with no time part, unlike PopulaGridNotas, which spells out
            ' 00:00:00. The same culture separator rules for "/" apply.
            SQL += " AND e.DataHoraEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
            ' The end bound is the last second of DataFinal, matching the end bound used in
            ' PopulaGridNotas.
            SQL += " AND e.DataHoraEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd 23:59:59"))

            ' "S" keeps invoices issued by the inbox itself and "E" keeps invoices from other
            ' emitters. Any other value adds no direction condition.
            If TipoMovimento.Trim.Length <> 0 Then
                If TipoMovimento = "S" Then
                    ' Exit invoices are those whose emitter equals the inbox, whatever the stored
                    ' TipoSaida marker says.
                    SQL += " and e.CaixaEntrada = e.CNPJCPFEmitente"
                Else
                    ' Only "E" adds the entry condition. Lowercase or other text leaves the
                    ' direction unfiltered.
                    If TipoMovimento = "E" Then SQL += " and e.CaixaEntrada <> e.CNPJCPFEmitente"
                End If
            End If

            ' Only one number is accepted here. Val stops at the first character it cannot read,
            ' so "12,15" filters on 12.
            If NumeroEspecifico.Trim.Length <> 0 Then SQL += " and e.NumeroNF3e  = " & Val(NumeroEspecifico.Trim)
            ' Single quotes are doubled and "*" becomes the LIKE wildcard "%". Without a "*" the
            ' pattern has no wildcard and matches the whole name exactly, for example "ABC*"
            ' becomes 'ABC%'. "_" and "[" keep their LIKE meaning.
            If FiltroRazaoSocial.Trim.Length <> 0 Then SQL += " and e.RazaoSocialDestinatario like '" & FiltroRazaoSocial.Replace("'", "''").Replace("*", "%") & "'"

            ' The finished query goes onto the shared command, which the field adapter reads
            ' through SelectCommand.
            cmd.CommandText = SQL
            ' Setting SelectCommand on every call keeps the field adapter pointed at the shared
            ' cmd, even if a caller has changed it.
            dtAdapter.SelectCommand = cmd

            ' Clear removes the rows of every table in the field DataSet but keeps the tables.
            ' Fill then refills "Tabela", so rows from the previous search do not pile up.
            DataSet.Clear()
            ' Fill maps the result into "Tabela", adding any columns it lacks. The DataSet object
            ' bound to the grid stays the same between calls.
            dtAdapter.Fill(DataSet, "Tabela")
            DataGridView1.DataSource = DataSet
            ' Rebinding to the same DataSet and "Tabela" after the columns were cleared makes the
            ' grid build its columns again from this result.
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException

            ' As in PopulaGridNotas, only the message text is carried, with the database prefix.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Catch ex As Exception

            ' CDate failures on DataInicio or DataFinal end up here, because they are not
            ' OleDbException.
            Throw New Exception("Mensagem do Processamento: " & ex.Message)

        Finally
            ' Closes the shared connection on success and failure alike, so the next method on
            ' this instance starts from a closed connection.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
