' Looks up registration data for a company and for the parties on a fiscal document in two OleDb
' databases, and creates a missing party record when automatic numbering is on.
' BuscaParametrosTotalControl reads the default accounts, cost centres and numbering flags for the
' company whose CGC equals Identificacao, plus an origin name from the second database, and hands
' them back through ByRef arguments. PegaFantasia finds a party in TaldaToFavorecido by CnpjCPF
' and copies its row into the Emitente_ or Transpor_ field group. If the party is missing and
' AutoNumeroFantasia is "S", it inserts a new row with the next numeric code, using the Emitente_
' accounts and cost centres already held in the instance. An issuer lookup should therefore run
' before a lookup that may insert. Both methods open and close their own connections and write
' progress lines to a log file named after the current day through Funcoes.
Partial Public Class TotalControl

    ''' <summary>
    ''' Shared helper object: writes the log lines and formats the literal values spliced into the
    ''' INSERT text in PegaFantasia.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Dim objTran As System.Data.OleDb.OleDbTransaction

    ''' <summary>
    ''' Used as the CGC key in TaldaToPosto and as the identifier on log entries; set it before
    ''' calling BuscaParametrosTotalControl.
    ''' </summary>
    Public Identificacao As String = ""
    Public DefaulUsoNFEntrada As String = ""

    ''' <summary>
    ''' Issuer data cached by PegaFantasia when OrigemDaPesquisa is "Emitente". The account and
    ''' cost-centre fields are later written into any new TaldaToFavorecido row, whichever party is
    ''' being inserted. They stay empty until an issuer lookup has found a row.
    ''' </summary>
    Dim Emitente_CnpjCpf As String = ""
    Dim Emitente_RazaoSocial As String = ""
    Dim Emitente_Endereco As String = ""
    Dim Emitente_Nro As String = ""
    Dim Emitente_Bairro As String = ""
    Dim Emitente_Complemento As String = ""
    Dim Emitente_Cidade As String = ""
    Dim Emitente_UF As String = ""
    Dim Emitente_CEP As String = ""
    Dim Emitente_InscricaoRG As String = ""
    Dim Emitente_ContaDefaultDespesa As String = ""
    Dim Emitente_ContaDefaultReceita As String = ""
    Dim Emitente_CentroCustoDespesa As String = ""
    Dim Emitente_CentroCustoReceita As String = ""

    ''' <summary>
    ''' Carrier data cached by PegaFantasia when OrigemDaPesquisa is "Transpor". These fields are
    ''' only filled, never read, within this class.
    ''' </summary>
    Dim Transpor_CnpjCpf As String = ""
    Dim Transpor_RazaoSocial As String = ""
    Dim Transpor_Endereco As String = ""
    Dim Transpor_Nro As String = ""
    Dim Transpor_Bairro As String = ""
    Dim Transpor_Complemento As String = ""
    Dim Transpor_Cidade As String = ""
    Dim Transpor_UF As String = ""
    Dim Transpor_CEP As String = ""
    Dim Transpor_InscricaoRG As String = ""

    Dim NF_RazaoSocialEmitente As String = ""
    Dim NF_CNPJCPFEmitente As String = ""
    Dim NF_Transportador As String = ""
    Dim NF_UFEmitente As String = ""
    Dim NF_CidadeEmitente As String = ""
    Dim NF_CodigoCidadeEmitente As String = ""
    Dim NF_EnderecoEmitente As String = ""
    Dim NF_NroEmitente As String = ""
    Dim NF_BairroEmitente As String = ""
    Dim NF_CEPEmitente As String = ""
    Dim NF_ComplementoEmitente As String = ""
    Dim NF_CodigoPais As String = ""
    Dim NF_IEEmitente As String = ""
    Dim NF_CGCTransp As String = ""
    Dim NF_UFTransp As String = ""
    Dim NF_CidadeTransp As String = ""
    Dim NF_EnderecoTransp As String = ""
    Dim NF_IETransp As String = ""
    Dim NF_DuplicataValidada As String = ""
    Dim NF_ChaveAcessoNFE As String = ""
    Dim NF_DataEmissao As String = ""
    Dim NF_DataEntradaSaidaApuracao As String = ""
    Dim NF_TipoEntrada As String = ""
    Dim NF_TipoSaida As String = ""
    Dim NF_CFOP As String = ""
    Dim NF_IESubst As String = ""
    Dim NF_ComandoNFP As String = ""
    Dim NF_FlagIPInoICMS As String = ""
    Dim NF_SuframaIPI As String = ""
    Dim NF_SuframaICMS As String = ""
    Dim NF_SuframaAliqBonif As String = ""
    Dim NF_SuframaAliqDescSefaz As String = ""
    Dim NF_SuframaAliqDescPISCofins As String = ""
    Dim NF_SuframaValBonif As String = ""
    Dim NF_SuframaValDescSefaz As String = ""
    Dim NF_SuframaValDescPISCofins As String = ""
    Dim NF_BaseICMS As String = ""
    Dim NF_ValorICMS As String = ""
    Dim NF_BaseICMSSubs As String = ""
    Dim NF_ValorICMSSubs As String = ""
    Dim NF_TotalProduto As String = ""
    Dim NF_ValorFrete As String = ""
    Dim NF_ValorSeguro As String = ""
    Dim NF_ValorOutras As String = ""
    Dim NF_Desconto As String = ""
    Dim NF_TotalIPI As String = ""
    Dim NF_ValorTotal As String = ""
    Dim NF_TotalServicos As String = ""
    Dim NF_ValorISS As String = ""

    Dim NF_EmitenteTransp As String = ""
    Dim NF_DestinatarioTransp As String = ""
    Dim NF_TerceirosTransp As String = ""
    Dim NF_SemFreteTransp As String = ""
    Dim NF_IndicadorPagto As String = ""
    Dim NF_PlacaTransp As String = ""
    Dim NF_QtdeVolume As String = ""
    Dim NF_NumeroVolume As String = ""
    Dim NF_EspecieVolume As String = ""
    Dim NF_PesoLiquido As String = ""
    Dim NF_PesoBruto As String = ""
    Dim NF_MarcaVolume As String = ""

    Dim NF_CodObsFisco As String = ""
    Dim NF_ObsFisco As String = ""
    Dim NF_ObsContribuinte As String = ""

    Dim NF_BaseIRRF As String = ""
    Dim NF_ValorRetidoIRRF As String = ""
    Dim NF_ValorRetidoPIS As String = ""
    Dim NF_ValorRetidoCOFINS As String = ""
    Dim NF_ValorRetidoCSLL As String = ""
    Dim NF_BaseRetidoPrev As String = ""
    Dim NF_ValorRetidoPrev As String = ""
    Dim NF_TotalPIS As String = ""
    Dim NF_TotalCOFINS As String = ""
    Dim NF_TotalPISServicos As String = ""
    Dim NF_TotalCOFINSServicos As String = ""

    Dim NF_Descricao As String = ""
    Dim NF_Unidade As String = ""
    Dim NF_ICMS As String = ""
    Dim NF_IPI As String = ""
    Dim NF_ISS As String = ""


    ''' <summary>
    ''' Returns True when at least one of the two lookups found a row for Identificacao. The outputs
    ''' are assigned only when a row is read, so unmatched ByRef arguments keep the values the
    ''' caller passed in. Any Oque other than "10" skips both queries and returns False after
    ''' opening and closing the connections.
    ''' </summary>
    Public Function BuscaParametrosTotalControl(ByVal ConnectionStringTOTALCONTROL As String, _
                                                ByVal ConnectionStringMYGASGER As String, _
                                                ByVal Oque As String, _
                                                ByRef PostoOrigem As String, _
                                                ByRef Fantasia As String, _
                                                ByRef ContaDefaultDespesa As String, _
                                                ByRef CentroCustoDespesa As String, _
                                                ByRef CentroCustoReceita As String, _
                                                ByRef ContaDefaultReceita As String, _
                                                ByRef AutoNumeroProduto As String, _
                                                ByRef AutoNumeroFantasia As String, _
                                                ByRef LocalidadeDefault As String, _
                                                ByRef Rede As String) As Boolean

        Dim Sql As String

        Dim achou As Boolean = False

        Dim dbcmdTotalControl As New OleDb.OleDbCommand
        Dim dbConTotalControl As New System.Data.OleDb.OleDbConnection
        Dim oledrTotalControl As System.Data.OleDb.OleDbDataReader

        Dim dbcmdTaldaToGer As System.Data.OleDb.OleDbCommand
        Dim dbConTaldaToGer As New System.Data.OleDb.OleDbConnection
        Dim oledrTaldaToGer As System.Data.OleDb.OleDbDataReader

        Dim SqlTotalControl As String = ""
        Dim SqlTaldaToGer As String = ""
        Dim LogOperacao As String = ""

        ' The log file name changes daily: "LogOperacaoTOTALCONTROL_" followed by the current date
        ' as yyyyMMdd and ".txt".
        LogOperacao = "LogOperacaoTOTALCONTROL_" & Format(Now(), "yyyyMMdd") & ".txt"

        dbcmdTaldaToGer = New System.Data.OleDb.OleDbCommand

        Try

            Funcoes.GravaLogOperacao("", _
                                    Identificacao, _
                                    "Abrindo Conexão com o TOTALCONTROL na Sub BuscaParametrosTotalControl", _
                                    LogOperacao)

            dbConTotalControl.ConnectionString = ConnectionStringTOTALCONTROL
            dbcmdTotalControl.Connection = dbConTotalControl
            ' Both connections are opened before any query runs. A failure to open either one
            ' falls into the Catch and ends the call with False.
            If dbConTotalControl.State = ConnectionState.Closed Then dbConTotalControl.Open()

            dbConTaldaToGer.ConnectionString = ConnectionStringMYGASGER
            dbcmdTaldaToGer.Connection = dbConTaldaToGer
            If dbConTaldaToGer.State = ConnectionState.Closed Then dbConTaldaToGer.Open()

            If Oque = "10" Then

                ' Reads the company's defaults from the first connection; the same table name is
                ' queried again on the second connection below for the origin name.
                SqlTotalControl = "SELECT Fantasia, Despesa, CentroCustoDespesa, CentroCustoReceita, Receita, AutoNumeroProduto, AutoNumeroFantasia, Rede"
                SqlTotalControl &= " FROM TaldaToPosto"
                SqlTotalControl &= " WHERE CGC=?"

                dbcmdTotalControl.CommandText = SqlTotalControl
                ' OleDb binds parameters by position against "?", so the name "@CGC" is only a
                ' label. A Nothing Identificacao is sent as an empty string.
                dbcmdTotalControl.Parameters.AddWithValue("@CGC", If(Identificacao, ""))
                oledrTotalControl = dbcmdTotalControl.ExecuteReader()

                ' When the CGC is absent from the first database, the method logs it and returns
                ' False at once, so the second lookup is never tried. Exit Function inside Try
                ' still runs the Finally block, which closes both connections.
                If Not oledrTotalControl.HasRows Then

                    Funcoes.GravaLogOperacao("", _
                                             Identificacao, _
                                             "CNPJ/CGC (" & Identificacao & ") não encontrado na tabela TaldaToPosto (campo CGC).", _
                                             LogOperacao)

                    Exit Function

                End If


                If oledrTotalControl.Read Then

                    achou = True

                    ' Each value is converted with ToString and trimmed; a DBNull column becomes
                    ' "". Only the first matching row is used.
                    Fantasia = oledrTotalControl("Fantasia").ToString.Trim
                    ContaDefaultDespesa = oledrTotalControl("Despesa").ToString.Trim
                    CentroCustoDespesa = oledrTotalControl("CentroCustoDespesa").ToString.Trim
                    CentroCustoReceita = oledrTotalControl("CentroCustoReceita").ToString.Trim
                    ContaDefaultReceita = oledrTotalControl("Receita").ToString.Trim
                    AutoNumeroProduto = oledrTotalControl("AutoNumeroProduto").ToString.Trim
                    AutoNumeroFantasia = oledrTotalControl("AutoNumeroFantasia").ToString.Trim
                    Rede = oledrTotalControl("Rede").ToString.Trim
                    ' No column supplies a default locality here, so this output is always cleared
                    ' when the company row is found.
                    LocalidadeDefault = ""

                End If

                ' The reader must be closed before the connection is closed in Finally.
                oledrTotalControl.Close()


                SqlTaldaToGer = "SELECT Rede, Fantasia"
                SqlTaldaToGer &= " FROM TaldaToPosto"
                SqlTaldaToGer &= " WHERE CGC=?"

                dbcmdTaldaToGer.CommandText = SqlTaldaToGer
                ' The second command has its own connection and a fresh parameter list, so this
                ' CGC binding is independent of the first query.
                dbcmdTaldaToGer.Parameters.AddWithValue("@CGC", If(Identificacao, ""))
                oledrTaldaToGer = dbcmdTaldaToGer.ExecuteReader()
                If oledrTaldaToGer.Read Then
                    'POSTO DE ORIGEM
                    achou = True

                    ' PostoOrigem gets the second database's Fantasia only when that row's Rede is
                    ' non-blank. Example: Rede "R1" and Fantasia " Posto A " gives "Posto A"; a
                    ' blank Rede gives "". Either way, finding the row sets achou to True.
                    PostoOrigem = IIf(oledrTaldaToGer("Rede").ToString.Trim.Length > 0, oledrTaldaToGer("Fantasia").ToString.Trim, "")

                End If
                oledrTaldaToGer.Close()

            End If

        Catch ex As Exception

            ' Errors are shown in a message box rather than raised, so the caller only sees the
            ' Boolean result.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            ' Each connection is closed only if it is still open, so this cleanup also works when
            ' the other connection failed to open.
            If dbConTotalControl.State = ConnectionState.Open Then dbConTotalControl.Close()
            If dbConTaldaToGer.State = ConnectionState.Open Then dbConTaldaToGer.Close()

        End Try

        ' achou is True if either query read a row, even if the second query later raised an
        ' error.
        Return achou

    End Function

    '----------------------------------------------------------------------------------------------------------------
    ' PEGAR NOME DO FANTASIA 
    '----------------------------------------------------------------------------------------------------------------

    Public Function PegaFantasia(ByVal OrigemDaPesquisa As String, _
                                    ByVal ConnectionStringTOTALCONTROL As String, _
                                    ByVal IPServidorTOTALCONTROL As String, _
                                    ByVal RazaoSocialEmitente As String, _
                                    ByVal CnpjCPF As String, _
                                    ByVal Transportador As String, _
                                    ByVal UF As String, _
                                    ByVal Cidade As String, _
                                    ByVal CodigoCidade As String, _
                                    ByVal Endereco As String, _
                                    ByVal Nro As String, _
                                    ByVal Bairro As String, _
                                    ByVal CEP As String, _
                                    ByVal Complemento As String, _
                                    ByVal CodigoPais As String, _
                                    ByVal IE As String, _
                                    ByVal AutoNumeroFantasia As String) As String

        Dim Fantasia As String = ""

        Dim UltimoSequencial As Long
        Dim Sql As String = ""

        Dim dbConTotalControl As New System.Data.OleDb.OleDbConnection
        Dim dbcmdTotalControl As New OleDb.OleDbCommand
        Dim oledrTotalControl As System.Data.OleDb.OleDbDataReader

        Dim LogOperacao As String = ""

        ' Same daily log file naming as in BuscaParametrosTotalControl.
        LogOperacao = "LogOperacaoTOTALCONTROL_" & Format(Now(), "yyyyMMdd") & ".txt"

        Try

            Funcoes.GravaLogOperacao("", _
                                    Identificacao, _
                                    "Abrindo Conexão com o TOTALCONTROL na Sub PegaFantasia", _
                                    LogOperacao)

            dbConTotalControl.ConnectionString = ConnectionStringTOTALCONTROL

            dbcmdTotalControl.Connection = dbConTotalControl

            Try

                ' An open failure is replaced by a message naming the server address. That
                ' exception then passes through the outer Catch, which rethrows its message.
                If dbConTotalControl.State = ConnectionState.Closed Then dbConTotalControl.Open()

            Catch ex As Exception

                Throw New System.Exception("Erro ao se Conectar no Total Control no Servidor: " & IPServidorTOTALCONTROL)

            End Try


            '----------------------------------------------------------------------------------------
            ' PESQUISA SE ESTE CNPJ JÁ EXISTE NO TOTALCONTROL
            '----------------------------------------------------------------------------------------

            Sql = "SELECT"

            ' TabLockX is a SQL Server table hint requesting an exclusive lock on
            ' TaldaToFavorecido for this read.
            Sql += " * FROM TaldaToFavorecido (TabLockX)"

            Sql += " WHERE CnpjCPF=?"

            dbcmdTotalControl.CommandText = Sql
            ' The command object is reused for every statement in this method, so its parameter
            ' list is cleared before each new set of bindings.
            dbcmdTotalControl.Parameters.Clear()
            dbcmdTotalControl.Parameters.AddWithValue("@CnpjCPF", If(CnpjCPF, ""))

            oledrTotalControl = dbcmdTotalControl.ExecuteReader()

            If oledrTotalControl.Read Then

                ' Only the first row with this CnpjCPF is used. Its Fantasia is returned even when
                ' OrigemDaPesquisa matches neither field group.
                Fantasia = oledrTotalControl("Fantasia").ToString().Trim

                If OrigemDaPesquisa = "Emitente" Then

                    Emitente_CnpjCpf = oledrTotalControl("CnpjCpf").ToString().Trim
                    Emitente_RazaoSocial = oledrTotalControl("RazaoSocial").ToString().Trim.ToUpper
                    Emitente_Endereco = oledrTotalControl("Endereco").ToString().Trim.ToUpper
                    Emitente_Nro = oledrTotalControl("Nro").ToString().Trim
                    Emitente_Bairro = oledrTotalControl("Bairro").ToString().Trim.ToUpper
                    Emitente_Complemento = oledrTotalControl("Complemento").ToString().Trim.ToUpper
                    Emitente_Cidade = oledrTotalControl("Cidade").ToString().Trim.ToUpper
                    Emitente_UF = oledrTotalControl("UF").ToString().Trim.ToUpper
                    Emitente_CEP = oledrTotalControl("CEP").ToString().Trim
                    Emitente_InscricaoRG = oledrTotalControl("InscricaoRG").ToString().Trim
                    Emitente_ContaDefaultDespesa = oledrTotalControl("Despesa").ToString().Trim
                    Emitente_CentroCustoDespesa = oledrTotalControl("CentroCustoDespesa").ToString().Trim
                    Emitente_CentroCustoReceita = oledrTotalControl("CentroCustoReceita").ToString().Trim
                    Emitente_ContaDefaultReceita = oledrTotalControl("Receita").ToString().Trim

                ElseIf OrigemDaPesquisa = "Transpor" Then

                    Transpor_CnpjCpf = oledrTotalControl("CnpjCpf").ToString().Trim
                    Transpor_RazaoSocial = oledrTotalControl("RazaoSocial").ToString().Trim.ToUpper
                    Transpor_Endereco = oledrTotalControl("Endereco").ToString().Trim.ToUpper
                    Transpor_Nro = oledrTotalControl("Nro").ToString().Trim
                    Transpor_Bairro = oledrTotalControl("Bairro").ToString().Trim.ToUpper
                    Transpor_Complemento = oledrTotalControl("Complemento").ToString().Trim.ToUpper
                    Transpor_Cidade = oledrTotalControl("Cidade").ToString().Trim.ToUpper
                    Transpor_UF = oledrTotalControl("UF").ToString().Trim.ToUpper
                    Transpor_CEP = oledrTotalControl("CEP").ToString().Trim
                    Transpor_InscricaoRG = oledrTotalControl("InscricaoRG").ToString().Trim

                End If

            End If

            ' The reader has to be closed before the same command and connection can run the next
            ' statement.
            oledrTotalControl.Close()

            ' A found row whose Fantasia is blank is handled the same way as no row at all: it
            ' goes through numbering and insertion.
            If Fantasia.ToString.Trim.Length = 0 Then

                If AutoNumeroFantasia = "S" Then

                    ' Takes the highest Fantasia that SQL Server considers numeric, converts it to
                    ' INT and adds 1. Example: if the largest numeric code is "000123", the query
                    ' returns 124.
                    Sql = "SELECT TOP 1 CONVERT(INT, Fantasia) + 1 UltimoSequencial FROM TaldaToFavorecido WHERE ISNUMERIC(Fantasia) = 1 ORDER BY CONVERT(INT, Fantasia) DESC"

                    dbcmdTotalControl.CommandText = Sql
                    dbcmdTotalControl.Parameters.Clear()

                    ' No parameters are bound here; the statement has no placeholders.
                    oledrTotalControl = dbcmdTotalControl.ExecuteReader()

                    If oledrTotalControl.Read Then

                        ' If the table holds no numeric Fantasia, no row is read and
                        ' UltimoSequencial stays at its default of 0.
                        UltimoSequencial = oledrTotalControl("UltimoSequencial")

                    End If

                    oledrTotalControl.Close()

                    ' Pads the next number to six digits, so 124 becomes "000124"; when no numeric
                    ' code exists yet, the sequence starts at "000001". PadLeft never truncates,
                    ' so a seven-digit value keeps all seven digits.
                    Fantasia = IIf(UltimoSequencial > 0, CStr(UltimoSequencial).ToString.PadLeft(6, "0"), "000001")

                End If

                ' With automatic numbering off, a missing party is neither created nor cached, and
                ' the caller receives "".
                If Fantasia.Trim.Length = 0 Or AutoNumeroFantasia <> "S" Then

                    PegaFantasia = ""

                    Exit Function

                End If

                '----------------------------------------------------------------------------------------
                ' INCLUI NOVO REGISTRO
                '----------------------------------------------------------------------------------------

                Sql = "INSERT INTO TaldaToFavorecido ("
                Sql += "Fantasia,"
                Sql += "FantasiaComercial,"
                Sql += "CnpjCPF,"
                Sql += "RazaoSocial,"
                Sql += "UF,"
                Sql += "Cidade,"
                Sql += "CodigoCidade,"
                Sql += "Endereco,"
                Sql += "Nro,"
                Sql += "Bairro,"
                Sql += "CEP,"
                Sql += "Complemento,"
                Sql += "CodigoPais,"
                Sql += "InscricaoRG,"
                Sql += "Despesa,"
                Sql += "Receita,"
                Sql += "CentroCustoDespesa,"
                Sql += "CentroCustoReceita,"
                Sql += "FlagCliente,"
                Sql += "FlagFornecedor,"
                Sql += "Ativo,"
                Sql += "Upload"
                Sql += ") VALUES ("

                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"
                Sql += "?,"

                ' The default expense and revenue accounts are written into the SQL text through
                ' Funcoes.SQLDecimal instead of being bound. They come from the cached Emitente_
                ' fields, not from this method's arguments.
                Sql += Funcoes.SQLDecimal(Emitente_ContaDefaultDespesa) & ","

                Sql += Funcoes.SQLDecimal(Emitente_ContaDefaultReceita) & ","

                Sql += "?,"
                Sql += "?,"
                ' FlagCliente, FlagFornecedor, Ativo and Upload are written as fixed literals
                ' ("S", "S", "A", "S") on every new row.
                Sql += Funcoes.aspas("S") & ","
                Sql += Funcoes.aspas("S") & ","
                Sql += Funcoes.aspas("A") & ","
                Sql += Funcoes.aspas("S") & ")"

                dbcmdTotalControl.CommandText = Sql

                dbcmdTotalControl.Parameters.Clear()
                ' The bindings must be added in the same order as the "?" placeholders above,
                ' because OleDb matches them by position. The two spliced account values take no
                ' binding, so after InscricaoRG the next binding fills CentroCustoDespesa.
                dbcmdTotalControl.Parameters.AddWithValue("@Fantasia", Fantasia.ToString)
                ' Both FantasiaComercial and RazaoSocial come from RazaoSocialEmitente cut to its
                ' first 50 characters, so the name columns must not receive longer text. Only
                ' RazaoSocial is upper-cased.
                dbcmdTotalControl.Parameters.AddWithValue("@FantasiaComercial", Mid(RazaoSocialEmitente, 1, 50))
                dbcmdTotalControl.Parameters.AddWithValue("@CnpjCPF", If(CnpjCPF, ""))
                dbcmdTotalControl.Parameters.AddWithValue("@RazaoSocial", Mid(RazaoSocialEmitente.ToUpper, 1, 50))
                dbcmdTotalControl.Parameters.AddWithValue("@UF", If(UF, ""))
                dbcmdTotalControl.Parameters.AddWithValue("@Cidade", Cidade.ToUpper)
                dbcmdTotalControl.Parameters.AddWithValue("@CodigoCidade", If(CodigoCidade, ""))
                ' Endereco is upper-cased and limited to 40 characters; Nro, Bairro, CEP and
                ' Complemento are stored as given, with Nothing replaced by "".
                dbcmdTotalControl.Parameters.AddWithValue("@Endereco", Mid(Endereco.ToUpper, 1, 40))
                dbcmdTotalControl.Parameters.AddWithValue("@Nro", If(Nro, ""))
                dbcmdTotalControl.Parameters.AddWithValue("@Bairro", If(Bairro, ""))
                dbcmdTotalControl.Parameters.AddWithValue("@CEP", If(CEP, ""))
                dbcmdTotalControl.Parameters.AddWithValue("@Complemento", If(Complemento, ""))
                dbcmdTotalControl.Parameters.AddWithValue("@CodigoPais", If(CodigoPais, ""))
                dbcmdTotalControl.Parameters.AddWithValue("@InscricaoRG", If(IE, ""))
                ' The cost centres also come from the cached Emitente_ fields. For a carrier
                ' insert they are the values cached by the most recent issuer lookup, or "" if
                ' none has run.
                dbcmdTotalControl.Parameters.AddWithValue("@CentroCustoDespesa", Emitente_CentroCustoDespesa)
                dbcmdTotalControl.Parameters.AddWithValue("@CentroCustoReceita", Emitente_CentroCustoReceita)

                dbcmdTotalControl.ExecuteNonQuery()

                '----------------------------------------------------------------------------------------
                ' PESQUISA O CNPJ RECÉM INSERIDO NO TOTALCONTROL PATA PEGAR OS PARÂMETROS PADRÕES
                '----------------------------------------------------------------------------------------

                Sql = "SELECT"

                ' The new row is read back so the cached fields hold the stored values, including
                ' any the database filled in.
                Sql += " * FROM TaldaToFavorecido (TabLockX)"

                ' Filtering on the new Fantasia as well as CnpjCPF selects the row just inserted.
                Sql += " WHERE CnpjCPF=? AND Fantasia=?"

                dbcmdTotalControl.CommandText = Sql
                dbcmdTotalControl.Parameters.Clear()
                dbcmdTotalControl.Parameters.AddWithValue("@CnpjCPF", If(CnpjCPF, ""))
                dbcmdTotalControl.Parameters.AddWithValue("@Fantasia", Fantasia.ToString)

                oledrTotalControl = dbcmdTotalControl.ExecuteReader()

                If oledrTotalControl.Read Then

                    ' The returned code is taken from the stored row. If the read-back finds
                    ' nothing, the generated code is returned anyway and the cached fields keep
                    ' their earlier values.
                    Fantasia = oledrTotalControl("Fantasia").ToString.Trim

                    If OrigemDaPesquisa = "Emitente" Then

                        Emitente_CnpjCpf = oledrTotalControl("CnpjCpf").ToString.Trim
                        Emitente_RazaoSocial = oledrTotalControl("RazaoSocial").ToString.Trim.ToUpper
                        Emitente_Endereco = oledrTotalControl("Endereco").ToString.Trim.ToUpper
                        Emitente_Nro = oledrTotalControl("Nro").ToString.Trim
                        Emitente_Bairro = oledrTotalControl("Bairro").ToString.Trim.ToUpper
                        Emitente_Complemento = oledrTotalControl("Complemento").ToString.Trim.ToUpper
                        Emitente_Cidade = oledrTotalControl("Cidade").ToString.Trim.ToUpper
                        Emitente_UF = oledrTotalControl("UF").ToString.Trim.ToUpper
                        Emitente_CEP = oledrTotalControl("CEP").ToString.Trim
                        Emitente_InscricaoRG = oledrTotalControl("InscricaoRG").ToString.Trim
                        Emitente_ContaDefaultDespesa = oledrTotalControl("Despesa").ToString.Trim
                        Emitente_CentroCustoDespesa = oledrTotalControl("CentroCustoDespesa").ToString.Trim
                        Emitente_CentroCustoReceita = oledrTotalControl("CentroCustoReceita").ToString.Trim
                        Emitente_ContaDefaultReceita = oledrTotalControl("Receita").ToString.Trim

                    ElseIf OrigemDaPesquisa = "Transpor" Then

                        Transpor_CnpjCpf = oledrTotalControl("CnpjCpf").ToString.Trim
                        Transpor_RazaoSocial = oledrTotalControl("RazaoSocial").ToString.Trim.ToUpper
                        Transpor_Endereco = oledrTotalControl("Endereco").ToString.Trim.ToUpper
                        Transpor_Nro = oledrTotalControl("Nro").ToString.Trim
                        Transpor_Bairro = oledrTotalControl("Bairro").ToString.Trim.ToUpper
                        Transpor_Complemento = oledrTotalControl("Complemento").ToString.Trim.ToUpper
                        Transpor_Cidade = oledrTotalControl("Cidade").ToString.Trim.ToUpper
                        Transpor_UF = oledrTotalControl("UF").ToString.Trim.ToUpper
                        Transpor_CEP = oledrTotalControl("CEP").ToString.Trim
                        Transpor_InscricaoRG = oledrTotalControl("InscricaoRG").ToString.Trim

                    End If

                End If

                oledrTotalControl.Close()

            End If

        Catch ex As Exception

            ' Only the message is carried into the new exception, so the caller gets the text
            ' without the original exception type.
            Throw New System.Exception(ex.Message)

        Finally

            ' The connection is closed on every path, including the early "" return, because Exit
            ' Function inside Try still runs Finally.
            If dbConTotalControl.State = ConnectionState.Open Then dbConTotalControl.Close()

        End Try

        ' The result is the existing code, the generated code, or "" when no row was found and
        ' nothing was created.
        PegaFantasia = Fantasia

    End Function

End Class
