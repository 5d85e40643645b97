' Loads NFCom documents stored in the RFDNFCom and RFDNFComItem tables over one shared OleDb
' connection and shows them in Windows Forms controls. The grid methods build a filtered SQL
' string, fill a DataSet and bind it to a DataGridView. PopulaDadosGeralNota reads one header row
' into the public string fields, returns its items as a "TabItens" table and fetches the XML text
' through NFComLida. CriaColunasDataGridItens defines item-grid columns whose DataPropertyName
' values match the TabItens column names, and the CriaCombo functions supply the code lists for
' its combo columns and for form ComboBoxes. Every query method opens the connection only when it
' is closed, reuses the single command and closes the connection in its Finally block.
Imports System.Data.OleDb
Imports TORROREXFuncoes

''' <summary>
''' Holds one NFCom header as text fields, plus the connection, command and reader shared by all
''' query methods. Because cmd, RS, SQL and the DataSet are instance fields, calls on the same
''' instance must not overlap.
''' </summary>
Public Class ArquivoNFCom

    ''' <summary>
    ''' Helper whose aspas method wraps every text value concatenated into the SQL strings below.
    ''' </summary>
    Private Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Left closed between calls: each method opens it on entry if needed and closes it in Finally,
    ''' so a caller that opens it beforehand will find it closed afterwards.
    ''' </summary>
    Public DB As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Bound to DB once in the constructor. Each method overwrites CommandText before executing, so
    ''' nothing from an earlier query carries over.
    ''' </summary>
    Private cmd As New OleDbCommand
    Private objTran As OleDb.OleDbTransaction

    ''' <summary>
    ''' Used only by PopulaGridNFComIntFiscal. The grid it fills stays bound to this instance, and
    ''' it is cleared rather than replaced on each call.
    ''' </summary>
    Private DataSet As New DataSet
    Private dtAdapter As New System.Data.OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Shared reader. It must be closed before cmd runs another ExecuteReader on the same
    ''' connection, which is why PopulaDadosGeralNota closes it between the header and item queries.
    ''' </summary>
    Private RS As OleDb.OleDbDataReader
    ''' <summary>
    ''' Rebuilt from scratch by each query method: the first assignment replaces the old text and
    ''' the later += calls append filters.
    ''' </summary>
    Private SQL As String

    ''' <summary>
    ''' Filled during PopulaDadosGeralNota after the NFComLida call. When it is not blank and lacks
    ''' an XML declaration, one is put in front of it.
    ''' </summary>
    Public ConteudoXML As String = ""

    ''' <summary>
    ''' PopulaGridNotas takes parameters named CaixaEntrada and Status, which shadow these fields,
    ''' so those fields are neither read nor written there. PopulaDadosGeralNota sets Status from
    ''' the database row.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Set by PopulaDadosGeralNota from the row's "X" markers. At most one of the two is True, and
    ''' entry wins when both columns hold "X".
    ''' </summary>
    Public TipoEntrada As Boolean = False
    Public TipoSaida As Boolean = False
    Public Status As String = ""

    Public ChaveAcessoNFCom As String = ""
    Public Serie As String = ""
    Public NumeroNFCom As String = ""
    ''' <summary>
    ''' Holds text formatted as dd/MM/yyyy HH:mm:ss, not a Date. The same is true of the contingency
    ''' and recording timestamps.
    ''' </summary>
    Public DataHoraEmissao As String = ""
    Public FinalidadeNFCom As String = ""
    Public TipoFaturamentoNFCom As String = ""
    Public IndicadorServicoPrePago As String = ""
    Public DataHoraContingencia As String = ""
    Public JustificativaContingencia As String = ""

    Public CNPJCPFEmitente As String = ""
    Public RazaoSocialEmitente As String = ""
    Public IEEmitente As String = ""
    Public CRTEmitente As String = ""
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
    Public EnderecoDestinatario As String = ""
    Public NroDestinatario As String = ""
    Public ComplementoDestinatario As String = ""
    Public BairroDestinatario As String = ""
    Public CodigoCidadeDestinatario As String = ""
    Public CidadeDestinatario As String = ""
    Public CEPDestinatario As String = ""
    Public UFDestinatario As String = ""

    Public IdentificacaoAssinante As String = ""
    Public TipoAssinante As String = ""
    Public TipoServicoUtilizado As String = ""

    Public ChaveAcessoNFComReferenciada As String = ""
    Public CNPJEmitenteNFReferenciada As String = ""
    Public ModeloNFReferenciada As String = ""
    Public SerieNFReferenciada As String = ""
    Public NumeroNFReferenciada As String = ""
    Public CompetenciaEmissaoNFReferenciada As String = ""
    Public Hash115NFReferenciada As String = ""
    Public MotivoSubstituicaoNFReferenciada As String = ""

    ''' <summary>
    ''' Totals are kept as text with two decimals, produced by Format in PopulaDadosGeralNota. Some
    ''' of them go through Val first, so a NULL column in that group shows as 0.00.
    ''' </summary>
    Public TotalProduto As String = ""
    Public TotalBaseICMS As String = ""
    Public TotalICMS As String = ""
    Public TotalICMSDesonerado As String = ""
    Public TotalFCP As String = ""
    Public TotalCOFINS As String = ""
    Public TotalPIS As String = ""
    Public TotalFUNTTEL As String = ""
    Public TotalFUST As String = ""
    Public TotalPISRetido As String = ""
    Public TotalCOFINSRetido As String = ""
    Public TotalCSLLRetida As String = ""
    Public TotalIRRFRetido As String = ""
    Public TotalDesconto As String = ""
    Public TotalOutros As String = ""
    Public ValorTotal As String = ""

    ''' <summary>
    ''' The invoice dates are stored as dd/MM/yyyy text. They are assigned only when the column is
    ''' not NULL; otherwise they keep whatever an earlier load left in them.
    ''' </summary>
    Public CompetenciaFatura As String = ""
    Public DataVencimentoFatura As String = ""
    Public DataPeriodoUsoInicialFatura As String = ""
    Public DataPeriodoUsoFinalFatura As String = ""

    Public EnderecoFatura As String = ""
    Public NroEnderecoFatura As String = ""
    Public ComplementoFatura As String = ""
    Public BairroFatura As String = ""
    Public CodigoCidadeFatura As String = ""
    Public CidadeFatura As String = ""
    Public CEPFatura As String = ""
    Public UFFatura As String = ""

    Public autXML As String = ""
    Public ObsFisco As String = ""
    Public ObsContribuinte1 As String = ""
    Public ObsContribuinte2 As String = ""
    Public ObsContribuinte3 As String = ""
    Public ObsContribuinte4 As String = ""
    Public ObsContribuinte5 As String = ""

    ''' <summary>
    ''' Timestamps for recording and for SPED import and exclusion, each formatted as dd/MM/yyyy
    ''' HH:mm:ss. Each is left unchanged when its column is NULL.
    ''' </summary>
    Public DataHoraGravacao As String = ""
    Public DataHoraImpSPED As String = ""
    Public UsuarioImpSPED As String = ""
    Public DataHoraUltimaExclusaoSPED As String = ""

    ''' <summary>
    ''' Takes the connection string from application settings and attaches the shared command to
    ''' that connection once. The connection is not opened here.
    ''' </summary>
    Public Sub New()
        DB.ConnectionString = My.Settings.ConnectionStringDB
        Me.cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Fills DataGridView1 with NFCom headers for one inbox (CaixaEntrada). Optional filters cover
    ''' status, movement type, an emission date range, series, one number or a comma-separated list
    ''' of numbers, and product codes found among the items. Status "&lt;" turns off the status
    ''' filter. A blank TipoMovimento, SerieEspecifico, NumeroEspecifico or FiltroProduto adds no
    ''' condition. Database errors come back as a new Exception whose message starts "Aviso do Banco
    ''' de Dados:"; other errors start "Mensagem do Processamento:". The original exception is not
    ''' attached.
    ''' </summary>
    Public Sub PopulaGridNotas(ByRef DataGridView1 As DataGridView _
                                    , ByVal Status As String _
                                    , ByVal SerieEspecifico As String _
                                    , ByVal NumeroEspecifico As String _
                                    , ByVal CaixaEntrada As String _
                                    , ByVal DataInicio As String _
                                    , ByVal DataFinal As String _
                                    , ByVal TipoMovimento As String _
                                    , Optional FiltroProduto As String = "")
        Dim NumeroNota() As String
        Dim wNota As String
        Dim wNum As Integer
        Dim DadosProduto() As String
        Dim wCodProduto As String
        Dim wCod As Integer

        Try

            ' The DataSource is cleared first because Rows.Clear is not allowed on a bound grid.
            ' Clearing the columns lets the grid take its columns from the new result.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If Me.DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT "
            SQL += " n.Serie,"
            SQL += " n.NumeroNFCom,"
            SQL += " n.DataHoraEmissao,"
            SQL += " n.ValorTotal,"
            SQL += " n.ChaveAcessoNFCom,"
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
            ' Gives the user's name from Usuario the column alias IdentificaoUsuarioImpSPED, so it
            ' sits next to the raw CPF stored in UsuarioImpSPED.
            SQL += " IdentificaoUsuarioImpSPED = u.nome"
            ' The nolock hints let SQL Server read without taking shared locks, so the list can
            ' include rows still being written by another transaction.
            SQL += " FROM RFDNFCom n with (nolock) "
            ' LEFT JOIN keeps notes with no matching user, whose name comes back NULL. The length
            ' test stops a blank CPF in Usuario from matching notes whose UsuarioImpSPED is blank.
            SQL += " LEFT JOIN Usuario u with (NOLOCK) ON (u.cpf=n.UsuarioImpSPED) AND len(rtrim(u.cpf))>0 "
            SQL += " WHERE n.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' "<" is the only value that skips this condition; any other value, even an empty
            ' string, is compared as an exact status.
            If Status <> "<" Then
                SQL += " AND n.Status = " & Funcoes.aspas(Status)
            End If

            If TipoMovimento.Trim.Length <> 0 Then
                ' "S" selects rows flagged TipoSaida = 'X'. Any other non-blank value, not only
                ' "E", selects TipoEntrada = 'X'.
                If TipoMovimento = "S" Then
                    SQL += " AND n.TipoSaida = 'X'"
                Else
                    SQL += " AND n.TipoEntrada = 'X'"
                End If
            End If

            ' CDate parses the caller's date text and throws on invalid input, which the outer
            ' Catch wraps. The start bound is midnight and the end bound is 23:59:59, so both days
            ' are included and equal dates cover one whole day.
            SQL += " AND n.DataHoraEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd 00:00:00"))
            SQL += " AND n.DataHoraEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd 23:59:59"))

            If SerieEspecifico.Trim.Length <> 0 Or NumeroEspecifico.Trim.Length <> 0 Then
                If SerieEspecifico.Trim.Length <> 0 Then
                    SQL += " AND n.Serie     = " & Funcoes.aspas(SerieEspecifico.Trim)
                End If
                If NumeroEspecifico.Trim.Length <> 0 Then
                    NumeroNota = NumeroEspecifico.Trim().Split(",")
                    ' A single entry is passed through Val on the whole trimmed text, so "15"
                    ' gives NumeroNFCom = 15 and text that does not start with digits gives = 0.
                    If NumeroNota.Count = 1 Then
                        SQL += " AND n.NumeroNFCom  = " & Val(NumeroEspecifico.Trim)
                    Else
                        wNota = ""
                        ' Several entries are each reduced with Val, and zeros are dropped. For
                        ' "10, 12,abc" the values are 10, 12 and 0, so wNota becomes "10,12,"
                        ' before the trim.
                        For wNum = 0 To NumeroNota.Count - 1
                            If Val(NumeroNota(wNum).Trim) <> 0 Then
                                wNota += Val(NumeroNota(wNum).Trim) & ","
                            End If
                        Next
                        ' Mid removes the trailing comma, turning "10,12," into "10,12" for the IN
                        ' list. When every entry gives zero, for example "abc,0", no number
                        ' condition is added at all.
                        If wNota.Trim.Length <> 0 Then
                            wNota = Mid(wNota, 1, Len(wNota) - 1)
                            SQL += " AND n.NumeroNFCom IN (" & wNota & ")"
                        End If
                    End If
                End If

                If SerieEspecifico.Trim.Length <> 0 And NumeroEspecifico.Trim.Length = 0 Then
                    SQL += " AND n.CNPJCPFEmitente = " & Funcoes.aspas(CaixaEntrada)
                End If
            End If

            ' Keeps a note only when at least one of its items, matched on inbox and access key,
            ' has one of the requested product codes. The note's own columns are not affected.
            If FiltroProduto.Trim.Length <> 0 Then
                SQL += " AND EXISTS (SELECT 1 FROM RFDNFComItem i with (nolock)"
                SQL += "   WHERE i.CaixaEntrada = n.CaixaEntrada"
                SQL += "   AND i.ChaveAcessoNFCom = n.ChaveAcessoNFCom"
                If FiltroProduto.Trim.Length <> 0 Then
                    DadosProduto = FiltroProduto.Trim().Split(",")
                    ' A single code is compared as exact text after trimming. The isnull maps
                    ' items with no code to an empty string.
                    If DadosProduto.Count = 1 Then
                        SQL += " AND (isnull(i.CodigoProduto, '')  = " & Funcoes.aspas(FiltroProduto.Trim) & ") "
                    Else
                        wCodProduto = ""
                        For wCod = 0 To DadosProduto.Count - 1
                            If Val(DadosProduto(wCod).Trim) <> 0 Then
                                wCodProduto += Funcoes.aspas(DadosProduto(wCod).Trim) & ","
                            End If
                        Next
                        If wCodProduto.Trim.Length <> 0 Then
                            wCodProduto = Mid(wCodProduto, 1, Len(wCodProduto) - 1)
                            SQL += " AND (isnull(i.CodigoProduto, '') IN (" & wCodProduto & "))"
                        End If
                    End If
                End If
                SQL += ")"
            End If
            ' Sorts by note number only, so when several series are listed their numbers are mixed
            ' together.
            SQL += " ORDER BY n.NumeroNFCom"

            Me.cmd.CommandText = SQL
            ' A new DataSet on each call means the grid never shows rows from a previous search,
            ' unlike PopulaGridNFComIntFiscal, which reuses the shared one.
            Dim t As New DataSet
            Dim da As New OleDbDataAdapter
            da.SelectCommand = Me.cmd
            da.Fill(t, "Tabela")
            DataGridView1.DataSource = t
            DataGridView1.DataMember = "Tabela"

        Catch ex2 As System.Data.OleDb.OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex2.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Runs on success and on failure alike, so the connection is never left open by this
            ' method.
            If Me.DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads one NFCom: callers must first set CNPJCPFEmitente, NumeroNFCom and Serie, which
    ''' together with CaixaEntrada form the WHERE clause. If a row is found, it copies the header
    ''' into the public fields, adds a "TabItens" table with its items to DataSetItens and fetches
    ''' the XML into ConteudoXML. If no row matches, fields, DataSetItens and ConteudoXML are left
    ''' as they were. DataSetItens must not already contain a "TabItens" table, or Tables.Add throws
    ''' and the error is wrapped as "Mensagem do Processamento".
    ''' </summary>
    Public Sub PopulaDadosGeralNota(ByRef DataSetItens As DataSet _
                                , ByVal CaixaEntrada As String _
                                   )
        Dim eof As Boolean = False

        Try

            If Me.DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT * "
            SQL += " FROM RFDNFCom n"

            SQL += " WHERE n.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND n.CNPJCPFEmitente  = " & Funcoes.aspas(CNPJCPFEmitente)
            ' Val turns the stored number text into a numeric literal, so "000123" matches 123 and
            ' non-numeric text matches 0.
            SQL += " AND n.NumeroNFCom  = " & Val(NumeroNFCom)
            SQL += " AND n.Serie = " & Funcoes.aspas(Serie)

            Me.cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            ' Only the first matching row is read; any further rows with the same key are ignored.
            If RS.Read Then
                Me.ChaveAcessoNFCom = RS("ChaveAcessoNFCom").ToString.Trim()
                Me.NumeroNFCom = RS("NumeroNFCom").ToString.Trim()
                Me.Serie = RS("Serie").ToString.Trim()
                Me.Status = RS("Status").ToString.Trim()
                ' Entry takes precedence: TipoSaida is only examined when TipoEntrada is not "X".
                ' Both flags are cleared first, so values from an earlier load do not carry over.
                Me.TipoEntrada = False
                Me.TipoSaida = False
                If RS("TipoEntrada").ToString.Trim() = "X" Then
                    Me.TipoEntrada = True
                ElseIf RS("TipoSaida").ToString.Trim() = "X" Then
                    Me.TipoSaida = True
                End If

                ' Format on the raw column value gives dd/MM/yyyy HH:mm:ss text, which is what the
                ' grids and forms show for the field.
                Me.DataHoraEmissao = Format(RS("DataHoraEmissao"), "dd/MM/yyyy HH:mm:ss")
                Me.FinalidadeNFCom = RS("FinalidadeNFCom").ToString.Trim()
                Me.TipoFaturamentoNFCom = RS("TipoFaturamentoNFCom").ToString.Trim()
                Me.IndicadorServicoPrePago = RS("IndicadorServicoPrePago").ToString.Trim()
                ' Contingency data is taken only when its timestamp is present. When it is NULL,
                ' the justification is not read either, and both fields keep their earlier values.
                If Not IsDBNull(RS("DataHoraContingencia")) Then
                    Me.DataHoraContingencia = Format(RS("DataHoraContingencia"), "dd/MM/yyyy HH:mm:ss")
                    Me.JustificativaContingencia = RS("JustificativaContingencia").ToString.Trim()
                End If

                ' ToString on a DBNull column gives an empty string, so NULL text columns in the
                ' lines below end up as "" rather than failing.
                Me.CNPJCPFEmitente = RS("CNPJCPFEmitente").ToString.Trim()
                Me.RazaoSocialEmitente = RS("RazaoSocialEmitente").ToString.Trim()
                Me.IEEmitente = RS("IEEmitente").ToString.Trim()
                Me.CRTEmitente = RS("IMEmitente").ToString.Trim()
                Me.EnderecoEmitente = RS("EnderecoEmitente").ToString.Trim()
                Me.NroEmitente = RS("NroEmitente").ToString.Trim()
                Me.BairroEmitente = RS("BairroEmitente").ToString.Trim()
                Me.ComplementoEmitente = RS("ComplementoEmitente").ToString.Trim()
                Me.CodigoCidadeEmitente = RS("CodigoCidadeEmitente").ToString.Trim()
                Me.CidadeEmitente = RS("CidadeEmitente").ToString.Trim()
                Me.CEPEmitente = RS("CEPEmitente").ToString.Trim()
                Me.UFEmitente = RS("UFEmitente").ToString.Trim()

                Me.CNPJCPFDestinatario = RS("CNPJCPFDestinatario").ToString.Trim()
                Me.RazaoSocialDestinatario = RS("RazaoSocialDestinatario").ToString.Trim()
                Me.idOutrosDestinatario = RS("idOutrosDestinatario").ToString.Trim()
                Me.indIEDestDestinatario = RS("indIEDestDestinatario").ToString.Trim()
                Me.IEDestinatario = RS("IEDestinatario").ToString.Trim()
                Me.IMDestinatario = RS("IMDestinatario").ToString.Trim()
                Me.EnderecoDestinatario = RS("EnderecoDestinatario").ToString.Trim()
                Me.NroDestinatario = RS("NroDestinatario").ToString.Trim()
                Me.BairroDestinatario = RS("BairroDestinatario").ToString.Trim()
                Me.ComplementoDestinatario = RS("ComplementoDestinatario").ToString.Trim()
                Me.CodigoCidadeDestinatario = RS("CodigoCidadeDestinatario").ToString.Trim()
                Me.CidadeDestinatario = RS("CidadeDestinatario").ToString.Trim()
                Me.CEPDestinatario = RS("CEPDestinatario").ToString.Trim()
                Me.UFDestinatario = RS("UFDestinatario").ToString.Trim()

                Me.IdentificacaoAssinante = RS("IdentificacaoAssinante").ToString.Trim()
                Me.TipoAssinante = RS("TipoAssinante").ToString.Trim()
                Me.TipoServicoUtilizado = RS("TipoServicoUtilizado").ToString.Trim()

                Me.ChaveAcessoNFComReferenciada = RS("ChaveAcessoNFComReferenciada").ToString.Trim()
                Me.CNPJEmitenteNFReferenciada = RS("CNPJEmitenteNFReferenciada").ToString.Trim()
                Me.ModeloNFReferenciada = RS("ModeloNFReferenciada").ToString.Trim()
                Me.SerieNFReferenciada = RS("SerieNFReferenciada").ToString.Trim()
                Me.NumeroNFReferenciada = RS("NumeroNFReferenciada").ToString.Trim()
                Me.CompetenciaEmissaoNFReferenciada = RS("CompetenciaEmissaoNFReferenciada").ToString.Trim()
                Me.Hash115NFReferenciada = RS("Hash115NFReferenciada").ToString.Trim()
                Me.MotivoSubstituicaoNFReferenciada = RS("MotivoSubstituicaoNFReferenciada").ToString.Trim()

                Me.CompetenciaFatura = RS("CompetenciaFatura").ToString.Trim()
                ' Each invoice date is formatted as dd/MM/yyyy only when it is not NULL.
                If Not IsDBNull(RS("DataVencimentoFatura")) Then
                    Me.DataVencimentoFatura = Format(RS("DataVencimentoFatura"), "dd/MM/yyyy")
                End If
                If Not IsDBNull(RS("DataPeriodoUsoInicialFatura")) Then
                    Me.DataPeriodoUsoInicialFatura = Format(RS("DataPeriodoUsoInicialFatura"), "dd/MM/yyyy")
                End If
                If Not IsDBNull(RS("DataPeriodoUsoFinalFatura")) Then
                    Me.DataPeriodoUsoFinalFatura = Format(RS("DataPeriodoUsoFinalFatura"), "dd/MM/yyyy")
                End If

                Me.EnderecoFatura = RS("EnderecoFatura").ToString.Trim()
                Me.NroEnderecoFatura = RS("NroEnderecoFatura").ToString.Trim()
                Me.BairroFatura = RS("BairroFatura").ToString.Trim()
                Me.ComplementoFatura = RS("ComplementoFatura").ToString.Trim()
                Me.CodigoCidadeFatura = RS("CodigoCidadeFatura").ToString.Trim()
                Me.CidadeFatura = RS("CidadeFatura").ToString.Trim()
                Me.CEPFatura = RS("CEPFatura").ToString.Trim()
                Me.UFFatura = RS("UFFatura").ToString.Trim()

                Me.autXML = RS("autXML").ToString.Trim()

                ' These totals are formatted straight from the column value. The ones that go
                ' through Val further down are first turned into text with any comma replaced by a
                ' dot, since Val only reads a dot as the decimal mark.
                Me.TotalProduto = Format(RS("TotalProduto"), "###########0.00")
                Me.TotalBaseICMS = Format(RS("TotalBaseICMS"), "###########0.00")
                Me.TotalICMS = Format(RS("TotalICMS"), "###########0.00")
                Me.TotalICMSDesonerado = Format(RS("TotalICMSDesonerado"), "###########0.00")
                ' Goes through text: "1234,5" becomes "1234.5", Val gives 1234.5, and Format gives
                ' 1234.50 with the current culture's decimal mark. A NULL column becomes "", Val
                ' gives 0 and the result is 0.00.
                Me.TotalFCP = Format(Val(RS("TotalFCP").ToString.Replace(",", ".")), "###########0.00")
                Me.TotalCOFINS = Format(Val(RS("TotalCOFINS").ToString.Replace(",", ".")), "###########0.00")
                Me.TotalPIS = Format(Val(RS("TotalPIS").ToString.Replace(",", ".")), "###########0.00")
                Me.TotalFUNTTEL = Format(RS("TotalFUNTTEL"), "###########0.00")
                Me.TotalFUST = Format(RS("TotalFUST"), "###########0.00")
                Me.TotalPISRetido = Format(Val(RS("TotalPISRetido").ToString.Replace(",", ".")), "###########0.00")
                Me.TotalCOFINSRetido = Format(Val(RS("TotalCOFINSRetido").ToString.Replace(",", ".")), "###########0.00")
                Me.TotalCSLLRetida = Format(Val(RS("TotalCSLLRetida").ToString.Replace(",", ".")), "###########0.00")
                Me.TotalIRRFRetido = Format(Val(RS("TotalIRRFRetido").ToString.Replace(",", ".")), "###########0.00")
                Me.TotalDesconto = Format(RS("TotalDesconto"), "###########0.00")
                Me.TotalOutros = Format(RS("TotalOutros"), "###########0.00")
                Me.ValorTotal = Format(RS("ValorTotal"), "###########0.00")

                Me.ObsFisco = RS("ObsFisco").ToString.Trim()
                Me.ObsContribuinte1 = RS("ObsContribuinte1").ToString.Trim()
                Me.ObsContribuinte2 = RS("ObsContribuinte2").ToString.Trim()
                Me.ObsContribuinte3 = RS("ObsContribuinte3").ToString.Trim()
                Me.ObsContribuinte4 = RS("ObsContribuinte4").ToString.Trim()
                Me.ObsContribuinte5 = RS("ObsContribuinte5").ToString.Trim()

                ' The three SPED and recording timestamps follow the same NULL rule as the
                ' contingency date: a NULL column keeps the previous field value.
                If Not IsDBNull(RS("DataHoraGravacao")) Then Me.DataHoraGravacao = Format(RS("DataHoraGravacao"), "dd/MM/yyyy HH:mm:ss")
                If Not IsDBNull(RS("DataHoraImpSPED")) Then Me.DataHoraImpSPED = Format(RS("DataHoraImpSPED"), "dd/MM/yyyy HH:mm:ss")
                Me.UsuarioImpSPED = RS("UsuarioImpSPED").ToString.Trim()
                If Not IsDBNull(RS("DataHoraUltimaExclusaoSPED")) Then Me.DataHoraUltimaExclusaoSPED = Format(RS("DataHoraUltimaExclusaoSPED"), "dd/MM/yyyy HH:mm:ss")

                ' Closed here because the same command and connection run the item query next, and
                ' a second reader cannot be opened while this one is open.
                RS.Close()

                ' Columns are added without a type, so each one holds strings; every numeric value
                ' below is stored as already-formatted text. These names are the DataPropertyName
                ' values used by CriaColunasDataGridItens.
                Dim dtItem As New DataTable("TabItens")

                dtItem.Columns.Add("Sequencial")
                dtItem.Columns.Add("CodigoProduto")
                dtItem.Columns.Add("Descricao")
                dtItem.Columns.Add("CodigoClassificacao")
                dtItem.Columns.Add("CFOPItem")
                dtItem.Columns.Add("UnidadeMedida")
                dtItem.Columns.Add("QtdeFaturada")
                dtItem.Columns.Add("ValUni")
                dtItem.Columns.Add("ValDesconto")
                dtItem.Columns.Add("ValOutro")
                dtItem.Columns.Add("ValTot")
                dtItem.Columns.Add("infAdProd")
                dtItem.Columns.Add("Tributacao")
                dtItem.Columns.Add("ValorBaseICMS")
                dtItem.Columns.Add("AliquotaICMS")
                dtItem.Columns.Add("ReducaoBaseICMS")
                dtItem.Columns.Add("ValorICMS")
                dtItem.Columns.Add("ValorFCP")
                dtItem.Columns.Add("AliquotaFCP")
                dtItem.Columns.Add("ValorICMSDesonerado")
                dtItem.Columns.Add("cBenef")
                dtItem.Columns.Add("indSN")
                dtItem.Columns.Add("UFDestino")
                dtItem.Columns.Add("ValorBaseICMSUFDestino")
                dtItem.Columns.Add("ValorICMSUFDestino")
                dtItem.Columns.Add("AliquotaUFDestino")
                dtItem.Columns.Add("AliquotaFCPUFDestino")
                dtItem.Columns.Add("ValorFCPUFDestino")
                dtItem.Columns.Add("ValorICMSUFEmissao")
                dtItem.Columns.Add("TributacaoPIS")
                dtItem.Columns.Add("ValorBasePIS")
                dtItem.Columns.Add("AliquotaPIS")
                dtItem.Columns.Add("ValorPIS")
                dtItem.Columns.Add("TributacaoCOFINS")
                dtItem.Columns.Add("ValorBaseCOFINS")
                dtItem.Columns.Add("AliquotaCOFINS")
                dtItem.Columns.Add("ValorCOFINS")
                dtItem.Columns.Add("ValorBaseFUST")
                dtItem.Columns.Add("AliquotaFUST")
                dtItem.Columns.Add("ValorFUST")
                dtItem.Columns.Add("ValorBaseFUNTTEL")
                dtItem.Columns.Add("AliquotaFUNTTEL")
                dtItem.Columns.Add("ValorFUNTTEL")
                dtItem.Columns.Add("ValorPISRetido")
                dtItem.Columns.Add("ValorCOFINSRetido")
                dtItem.Columns.Add("ValorCSLLRetida")
                dtItem.Columns.Add("ValorBaseIRRF")
                dtItem.Columns.Add("ValorIRRFRetido")

                ' Items are found by inbox and access key, the key just read from the header,
                ' rather than by series and number. Sorting by Sequencial keeps item order stable
                ' in the grid.
                SQL = "SELECT * "
                SQL += " FROM RFDNFComItem i (nolock)"
                SQL += " WHERE i.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " AND i.ChaveAcessoNFCom = " & Funcoes.aspas(ChaveAcessoNFCom)
                SQL += " ORDER by i.Sequencial"

                Me.cmd.CommandText = SQL

                RS = cmd.ExecuteReader
                While RS.Read
                    Dim r As DataRow = dtItem.NewRow()

                    ' Text columns are copied trimmed. Numeric columns use the comma-to-dot plus
                    ' Val path, with a fixed number of decimals per column.
                    r("Sequencial") = RS("Sequencial").ToString.Trim()
                    r("CodigoProduto") = RS("CodigoProduto").ToString.Trim()
                    r("Descricao") = RS("Descricao").ToString.Trim()
                    r("CodigoClassificacao") = RS("CodigoClassificacao").ToString.Trim()
                    r("CFOPItem") = RS("CFOPItem").ToString.Trim()
                    r("UnidadeMedida") = RS("UnidadeMedida").ToString.Trim()
                    ' Quantity keeps four decimals and unit value eight. A stored "2,5" becomes
                    ' 2.5000 and an empty value becomes 0.0000.
                    r("QtdeFaturada") = Format(Val(RS("QtdeFaturada").ToString.Replace(",", ".")), "###########0.0000")
                    r("ValUni") = Format(Val(RS("ValUni").ToString.Replace(",", ".")), "###########0.00000000")
                    r("ValDesconto") = Format(Val(RS("ValDesconto").ToString.Replace(",", ".")), "###########0.00")
                    r("ValOutro") = Format(Val(RS("ValOutro").ToString.Replace(",", ".")), "###########0.00")
                    ' The line total keeps eight decimals, as do the retained-tax values further
                    ' down, unlike the two used for most tax values.
                    r("ValTot") = Format(Val(RS("ValTot").ToString.Replace(",", ".")), "###########0.00000000")
                    r("infAdProd") = RS("infAdProd").ToString.Trim()
                    r("Tributacao") = RS("Tributacao").ToString.Trim()
                    r("ValorBaseICMS") = Format(Val(RS("ValorBaseICMS").ToString.Replace(",", ".")), "###########0.00")
                    r("AliquotaICMS") = Format(Val(RS("AliquotaICMS").ToString.Replace(",", ".")), "###########0.00")
                    r("ReducaoBaseICMS") = Format(Val(RS("ReducaoBaseICMS").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorICMS") = Format(Val(RS("ValorICMS").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorFCP") = Format(Val(RS("ValorFCP").ToString.Replace(",", ".")), "###########0.00")
                    r("AliquotaFCP") = Format(Val(RS("AliquotaFCP").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorICMSDesonerado") = Format(Val(RS("ValorICMSDesonerado").ToString.Replace(",", ".")), "###########0.00")
                    r("cBenef") = RS("cBenef").ToString.Trim()
                    r("indSN") = RS("indSN").ToString.Trim()
                    r("UFDestino") = RS("UFDestino").ToString.Trim()
                    r("ValorBaseICMSUFDestino") = Format(Val(RS("ValorBaseICMSUFDestino").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorICMSUFDestino") = Format(Val(RS("ValorICMSUFDestino").ToString.Replace(",", ".")), "###########0.00")
                    r("AliquotaUFDestino") = Format(Val(RS("AliquotaUFDestino").ToString.Replace(",", ".")), "###########0.00")
                    r("AliquotaFCPUFDestino") = Format(Val(RS("AliquotaFCPUFDestino").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorFCPUFDestino") = Format(Val(RS("ValorFCPUFDestino").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorICMSUFEmissao") = Format(Val(RS("ValorICMSUFEmissao").ToString.Replace(",", ".")), "###########0.00")
                    r("TributacaoPIS") = RS("TributacaoPIS").ToString.Trim()
                    r("ValorBasePIS") = Format(Val(RS("ValorBasePIS").ToString.Replace(",", ".")), "###########0.00")
                    r("AliquotaPIS") = Format(Val(RS("AliquotaPIS").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorPIS") = Format(Val(RS("ValorPIS").ToString.Replace(",", ".")), "###########0.00")
                    r("TributacaoCOFINS") = RS("TributacaoCOFINS").ToString.Trim()
                    r("ValorBaseCOFINS") = Format(Val(RS("ValorBaseCOFINS").ToString.Replace(",", ".")), "###########0.00")
                    r("AliquotaCOFINS") = Format(Val(RS("AliquotaCOFINS").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorCOFINS") = Format(Val(RS("ValorCOFINS").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorBaseFUST") = Format(Val(RS("ValorBaseFUST").ToString.Replace(",", ".")), "###########0.00")
                    r("AliquotaFUST") = Format(Val(RS("AliquotaFUST").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorFUST") = Format(Val(RS("ValorFUST").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorBaseFUNTTEL") = Format(Val(RS("ValorBaseFUNTTEL").ToString.Replace(",", ".")), "###########0.00")
                    r("AliquotaFUNTTEL") = Format(Val(RS("AliquotaFUNTTEL").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorFUNTTEL") = Format(Val(RS("ValorFUNTTEL").ToString.Replace(",", ".")), "###########0.00")
                    r("ValorPISRetido") = Format(Val(RS("ValorPISRetido").ToString.Replace(",", ".")), "###########0.00000000")
                    r("ValorCOFINSRetido") = Format(Val(RS("ValorCOFINSRetido").ToString.Replace(",", ".")), "###########0.00000000")
                    r("ValorCSLLRetida") = Format(Val(RS("ValorCSLLRetida").ToString.Replace(",", ".")), "###########0.00000000")
                    r("ValorBaseIRRF") = Format(Val(RS("ValorBaseIRRF").ToString.Replace(",", ".")), "###########0.00000000")
                    r("ValorIRRFRetido") = Format(Val(RS("ValorIRRFRetido").ToString.Replace(",", ".")), "###########0.00000000")

                    ' An item with NULL in every column still produces a row, with blank texts and
                    ' zero amounts.
                    dtItem.Rows.Add(r)
                End While
                RS.Close()

                ' The table is added only on the path where a header row was found, so after a
                ' miss the caller's DataSet has no "TabItens".
                DataSetItens.Tables.Add(dtItem)

                Dim lnota As New NFComLida
                ' Receives the shared command, the access key just read and ConteudoXML. The check
                ' that follows works on whatever ConteudoXML holds after this call.
                lnota.ARCHIVE_XMLNFCom(Me.cmd, Me.ChaveAcessoNFCom, Me.ConteudoXML)
                Dim wTagAbertura As String = "<?xml version=""1.0"" encoding=""UTF-8""?>"
                ' A blank ConteudoXML is left blank. A non-blank one without "<?xml version" gets
                ' the UTF-8 declaration put in front, so text that already has a declaration is
                ' never given a second one.
                If Me.ConteudoXML.Trim.Length <> 0 Then
                    If Me.ConteudoXML.IndexOf("<?xml version") < 0 Then
                        Me.ConteudoXML = wTagAbertura & Me.ConteudoXML
                    End If
                End If
            End If
            RS.Close()
        Catch ex2 As System.Data.OleDb.OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex2.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If Me.DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the item grid's columns by hand so they follow a fixed order with readable headers.
    ''' Each DataPropertyName matches a column of the "TabItens" table from PopulaDadosGeralNota, so
    ''' call this before binding that table. The grid's DataSource is cleared first, because
    ''' Rows.Clear is not allowed on a bound grid.
    ''' </summary>
    Public Sub CriaColunasDataGridItens(ByRef DataGridItens As DataGridView)
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()

        DataGridItens.Columns.Add("Sequencial", "Seq")
        DataGridItens.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridItens.Columns.Add("CodigoProduto", "Codigo")
        DataGridItens.Columns("CodigoProduto").DataPropertyName = "CodigoProduto"
        DataGridItens.Columns.Add("Descricao", "Descrição")
        DataGridItens.Columns("Descricao").DataPropertyName = "Descricao"
        DataGridItens.Columns.Add("CodigoClassificacao", "Classificação")
        DataGridItens.Columns("CodigoClassificacao").DataPropertyName = "CodigoClassificacao"
        DataGridItens.Columns.Add("CFOPItem", "CFOP")
        DataGridItens.Columns("CFOPItem").DataPropertyName = "CFOPItem"

        ' Nothing is passed for the ComboBox, so the CriaCombo function takes its grid-column
        ' branch and binds its list to this column.
        Dim cmbUnidadeMedida As New DataGridViewComboBoxColumn
        Me.CriaComboUnidadeMedida(cmbUnidadeMedida, Nothing)
        cmbUnidadeMedida.Name = "UnidadeMedida"
        cmbUnidadeMedida.HeaderText = "Unidade de Medida"
        ' DisplayMember and ValueMember name the members of each list entry that are shown and
        ' stored. The stored value must equal the text held in the table column.
        cmbUnidadeMedida.DisplayMember = "getText"
        cmbUnidadeMedida.ValueMember = "getValue"
        cmbUnidadeMedida.DataPropertyName = "UnidadeMedida"
        ' A combo cell whose value is not in its list raises the grid's DataError event. Unit of
        ' measure has no blank entry, so an item whose UnidadeMedida is empty or outside 1 to 4
        ' will trigger that event.
        DataGridItens.Columns.Add(cmbUnidadeMedida)
        DataGridItens.Columns("UnidadeMedida").DataPropertyName = "UnidadeMedida"

        DataGridItens.Columns.Add("QtdeFaturada", "Quantidade Faturada")
        DataGridItens.Columns("QtdeFaturada").DataPropertyName = "QtdeFaturada"

        DataGridItens.Columns.Add("ValUni", "Valor Unit.")
        DataGridItens.Columns("ValUni").DataPropertyName = "ValUni"
        DataGridItens.Columns.Add("ValDesconto", "Valor Desc.")
        DataGridItens.Columns("ValDesconto").DataPropertyName = "ValDesconto"
        DataGridItens.Columns.Add("ValOutro", "Valor Out.")
        DataGridItens.Columns("ValOutro").DataPropertyName = "ValOutro"

        DataGridItens.Columns.Add("ValTot", "Total")
        DataGridItens.Columns("ValTot").DataPropertyName = "ValTot"

        DataGridItens.Columns.Add("infAdProd", "Informações adicionais")
        DataGridItens.Columns("infAdProd").DataPropertyName = "infAdProd"

        ' Tax situation list for ICMS. The blank entry lets items with an empty Tributacao display
        ' without a DataError.
        Dim cmbTributacaoICMS As New DataGridViewComboBoxColumn
        Me.CriaComboTributacaoICMS(cmbTributacaoICMS, Nothing)
        cmbTributacaoICMS.Name = "Tributacao"
        cmbTributacaoICMS.HeaderText = "Tributacao ICMS"
        cmbTributacaoICMS.DisplayMember = "getText"
        cmbTributacaoICMS.ValueMember = "getValue"
        cmbTributacaoICMS.DataPropertyName = "Tributacao"
        DataGridItens.Columns.Add(cmbTributacaoICMS)
        DataGridItens.Columns("Tributacao").DataPropertyName = "Tributacao"

        DataGridItens.Columns.Add("ValorBaseICMS", "Base ICMS")
        DataGridItens.Columns("ValorBaseICMS").DataPropertyName = "ValorBaseICMS"
        DataGridItens.Columns.Add("AliquotaICMS", "Aliq ICMS")
        DataGridItens.Columns("AliquotaICMS").DataPropertyName = "AliquotaICMS"
        DataGridItens.Columns.Add("ReducaoBaseICMS", "Aliq Reduc ICMS")
        DataGridItens.Columns("ReducaoBaseICMS").DataPropertyName = "ReducaoBaseICMS"
        DataGridItens.Columns.Add("ValorICMS", "Valor ICMS")
        DataGridItens.Columns("ValorICMS").DataPropertyName = "ValorICMS"
        DataGridItens.Columns.Add("AliquotaFCP", "Aliq FCP")
        DataGridItens.Columns("AliquotaFCP").DataPropertyName = "AliquotaFCP"
        DataGridItens.Columns.Add("ValorFCP", "Valor FCP")
        DataGridItens.Columns("ValorFCP").DataPropertyName = "ValorFCP"
        DataGridItens.Columns.Add("ValorICMSDesonerado", "ICMS Desonerado")
        DataGridItens.Columns("ValorICMSDesonerado").DataPropertyName = "ValorICMSDesonerado"
        DataGridItens.Columns.Add("cBenef", "Código de Benefício Fiscal na UF")
        DataGridItens.Columns("cBenef").DataPropertyName = "cBenef"

        ' Simples Nacional indicator: only blank and "1" are valid values for the indSN column.
        Dim CmbIndSN As New DataGridViewComboBoxColumn
        Me.CriaComboIndicacaoSimplesNacional(CmbIndSN, Nothing)
        CmbIndSN.Name = "indSN"
        CmbIndSN.HeaderText = "Contribuinte é Simples Nacional"
        CmbIndSN.DisplayMember = "getText"
        CmbIndSN.ValueMember = "getValue"
        CmbIndSN.DataPropertyName = "indSN"
        DataGridItens.Columns.Add(CmbIndSN)
        DataGridItens.Columns("indSN").DataPropertyName = "indSN"

        DataGridItens.Columns.Add("UFDestino", "UF Dest.")
        DataGridItens.Columns("UFDestino").DataPropertyName = "UFDestino"
        DataGridItens.Columns.Add("ValorBaseICMSUFDestino", "Valor Base ICMS UF Dest.")
        DataGridItens.Columns("ValorBaseICMSUFDestino").DataPropertyName = "ValorBaseICMSUFDestino"
        DataGridItens.Columns.Add("ValorICMSUFDestino", "Valor ICMS UF Dest.")
        DataGridItens.Columns("ValorICMSUFDestino").DataPropertyName = "ValorICMSUFDestino"
        DataGridItens.Columns.Add("AliquotaUFDestino", "Aliq UF Dest.")
        DataGridItens.Columns("AliquotaUFDestino").DataPropertyName = "AliquotaUFDestino"
        DataGridItens.Columns.Add("AliquotaFCPUFDestino", "Aliq FCP UF Dest.")
        DataGridItens.Columns("AliquotaFCPUFDestino").DataPropertyName = "AliquotaFCPUFDestino"
        DataGridItens.Columns.Add("ValorFCPUFDestino", "Valor FCP UF Dest.")
        DataGridItens.Columns("ValorFCPUFDestino").DataPropertyName = "ValorFCPUFDestino"
        DataGridItens.Columns.Add("ValorICMSUFEmissao", "Valor ICMS UF Emissão")
        DataGridItens.Columns("ValorICMSUFEmissao").DataPropertyName = "ValorICMSUFEmissao"

        ' PIS and COFINS use separate but identical code lists, each with a blank first entry.
        Dim cmbTributacaoPIS As New DataGridViewComboBoxColumn
        Me.CriaComboTributacaoPIS(cmbTributacaoPIS, Nothing)
        cmbTributacaoPIS.Name = "TributacaoPIS"
        cmbTributacaoPIS.HeaderText = "Tributação PIS"
        cmbTributacaoPIS.DisplayMember = "getText"
        cmbTributacaoPIS.ValueMember = "getValue"
        cmbTributacaoPIS.DataPropertyName = "TributacaoPIS"
        DataGridItens.Columns.Add(cmbTributacaoPIS)
        DataGridItens.Columns("TributacaoPIS").DataPropertyName = "TributacaoPIS"

        DataGridItens.Columns.Add("ValorBasePIS", "Base PIS")
        DataGridItens.Columns("ValorBasePIS").DataPropertyName = "ValorBasePIS"
        DataGridItens.Columns.Add("AliquotaPIS", "Aliq PIS")
        DataGridItens.Columns("AliquotaPIS").DataPropertyName = "AliquotaPIS"
        DataGridItens.Columns.Add("ValorPIS", "Valor PIS")
        DataGridItens.Columns("ValorPIS").DataPropertyName = "ValorPIS"

        Dim cmbTributacaoCOFINS As New DataGridViewComboBoxColumn
        Me.CriaComboTributacaoCOFINS(cmbTributacaoCOFINS, Nothing)
        cmbTributacaoCOFINS.Name = "TributacaoCOFINS"
        cmbTributacaoCOFINS.HeaderText = "Tributação COFINS"
        cmbTributacaoCOFINS.DisplayMember = "getText"
        cmbTributacaoCOFINS.ValueMember = "getValue"
        cmbTributacaoCOFINS.DataPropertyName = "TributacaoCOFINS"
        DataGridItens.Columns.Add(cmbTributacaoCOFINS)
        DataGridItens.Columns("TributacaoCOFINS").DataPropertyName = "TributacaoCOFINS"

        DataGridItens.Columns.Add("ValorBaseCOFINS", "Base COFINS")
        DataGridItens.Columns("ValorBaseCOFINS").DataPropertyName = "ValorBaseCOFINS"
        DataGridItens.Columns.Add("AliquotaCOFINS", "Aliq COFINS")
        DataGridItens.Columns("AliquotaCOFINS").DataPropertyName = "AliquotaCOFINS"
        DataGridItens.Columns.Add("ValorCOFINS", "Valor COFINS")
        DataGridItens.Columns("ValorCOFINS").DataPropertyName = "ValorCOFINS"
        DataGridItens.Columns.Add("ValorBaseFUST", "Valos Base FUST")
        DataGridItens.Columns("ValorBaseFUST").DataPropertyName = "ValorBaseFUST"
        DataGridItens.Columns.Add("AliquotaFUST", "Aliq FUST")
        DataGridItens.Columns("AliquotaFUST").DataPropertyName = "AliquotaFUST"
        DataGridItens.Columns.Add("ValorFUST", "Valor FUST")
        DataGridItens.Columns("ValorFUST").DataPropertyName = "ValorFUST"
        DataGridItens.Columns.Add("ValorBaseFUNTTEL", "Valos Base FUNTTEL")
        DataGridItens.Columns("ValorBaseFUNTTEL").DataPropertyName = "ValorBaseFUNTTEL"
        DataGridItens.Columns.Add("AliquotaFUNTTEL", "Aliq FUNTTEL")
        DataGridItens.Columns("AliquotaFUNTTEL").DataPropertyName = "AliquotaFUNTTEL"
        DataGridItens.Columns.Add("ValorFUNTTEL", "Valor FUNTTEL")
        DataGridItens.Columns("ValorFUNTTEL").DataPropertyName = "ValorFUNTTEL"

        ' The retained-tax columns show the eight-decimal text built in PopulaDadosGeralNota, as
        ' given.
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

    End Sub

    ''' <summary>
    ''' Builds the ICMS tax situation list, each entry pairing display text with a two-digit code.
    ''' It binds the list to the grid column when one is given, otherwise to the ComboBox. When both
    ''' are Nothing nothing is bound, but the function still returns True, as it does on every path.
    ''' </summary>
    Public Function CriaComboTributacaoICMS(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("", "")
        Combos.add("00-Tributada Integralmente", "00")
        Combos.add("20-Com Redução Base Cálculo", "20")
        Combos.add("40-Tributação Isenta, Não tributada", "40")
        Combos.add("51-Diferimento", "51")
        Combos.add("90-Outras", "90")

        If combogrid IsNot Nothing Then
            Combos.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            Combos.Bind(combobox)
        End If

        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Same pattern as the ICMS list, with PIS codes from 01 to 49. The grid column takes
    ''' precedence over the ComboBox.
    ''' </summary>
    Public Function CriaComboTributacaoPIS(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("", "")
        Combos.add("01-Operação Tributável (Base Calc = Valor Operação e Alíq. Normal)", "01")
        Combos.add("02-Operação Tributável (Base Calc = Valor Operação e Alíq. Diferenciada)", "02")
        Combos.add("06-Operação Tributável (Alíq Zero)", "06")
        Combos.add("07-Operação Isenta da Contribuição", "07")
        Combos.add("08-Operação Sem Incidência da Contribuição", "08")
        Combos.add("09-Operação com Suspensão da Contribuição", "09")
        Combos.add("49-Outras Operações de Saída", "49")

        If combogrid IsNot Nothing Then
            Combos.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            Combos.Bind(combobox)
        End If

        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Holds the same entries as the PIS list but is built separately, so changing one list does
    ''' not change the other.
    ''' </summary>
    Public Function CriaComboTributacaoCOFINS(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("", "")
        Combos.add("01-Operação Tributável (Base Calc = Valor Operação e Alíq. Normal)", "01")
        Combos.add("02-Operação Tributável (Base Calc = Valor Operação e Alíq. Diferenciada)", "02")
        Combos.add("06-Operação Tributável (Alíq Zero)", "06")
        Combos.add("07-Operação Isenta da Contribuição", "07")
        Combos.add("08-Operação Sem Incidência da Contribuição", "08")
        Combos.add("09-Operação com Suspensão da Contribuição", "09")
        Combos.add("49-Outras Operações de Saída", "49")

        If combogrid IsNot Nothing Then
            Combos.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            Combos.Bind(combobox)
        End If

        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Unit list with values "1" to "4" and no blank entry, unlike the tax lists; stored units must
    ''' be one of these values to display in the grid.
    ''' </summary>
    Public Function CriaComboUnidadeMedida(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("Minuto", "1")
        Combos.add("MB", "2")
        Combos.add("GB", "3")
        Combos.add("UN", "4")

        If combogrid IsNot Nothing Then
            Combos.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            Combos.Bind(combobox)
        End If

        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Only two choices: blank, or "1" for yes. The bind rules are the same as in the other
    ''' grid-capable lists.
    ''' </summary>
    Public Function CriaComboIndicacaoSimplesNacional(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("", "")
        Combos.add("1-Sim", "1")

        If combogrid IsNot Nothing Then
            Combos.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            Combos.Bind(combobox)
        End If

        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' The following lists are for plain ComboBoxes only: Bind is called without a null check and
    ''' True is returned unconditionally.
    ''' </summary>
    Public Function CriaComboFinalidadeNFCom(ByRef combo As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("1-NFCom Normal", "1")
        Combos.add("2-NFCom de Substituição", "2")
        Combos.add("3-NFCom Ajuste", "3")

        Combos.Bind(combo)

        Retorno = True
        Return Retorno
    End Function

    Public Function CriaComboTipoFaturamento(ByRef combo As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("0-Faturamento Normal", "0")
        Combos.add("1-Faturamento centralizado", "1")
        Combos.add("2-Cofaturamento", "2")

        Combos.Bind(combo)

        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Replacement reason codes "01" to "06", matching the MotivoSubstituicaoNFReferenciada field
    ''' loaded by PopulaDadosGeralNota.
    ''' </summary>
    Public Function CriaComboMotivoSubstituicao(ByRef combo As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("01–Erro de Preço", "01")
        Combos.add("02–Erro Cadastral", "02")
        Combos.add("03-Decisão Judicial", "03")
        Combos.add("04-Erro de Tributação", "04")
        Combos.add("05–Descontinuidade do serviço", "05")
        Combos.add("06–Complemento de valores", "06")

        Combos.Bind(combo)

        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Subscriber type codes "1" to "8" plus "99". The long texts are shown as they are.
    ''' </summary>
    Public Function CriaComboTipoAssinante(ByRef combo As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("1-Comercial", "1")
        Combos.add("2-Industrial", "2")
        Combos.add("3-Residencial/Pessoa Física", "3")
        Combos.add("4-Produtor Rural", "4")
        Combos.add("5-Órgão da administração pública estadual direta e suas fundações e autarquias, quando mantidas pelo poder público estadual e regidas por normas de direito público, nos termos do Convênio ICMS 107/95", "5")
        Combos.add("6-Prestador de serviço de telecomunicação responsável pelo recolhimento do imposto incidente sobre a cessão dos meios de rede do prestador do serviço ao usuário final, nos termos do Convênio ICMS 17/13", "6")
        Combos.add("7-Missões Diplomáticas, Repartições Consulares e Organismos Internacionais, nos termos do Convênio ICMS 158/94", "7")
        Combos.add("8-Igrejas e Templos de qualquer natureza", "8")
        Combos.add("99-Outros não especificados anteriormente", "99")

        Combos.Bind(combo)

        Retorno = True
        Return Retorno
    End Function

    ''' <summary>
    ''' Service type codes "1" to "7" for the TipoServicoUtilizado field.
    ''' </summary>
    Public Function CriaComboTipoServicoUtilizado(ByRef combo As ComboBox) As Boolean
        Dim Retorno As Boolean = False
        Dim Combos As New TORROREXFuncoes.ComboItem
        Combos.add("1-Telefonia", "1")
        Combos.add("2-Comunicação de dados", "2")
        Combos.add("3-TV por Assinatura", "3")
        Combos.add("4-Provimento de acesso à Internet", "4")
        Combos.add("5-Multimídia", "5")
        Combos.add("6-Outros", "6")
        Combos.add("7-Varios", "7")

        Combos.Bind(combo)

        Retorno = True
        Return Retorno
    End Function

    Public Sub PopulaComboSerieNFCom(ByRef combobox As ToolStripComboBox, ByVal CaixaEntrada As String)
        ' Limpa Combo
        combobox.Items.Clear()

        Try

            If Me.DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT distinct Serie"
            SQL += " FROM RFDNFCom with (nolock) "
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " ORDER BY Serie"

            Me.cmd.CommandText = SQL

            RS = cmd.ExecuteReader
            combobox.Items.Add("<todos>")
            Do While RS.Read
                combobox.Items.Add(RS("Serie").ToString.Trim())
            Loop
            RS.Close()
        Catch ex2 As System.Data.OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex2.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If Me.DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills DataGridView1 with headers from one inbox within an emission date range, with optional
    ''' movement, number and recipient-name filters. Movement here is derived by comparing the inbox
    ''' with the emitter, not from the TipoEntrada and TipoSaida flags used by PopulaGridNotas.
    ''' Errors are rethrown with the same two message prefixes as PopulaGridNotas.
    ''' </summary>
    Public Sub PopulaGridNFComIntFiscal(ByRef DataGridView1 As DataGridView _
                                        , ByVal MySettingsCaixaEntradaCorrente As String _
                                        , ByVal DataInicio As String _
                                        , ByVal DataFinal As String _
                                        , ByVal TipoMovimento As String _
                                        , ByVal FiltroRazaoSocial As String _
                                        , ByVal NumeroEspecifico As String)
        Try

            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If Me.DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT "
            SQL += " e.NumeroNFCom,"
            SQL += " e.DataHoraEmissao,"
            SQL += " e.CNPJCPFDestinatario,"
            SQL += " e.RazaoSocialDestinatario,"
            SQL += " e.ValorTotal,"
            SQL += " e.ChaveAcessoNFCom,"
            SQL += " e.Status,"
            SQL += " e.DataHoraImpSPED,"
            SQL += " e.UsuarioImpSPED,"
            SQL += " e.CNPJCPFEmitente,"
            SQL += " e.RazaoSocialEmitente"
            SQL += " FROM RFDNFCom e with (nolock)"

            SQL += " WHERE e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            ' The start bound carries no time part, while the end bound runs to 23:59:59 of the
            ' final day, so the final day is included in full.
            SQL += " AND e.DataHoraEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
            SQL += " AND e.DataHoraEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd 23:59:59"))

            If TipoMovimento.Trim.Length <> 0 Then
                ' "S" keeps notes issued by the inbox owner and "E" keeps notes issued by others.
                ' Any other non-blank value adds no movement condition.
                If TipoMovimento = "S" Then
                    SQL += " AND e.CaixaEntrada = e.CNPJCPFEmitente"
                ElseIf TipoMovimento = "E" Then
                    SQL += " AND e.CaixaEntrada <> e.CNPJCPFEmitente"
                End If
            End If

            If NumeroEspecifico.Trim.Length <> 0 Then
                ' A single number through Val: "42" matches 42, and text that does not start with
                ' digits matches 0. Lists are not supported here.
                SQL += " AND e.NumeroNFCom  = " & Val(NumeroEspecifico.Trim)
            End If

            If FiltroRazaoSocial.Trim.Length <> 0 Then
                ' Single quotes are doubled and "*" becomes the SQL "%" wildcard. No wildcard is
                ' added on its own, so "ACME" needs an exact match while "ACME*" matches names
                ' that start with it.
                SQL += " AND e.RazaoSocialDestinatario like '" + FiltroRazaoSocial.Replace("'", "''").Replace("*", "%") + "'"
            End If

            Me.cmd.CommandText = SQL
            dtAdapter.SelectCommand = Me.cmd
            ' Clear removes the rows from the previous search in the shared DataSet, so Fill does
            ' not add to them. The grid is rebound to that same instance.
            DataSet.Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"

        Catch ex2 As System.Data.OleDb.OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex2.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Closes the connection on both the success and the error paths, as the other query
            ' methods do.
            If Me.DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
