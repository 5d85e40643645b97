' Builds SQL queries over the electronic invoice tables for one inbox (CaixaEntrada), binds the
' results to WinForms grids, loads the inbox's registration data into the public CX fields, and
' writes archived invoice XML to files. Every query method except the XML export shares one
' OleDbConnection (DB) and one OleDbCommand (cmd), opens the connection only when it is closed,
' overwrites the shared SQL text and closes the connection in Finally, so calls must not overlap.
' SelectDadosCaixaEntrada and ExistNFEnoStatus reassign DB's connection string, and the grid
' methods run against whatever string DB already holds. List filters passed through
' ListaParametrosIN become positional OleDb parameters on cmd, which the grid methods clear
' afterwards. The combo helpers build ICMS base-calculation modality lists, and
' RetornoDescricaoBaseCalculoICMS reuses them to turn a typed code into its description.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Public Class ArquivoNFE

    ''' <summary>
    ''' Helper from TORROREXFuncoes used to embed values into SQL text (aspas, SQLDate, SQLDecimal),
    ''' read INI keys and fetch archived XML.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared connection for every method except NF_MontaArquivoXMLOriginal. It is public so
    ''' callers can set its connection string, and each method opens it only if it is closed and
    ''' closes it again in Finally.
    ''' </summary>
    Public DB As New OleDbConnection
    ''' <summary>
    ''' Bound to DB in the constructor and reused by all query methods. Its CommandText,
    ''' CommandTimeout and Parameters carry over between calls, so parameters added by
    ''' ListaParametrosIN must be cleared before the next query, as the grid methods do in Finally.
    ''' </summary>
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Reader shared by SelectDadosCaixaEntrada and ExistNFEnoStatus. It must be closed before cmd
    ''' runs another query on the same connection.
    ''' </summary>
    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Query text. Each method rebuilds it from scratch: the first assignment uses "=" and every
    ''' later piece is appended with "+=".
    ''' </summary>
    Dim SQL As String = ""

    Public NomeArquivoSaidaIntegracaoStatusW As String = ""

    Public NomeRegraConversaoICMS As String = ""
    Public NomeRegraConversaoIPI As String = ""
    Public NomeRegraConversaoPISCOFINS As String = ""

    Public DefaulUsoNFEntrada As String = ""

    Public CNPJCPFEmitenteIntegracao As String = ""
    Public ChaveAcessoNFEIntegracao As String = ""
    Public PreservaCFOPItemOriginal As Boolean = False

    ''' <summary>
    ''' Holds the current inbox's registration data, filled by SelectDadosCaixaEntrada. IE, CEP and
    ''' telephone are stored with their punctuation stripped.
    ''' </summary>
    Public CXCnpjf As String
    Public CXNome As String
    Public CXEndereco As String
    Public CXBairro As String
    Public CXNro As String
    Public CXComplemento As String
    Public CXIE As String
    Public CXCodigoServicoISS As String
    Public CXInscricaoMunicipal As String
    Public CXCodigoCidade As String
    Public CXCNAE As String
    Public CXOptanteSimplesNacional As String
    Public CXCidade As String
    Public CXUF As String
    Public CXCEP As String
    Public CXTelefone As String
    Public CXContato As String
    Public CXEmail As String
    ''' <summary>
    ''' The three emitter lines first take INI values, then are rebuilt from the address fields once
    ''' the inbox record is read.
    ''' </summary>
    Public CXEmitenteLinha1 As String
    Public CXEmitenteLinha2 As String
    Public CXEmitenteLinha3 As String
    ''' <summary>
    ''' CXDanfeDecQtde is always set to "4". CXDanfeDecUnit comes from the INI key DanfeDecUnit,
    ''' with "4" as its default. Both are kept as strings.
    ''' </summary>
    Public CXDanfeDecQtde As String
    Public CXDanfeDecUnit As String

    Public JustificativaContingencia As String
    Public DataHoraContingencia As String

    ''' <summary>
    ''' Binds the shared command to the shared connection once, so each method only has to set the
    ''' connection string and CommandText.
    ''' </summary>
    Public Sub New()
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Turns a typed base-calculation modality code into its description. It rebuilds the option
    ''' list that fits the tax situation code SIT, then looks up the first typed character in it. A
    ''' two-digit code picks the ICMS or ICMS-ST list; a three-digit code picks the ST list or the
    ''' single "X" list. Returns "" for blank input or when nothing matches.
    ''' </summary>
    Public Function RetornoDescricaoBaseCalculoICMS(ByVal SIT As String, ByVal BaseCalculoICMSDigitada As String) As String

        ' Default result, kept when the input is blank or no entry matches.
        RetornoDescricaoBaseCalculoICMS = ""

        If BaseCalculoICMSDigitada.Trim.Length > 0 Then

            ' Throwaway ComboBox that only holds the bound list; it is never shown.
            Dim CbBaseCalculoICMS As New ComboBox
            Dim StringSIT As String()
            ' Splitting on "-" isolates the code. For example, "10 - Tributada" gives "10 ", whose
            ' trimmed length of 2 selects the two-digit branch.
            StringSIT = SIT.Split("-")

            If StringSIT(0).Trim.Length = 2 Then
                ' Codes 10, 30, 60 and 70 use the ST modality list (values 0 to 5). Every other
                ' two-digit code uses the ICMS list (values 0 to 3).
                If SIT.Substring(0, 2) = "10" Or SIT.Substring(0, 2) = "30" Or SIT.Substring(0, 2) = "60" Or SIT.Substring(0, 2) = "70" Then 'Icms ou IcmsST ou 'ICMSST ou ICMS SN
                    CriaComboModalidadeICMSST(Nothing, CbBaseCalculoICMS, Nothing)
                Else
                    CriaComboModalidadeICMS(Nothing, CbBaseCalculoICMS, Nothing)
                End If
            Else
                ' The three-digit codes 201, 202, 203 and 900 use the ST list. Any other
                ' three-digit code gets the list whose only value is "X".
                If SIT.Substring(0, 3) = "201" Or SIT.Substring(0, 3) = "202" Or SIT.Substring(0, 3) = "203" Or SIT.Substring(0, 3) = "900" Then
                    CriaComboModalidadeICMSST(Nothing, CbBaseCalculoICMS, Nothing)
                Else
                    CriaComboModalidadeICMSCRT(Nothing, CbBaseCalculoICMS, Nothing)
                End If
            End If

            Dim CountCombo As Integer = 0

            ' Walks the bound entries in order and keeps the first whose value equals the first
            ' typed character. Example: SIT "10-..." with typed "4" searches the ST list and
            ' returns "4-Margem Valor Agregado (%)". SIT "101-..." with typed "4" searches the "X"
            ' list, finds nothing and returns "".
            For CountCombo = 0 To CbBaseCalculoICMS.DataSource.Count - 1
                If CbBaseCalculoICMS.DataSource(CountCombo).getValue = BaseCalculoICMSDigitada.ToString.Substring(0, 1) Then
                    RetornoDescricaoBaseCalculoICMS = CbBaseCalculoICMS.DataSource(CountCombo).getText
                    Exit For
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Fills the ICMS modality list (values 0 to 3) and binds it to the first target that is not
    ''' Nothing, checked in this order: grid column, combo box, editing control. If all three are
    ''' Nothing, the list is built and dropped.
    ''' </summary>
    Public Sub CriaComboModalidadeICMS(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox, ByRef comboedit As DataGridViewComboBoxEditingControl)
        Dim cb As New ComboItem
        ' Each entry pairs a display text with a one-character value.
        ' RetornoDescricaoBaseCalculoICMS compares against that value.
        cb.add("0-Margem Valor Agregado (%)", "0")
        cb.add("1-Pauta (Valor)", "1")
        cb.add("2-Preço Tabelado Máx.(Valor)", "2")
        cb.add("3-Valor da Operação", "3")

        If Not combogrid Is Nothing Then
            cb.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            cb.Bind(combobox)
        ElseIf Not comboedit Is Nothing Then
            cb.Bind(comboedit)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same binding rule as CriaComboModalidadeICMS, with six ST modalities whose values
    ''' run from 0 to 5. RetornoDescricaoBaseCalculoICMS uses these values whenever SIT selects the
    ''' ST list.
    ''' </summary>
    Public Sub CriaComboModalidadeICMSST(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox, ByRef comboedit As DataGridViewComboBoxEditingControl)
        Dim cb As New ComboItem
        cb.add("0-Preço Tabelado ou Máximo Sugerido", "0")
        cb.add("1-Lista Negativa (Valor)", "1")
        cb.add("2-Lista Positiva (Valor)", "2")
        cb.add("3-Lista Neutra (Valor)", "3")
        cb.add("4-Margem Valor Agregado (%)", "4")
        cb.add("5-Pauta (Valor)", "5")
        If Not combogrid Is Nothing Then
            cb.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            cb.Bind(combobox)
        ElseIf Not comboedit Is Nothing Then
            cb.Bind(comboedit)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same binding rule with a single "X" entry. For three-digit codes outside the ST
    ''' group, only a typed "X" therefore has a description.
    ''' </summary>
    Public Sub CriaComboModalidadeICMSCRT(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox, ByRef comboedit As DataGridViewComboBoxEditingControl)
        Dim cb As New ComboItem
        cb.add("X-não se aplica", "X")
        If Not combogrid Is Nothing Then
            cb.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            cb.Bind(combobox)
        ElseIf Not comboedit Is Nothing Then
            cb.Bind(comboedit)
        End If
    End Sub


    ''' <summary>
    ''' Lists the number voidings recorded for one inbox and document model within a date range,
    ''' optionally narrowed to one number and/or series. Rows are ordered by number and bound to the
    ''' grid through a DataSet table named "Tabela".
    ''' </summary>
    Public Sub PopulaGridInutilizadas(ByRef DataGridView1 As DataGridView,
                                      ByVal MySettingsCaixaEntradaCorrente As String,
                                      ByVal ModeloDocumento As String,
                                      ByVal NumeroEspecifico As String,
                                      ByVal SerieEspecifico As String,
                                      ByVal DataInicio As String,
                                      ByVal DataFinal As String)

        Try

            ' DataSource is reset first because a data-bound grid refuses Rows.Clear. Clearing the
            ' columns lets the grid regenerate them from the new result shape.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            ' The connection string must already be set on DB; this method only opens the
            ' connection.
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select e.Serie,"
            SQL += "NumeroNFE = e.Numero,"
            SQL += "e.ModeloDocumento,"
            SQL += "e.DataInutilizacao,"
            SQL += "e.ProtocoloSefaz,"
            SQL += "e.DataRecebimentoSefaz,"
            SQL += "e.CNPJCPFEmitente"
            SQL += " from TORROREXNotaInutilizada e with (nolock)"

            SQL += " WHERE e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            SQL += " and e.ModeloDocumento = " & Funcoes.aspas(ModeloDocumento)
            ' Both dates go through CDate, so they must parse under the current culture, and are
            ' sent as yyyy/MM/dd. convert(date, ...) drops the time of DataInutilizacao, so rows
            ' from any hour of the final day still fall inside the range.
            SQL += " and convert(date, e.DataInutilizacao) >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
            SQL += " and convert(date, e.DataInutilizacao) <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))

            ' An empty string skips the optional filter. Number and series are compared as given,
            ' without trimming.
            If NumeroEspecifico.Length > 0 Then
                SQL += " and e.numero = " & Funcoes.aspas(NumeroEspecifico)
            End If

            If SerieEspecifico.Length > 0 Then
                SQL += " and e.Serie = " & Funcoes.aspas(SerieEspecifico)
            End If

            SQL += " order by e.numero"

            cmd.CommandText = SQL
            Dim DS As New DataSet
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            ' Fill runs on the connection already opened above and leaves it open, so the Finally
            ' block is what closes it.
            DA.Fill(DS, "Tabela")
            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Main invoice browser query. It joins RFDNFE (e) with TORROREXNota1 (n) on inbox, emitter,
    ''' series, number and access key, adds event summary columns from RFDNFEEVE, and applies the
    ''' optional filters before binding to the grid. An empty filter string contributes no clause.
    ''' </summary>
    Public Sub PopulaGridNotasNova(ByRef DataGridView1 As DataGridView,
                                   ByVal Status As String,
                                   ByVal SerieEspecifico As String,
                                   ByVal NumeroEspecifico As String,
                                   ByVal ChaveEspecifica As String,
                                   ByVal MySettingsCaixaEntradaCorrente As String,
                                   ByVal DataInicio As String,
                                   ByVal DataFinal As String,
                                   ByVal TipoMovimento As String,
                                   ByVal BAK As String,
                                   ByVal ChamadoTela08IntegracaoFiscal As Boolean,
                                   ByVal FiltroRazaoSocial As String,
                                   ByVal FiltroInformacoesAdicionais As String,
                                   ByVal LMC As Boolean,
                                   ByVal FiltroListaChavesAcessoNFE As String,
                                   ByVal FiltroProdEfetivado As String,
                                   ByVal FiltroValidacoes As String)

        Try

            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select e.Serie,"
            SQL += "e.Numero,"
            SQL += "e.DataEmissao,"
            SQL += "e.CnpjCpf,"
            SQL += "e.RazaoSocial,"
            SQL += "e.ValorTotal,"
            SQL += "e.NumeroNFE,"
            SQL += "e.ChaveAcessoNFE,"
            SQL += "e.SeqRecepcao,"
            SQL += "e.Status,"
            ' Shows "E" when the note row has TipoEntrada = 'X', and "S" otherwise.
            SQL += "EntradaSaida = case when n.TipoEntrada = 'X' then 'E' else 'S' end,"
            SQL += "e.DataHoraEnvio,"
            SQL += "n.UF,"
            SQL += "e.UFEmitente,"
            SQL += "e.CodigoResposta,"
            SQL += "e.MensagemResposta,"
            SQL += "e.ReciboSefaz,"
            SQL += "e.DataHoraRecibo,"
            SQL += "e.ProtocoloSefaz,"
            SQL += "e.CNPJCPFEmitente,"
            SQL += "e.RazaoSocialEmitente,"
            SQL += "StatusConsultaNFe = isnull(e.StatusConsultaNFe,'N'),"
            SQL += "[Cod. Mensagem Validacao] = CodMsgSefaz,"
            SQL += "[MensagemValidacao] = MsgSefaz,"
            SQL += "VersaoNFE = e.VersaoNF,"
            SQL += "e.DataHoraGravacao,"
            SQL += "e.Microcomputador,"
            SQL += "e.DataHoraConsultaNFe,"
            SQL += "ComputadorValidacao = isnull(n.ComputadorValidacao, ''),"
            SQL += "e.UsuarioConsultaNFe,"
            SQL += "[Data/Hora Ultima Consulta Eventos] = n.DataHoraUltimaConsultaEvento,"
            SQL += "e.DataHoraConsultaEventoRobo,"
            SQL += "e.DataHoraConsultaConsultaCadEmit,"
            SQL += "e.DataHoraExtracaoXML,"
            SQL += "n.DataEntradaSaidaApuracao,"
            SQL += "n.DataEntradaSaida,"
            SQL += "n.TudoCertoParaSPED,"
            SQL += "n.DataHoraImpSPED,"
            SQL += "n.UsuarioImpSPED,"
            SQL += "n.DataHoraUltimaExclusao,"
            ' Counts every event row for the same inbox and access key, whatever the event type.
            SQL += "QtdeEventos = (select count(*) from RFDNFEEVE v with (nolock) where v.CaixaEntrada = e.CaixaEntrada and v.ChaveAcessoNFE = e.ChaveAcessoNFE),"

            ' Each of the three event columns takes the latest matching event as
            ' "type-description". Manifestation types are ordered by send time, correction types
            ' 110110/110111 by event date, and all other types by event date. A key with no
            ' matching event gets NULL.
            SQL += "EveManifestacao = (select top 1 v.TpEvento + '-' + descEvento from RFDNFEEVE v with (nolock) where v.CaixaEntrada = e.CaixaEntrada and v.ChaveAcessoNFE = e.ChaveAcessoNFE"
            SQL += " and v.tpEvento in ('210200','210210','210220','210240') ORDER BY DataHoraEnvio DESC ),"

            SQL += "EveCartaCorrecao = (select top 1 v.TpEvento + '-' + descEvento from RFDNFEEVE v with (nolock) where v.CaixaEntrada = e.CaixaEntrada and v.ChaveAcessoNFE = e.ChaveAcessoNFE"
            SQL += " and v.tpEvento in ('110110','110111') ORDER BY DataEvento DESC ),"

            SQL += "EveOutros = (select top 1 v.TpEvento + '-' + descEvento from RFDNFEEVE v with (nolock) where v.CaixaEntrada = e.CaixaEntrada and v.ChaveAcessoNFE = e.ChaveAcessoNFE"
            SQL += " and v.tpEvento not in ('110110','110111','210200','210210','210220','210240') ORDER BY DataEvento DESC ),"

            SQL += "DataHoraDownloadNFE = (select max(DataHoraDownloadNFE) from RFDNFEConsultaDest v with (nolock) where v.CaixaEntrada = e.CaixaEntrada and v.ChaveAcessoNFE = e.ChaveAcessoNFE ), "
            SQL += "CnpjCpfAutXML,"
            SQL += "LogObs = isnull(e.LogObs,''),"
            SQL += "n.ValorICMSSubs,"
            SQL += "FinalidadeNfe,"
            SQL += "CFOP,"
            SQL += "TipoValidacao = isnull(e.TipoValidacao, ''),"

            ' cSit codes 0, 1 and X get descriptive labels. Any other value, including empty, is
            ' shown as stored.
            SQL += "cSit = case when isnull(e.cSit,'') = '0' then '0-Não Habilitado' when isnull(e.cSit,'') = '1' then '1-Habilitado' when isnull(e.cSit,'') = 'X' then 'X-Erro na Consulta' else isnull(e.cSit,'') end"

            ' The fiscal integration screen also shows the accounting timestamp.
            If ChamadoTela08IntegracaoFiscal = True Then
                SQL += ",e.DataHoraContabil"
            End If

            SQL += " from RFDNFE e with (nolock), "
            SQL += " TORROREXNota1 n with (nolock)"
            SQL += " where e.CaixaEntrada = n.CaixaEntrada"
            SQL += " and e.CNPJCPFEmitente = n.CNPJCPFEmitente"
            SQL += " and e.Serie = n.Serie"
            SQL += " and e.Numero = n.Numero"
            ' isnull on both sides lets notes without an access key still join; without it, NULL =
            ' NULL would never match.
            SQL += " and isnull(e.ChaveAcessoNfe, '') = isnull(n.ChaveAcessoNfe, '')"
            SQL += " and e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)

            ' "<" means all statuses; any other value must equal e.Status exactly.
            If Not Status = "<" Then
                SQL += " and e.Status = " & Funcoes.aspas(Status)
            End If

            ' Outside the fiscal integration screen, the range applies to emission date. On that
            ' screen it applies to the entry/exit date, falling back to emission when a note has
            ' none.
            If ChamadoTela08IntegracaoFiscal = False Then
                SQL += " and e.DataEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                SQL += " and e.DataEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
            Else
                SQL += " and isnull(n.DataEntradaSaida, e.DataEmissao) >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                SQL += " and isnull(n.DataEntradaSaida, e.DataEmissao) <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
            End If

            ' Only "S" and "E" narrow the movement type; any other non-blank value adds nothing.
            If Not TipoMovimento.Trim.Length = 0 Then
                If TipoMovimento = "S" Then
                    SQL += " and n.TipoSaida = 'X'"
                ElseIf TipoMovimento = "E" Then
                    SQL += " and n.TipoEntrada = 'X'"
                End If
            End If
            ' Unless BAK is "S", only notes whose emitter is the current inbox itself are listed.
            If BAK <> "S" Then
                SQL += " and e.CNPJCPFEmitente = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            End If
            If SerieEspecifico.Trim.Length > 0 Or NumeroEspecifico.Trim.Length > 0 Then
                If SerieEspecifico.Trim.Length > 0 Then
                    SQL += " and e.Serie     = " & Funcoes.aspas(SerieEspecifico.Trim)
                End If
                If NumeroEspecifico.Trim.Length > 0 Then

                    Dim Nums As String()
                    ' A comma switches the number filter to a list. Example: "12, 0, abc, 15"
                    ' gives "e.Numero IN (12,15)", because Val reads both 0 and "abc" as 0 and
                    ' those entries are dropped. If every entry drops, no number clause is added.
                    ' A single entry goes through Val as is, so "abc" becomes "e.Numero = 0".
                    Nums = NumeroEspecifico.Trim.Split(",")

                    If Nums.Count = 1 Then
                        SQL += " and e.Numero  = " & Val(NumeroEspecifico.Trim)
                    Else
                        Dim CountNums As Integer
                        Dim wNumeros As String = ""
                        For CountNums = 0 To Nums.Count - 1
                            If Not Val(Nums(CountNums).Trim) = 0 Then
                                wNumeros += CStr(Val(Nums(CountNums).Trim)) & ","
                            End If
                        Next
                        If Not wNumeros.Trim.Length = 0 Then
                            ' Removes the trailing comma left by the loop.
                            wNumeros = Mid(wNumeros, 1, Len(wNumeros) - 1)
                            SQL += " and e.Numero IN (" & wNumeros & ")"
                        End If
                    End If

                End If
                ' A series given without a number also limits the list to notes emitted by the
                ' inbox itself.
                If SerieEspecifico.Trim.Length > 0 And NumeroEspecifico.Trim.Length = 0 Then
                    SQL += " and e.CNPJCPFEmitente = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                End If
            End If

            If ChaveEspecifica.Trim.Length > 0 Then
                ' The key is compared exactly, with any apostrophes doubled before embedding.
                SQL += " and e.ChaveAcessoNFE = '" & ChaveEspecifica.Trim().Replace("'", "''") & "'"
            End If

            ' The name filter applies only when TipoMovimento is "S" (recipient name) or "E"
            ' (emitter name). "*" becomes the SQL wildcard "%", so "ACME*" matches names starting
            ' with ACME. Without "*", the match is exact.
            If Not FiltroRazaoSocial.Trim.Length = 0 Then
                If TipoMovimento = "S" Then
                    SQL += " and e.RazaoSocial like '" & FiltroRazaoSocial.Replace("*", "%").Replace("'", "''") & "'"
                ElseIf TipoMovimento = "E" Then
                    SQL += " and e.RazaoSocialEmitente like '" & FiltroRazaoSocial.Replace("*", "%").Replace("'", "''") & "'"
                End If
            End If

            ' LMC keeps only notes that have at least one item with a non-empty cProdANP.
            If LMC = True Then
                SQL += " and exists (select 1 from TORROREXNota1Item i with (nolock)"
                SQL += " where i.CaixaEntrada = n.CaixaEntrada"
                SQL += " and i.CNPJCPFEmitente = n.CNPJCPFEmitente"
                SQL += " and i.serie = n.serie"
                SQL += " and i.numero = n.numero"
                SQL += " and  isnull(cProdANP,'') <> '')"
            End If

            If Not FiltroListaChavesAcessoNFE.Trim.Length = 0 Then
                ' Each key becomes a positional parameter on cmd; the Finally block clears them.
                SQL += " and e.ChaveAcessoNFE in (" & ListaParametrosIN(FiltroListaChavesAcessoNFE.Trim()) & ")"
            End If

            ' Keeps notes that have an item whose infAdprod matches the pattern, with "*" as the
            ' wildcard.
            If Not FiltroInformacoesAdicionais.Trim.Length = 0 Then

                SQL += " and exists (select 1 from TORROREXNota1Item i with (nolock)"
                SQL += " where i.CaixaEntrada = n.CaixaEntrada"
                SQL += " and i.CNPJCPFEmitente = n.CNPJCPFEmitente"
                SQL += " and i.serie = n.serie"
                SQL += " and i.numero = n.numero"

                SQL += " and i.infAdprod like '" & FiltroInformacoesAdicionais.Replace("*", "%").Replace("'", "''") & "'"

                SQL += ")"

            End If

            If Not FiltroProdEfetivado.Trim.Length = 0 Then

                SQL += " and exists (select 1 from TORROREXNota1Item i with (nolock)"
                SQL += " where i.CaixaEntrada = n.CaixaEntrada"
                SQL += " and i.CNPJCPFEmitente = n.CNPJCPFEmitente"
                SQL += " and i.serie = n.serie"
                SQL += " and i.numero = n.numero"

                If Not FiltroProdEfetivado.Trim.Length = 0 Then

                    Dim Nums As String()
                    ' A single value matches the effective product code (falling back to
                    ' CodigoProduto), the EAN or the EANTrib. With commas, entries that Val reads
                    ' as 0 are dropped, such as codes starting with a letter. The list form also
                    ' compares the effective code without the CodigoProduto fallback.
                    Nums = FiltroProdEfetivado.Trim.Split(",")

                    If Nums.Count = 1 Then
                        SQL += " and (isnull(i.CodigoProdutoEfetivado, i.CodigoProduto)  = " & Funcoes.aspas(FiltroProdEfetivado.Trim()) & " or i.EAN = " & Funcoes.aspas(FiltroProdEfetivado.Trim()) & " or i.EANTrib = " & Funcoes.aspas(FiltroProdEfetivado.Trim()) & ") "
                    Else
                        Dim CountNums As Integer
                        Dim wNumeros As String = ""
                        For CountNums = 0 To Nums.Count - 1
                            If Not Val(Nums(CountNums).Trim) = 0 Then
                                wNumeros += Funcoes.aspas(Nums(CountNums).Trim) & ","
                            End If
                        Next
                        If Not wNumeros.Trim.Length = 0 Then
                            wNumeros = Mid(wNumeros, 1, Len(wNumeros) - 1)
                            SQL += " and (isnull(i.CodigoProdutoEfetivado, '') IN (" & wNumeros & ") or i.EAN IN (" & wNumeros & ") or i.EANTrib IN (" & wNumeros & "))"
                        End If
                    End If

                End If


                SQL += ")"

            End If

            ' Only the literal option texts are recognised; any other value adds no clause. The
            ' "Sem Manifestação Definitiva" option excludes notes that have event 210200, 210220
            ' or 210240 for the same inbox and key.
            If Not FiltroValidacoes.Trim = "Não Filtrar (mostrar todos)" Then
                If FiltroValidacoes.Trim = "Filtrar Sem Manifestação Definitiva" Then
                    SQL += " and not exists ( "
                    SQL += "   select 1 from RFDNFEEVE v with (nolock) "
                    SQL += "   where v.CaixaEntrada = n.CaixaEntrada "
                    SQL += "   and v.ChaveAcessoNFE = n.ChaveAcessoNFE"
                    SQL += "   and v.tpEvento in ('210200','210220','210240')"
                    SQL += " )"
                End If
            End If

            SQL += " order by e.numeroNFE"

            cmd.CommandText = SQL
            ' Allows up to 1800 seconds (30 minutes). The value stays on the shared command for
            ' later calls that do not set their own.
            cmd.CommandTimeout = 1800

            Dim DS As New DataSet
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")
            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"


        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Clears the parameters added by ListaParametrosIN, even on failure, so they cannot
            ' attach to the next query on cmd.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Lists notes received in the inbox from other emitters within an emission date range. Each
    ''' row carries the emitter's address, the stored registration consultation result and its
    ''' timestamp.
    ''' </summary>
    Public Sub PopulaGridCadastroEmitente(ByRef DataGridView1 As DataGridView,
                                          ByVal CaixaEntrada As String,
                                          ByVal DataEmissaoDe As String,
                                          ByVal DataEmissaoAte As String,
                                          ByVal Opcao As String,
                                          ByVal Filtro As String,
                                          ByVal ValorFiltro As String)

        Try

            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "Select e.CaixaEntrada,"
            SQL += " e.DataEmissao,"
            SQL += " e.Serie,"
            SQL += " e.NumeroNFE,"
            SQL += " e.ValorTotal,"
            SQL += " e.CNPJCPFEmitente,"
            SQL += " e.RazaoSocialEmitente, "
            SQL += " e.ChaveAcessoNFE,"
            SQL += " e.DataHoraGravacao,"
            SQL += " e.DataHoraConsultaConsultaCadEmit,"
            SQL += " e.consultacademitxml,"

            SQL += " cSit = case when isnull(e.cSit,'') = '0' then '0-Não Habilitado' "
            SQL += "             when isnull(e.cSit,'') = '1' then '1-Habilitado' "
            SQL += "             when isnull(e.cSit,'') = 'X' then 'X-Erro na Consulta'"
            SQL += "             else isnull(e.cSit,'') end,"

            ' indCredNFe codes 0 to 4 become labels; anything else, including NULL, shows as
            ' empty.
            SQL += " indCredNFe = case when isnull(e.indCredNFe,'') = '0' then '0 - Não credenciado para emissão da NF-e'"
            SQL += "                   when isnull(e.indCredNFe,'') = '1' then '1 - Credenciado para emissão da NF-e'"
            SQL += "                   when isnull(e.indCredNFe,'') = '2' then '2 - Credenciado com obrigatoriedade para todas operações'"
            SQL += "                   when isnull(e.indCredNFe,'') = '3' then '3 - Credenciado com obrigatoriedade parcial'"
            SQL += "                   when isnull(e.indCredNFe,'') = '4' then '4 - SEFAZ Consultada não fornece a informação' else '' end,"


            SQL += " e.NroEmitente,"
            SQL += " e.ComplementoEmitente,"
            SQL += " e.BairroEmitente,"
            SQL += " e.EnderecoEmitente,"
            SQL += " e.CidadeEmitente,"
            SQL += " e.UFEmitente,"
            SQL += " e.CEPEmitente,"
            ' Obs flags emitters from the listed states as not served by the web service; emitters
            ' from other states get an empty note.
            SQL += " Obs = case when e.UFEmitente in ('AL','AP','DF','ES','MG','PA','PI','RJ','RO','RR','SE','TO') then concat('UF do Emitente ', e.UFEmitente , ' Não atendido pelo WebService') else ''  end"
            SQL += " From RFDNFE e with (NOLOCK) "

            SQL += " Where e.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada)
            ' The date bounds are formatted by Funcoes.SQLDate with the "S" and "date" options,
            ' not by the CDate formatting used in the other grid methods.
            SQL += " And   e.DataEmissao  >=" & Funcoes.SQLDate(DataEmissaoDe, "S", "date")
            SQL += " And   e.DataEmissao  <=" & Funcoes.SQLDate(DataEmissaoAte, "S", "date")
            ' Excludes notes whose emitter is the inbox itself.
            SQL += " And   e.CNPJCPFEmitente <> e.Caixaentrada"

            If Not Opcao = "<Todos>" Then

                If Opcao = "Documentos Consultados" Then
                    SQL += " And DataHoraconsultaConsultaCadEmit is not null "
                ElseIf Opcao = "Documentos Não Consultados" Then
                    SQL += " And DataHoraconsultaConsultaCadEmit is null"
                End If

            End If

            ' Filtro chooses where ValorFiltro applies: the NFe number (through
            ' Funcoes.SQLDecimal), the exact CNPJ, or a contains match on the emitter name
            ' ("%value%").
            If Not Filtro = "<Todos>" Then

                If Filtro = "Filtrar Nr.NFE:" Then

                    SQL += " AND e.NumeroNFE = " & Funcoes.SQLDecimal(ValorFiltro)

                ElseIf Filtro = "Filtrar CNPJ:" Then

                    SQL += " AND e.CNPJCPFEmitente = " & Funcoes.aspas(ValorFiltro)

                ElseIf Filtro = "Razão Social:" Then

                    SQL += " AND e.RazaoSocialEmitente LIKE '%" & Replace(ValorFiltro, "'", "''") & "%'"

                End If

            End If

            SQL += " order by e.DataEmissao"

            cmd.CommandText = SQL
            Dim DS As New DataSet
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")
            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the inbox's registration data into the CX fields. It reads the DANFE settings from the
    ''' INI file, switches DB to the central database connection string and reads the
    ''' TORROREXCaixaEntrada row. It throws when no row matches, and DB stays pointed at the central
    ''' database afterwards.
    ''' </summary>
    Public Sub SelectDadosCaixaEntrada(ByVal CaixaEntrada As String, ByVal Ambiente As String, ByVal MySettingsConnectionStringDBCentralizador As String, ByVal MySettingsArquivoINIemUso As String)
        Try
            Dim IniFiscal As String
            IniFiscal = MySettingsArquivoINIemUso

            ' On a normal return these three lines are always replaced by the address-based lines
            ' below; they stay only when the method throws.
            CXEmitenteLinha1 = Funcoes.INIRead(IniFiscal, "DANFE", "EmitenteLinha1", "").Trim()
            CXEmitenteLinha2 = Funcoes.INIRead(IniFiscal, "DANFE", "EmitenteLinha2", "").Trim()
            CXEmitenteLinha3 = Funcoes.INIRead(IniFiscal, "DANFE", "EmitenteLinha3", "").Trim()
            CXDanfeDecQtde = "4"
            CXDanfeDecUnit = Funcoes.INIRead(IniFiscal, "DANFE", "DanfeDecUnit", "4")

            ' An OleDbConnection's connection string cannot be changed while it is open, so any
            ' open connection is closed first.
            If DB.State = ConnectionState.Open Then DB.Close()

            DB.ConnectionString = MySettingsConnectionStringDBCentralizador

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select * from TORROREXCaixaEntrada (nolock)"
            SQL += " where Identificacao = " & Funcoes.aspas(CaixaEntrada)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' A missing row throws, and the outer Catch rewraps it with the "Mensagem do
            ' Processamento" prefix.
            If Not RS.Read Then
                Throw New Exception("Registro no Cadastro de Caixas de Entrada no Centralizador Não Mais Localizado Na Base de Dados")
            Else
                CXCnpjf = RS("Identificacao").ToString().Trim()
                CXNome = RS("Nome").ToString().Trim()
                CXEmail = RS("Email").ToString().Trim()
                CXEndereco = RS("Endereco").ToString().Trim()
                CXBairro = RS("Bairro").ToString().Trim()
                CXNro = RS("Nro").ToString().Trim()
                CXComplemento = RS("Complemento").ToString().Trim()
                ' IE is stripped of ".", "-", "/" and ",": "12.345.678/0001" becomes
                ' "123456780001".
                CXIE = RS("IE").ToString().Trim().Replace(".", "").Replace("-", "").Replace("/", "").Replace(",", "")
                CXCodigoServicoISS = RS("CodigoServicoISS").ToString().Trim()
                CXInscricaoMunicipal = RS("InscricaoMunicipal").ToString().Trim()
                CXCNAE = RS("CNAE").ToString().Trim()
                CXOptanteSimplesNacional = RS("OptanteSimplesNacional").ToString().Trim()
                CXCodigoCidade = RS("CodigoCidade").ToString.Trim
                CXCidade = RS("Cidade").ToString().Trim()
                CXUF = RS("UF").ToString().Trim()
                ' CEP and telephone are stripped the same way: "01234-567" becomes "01234567", and
                ' "(11) 2345-6789" becomes "1123456789".
                CXCEP = RS("CEP").ToString().Trim().Replace("-", "").Replace(".", "").Replace("/", "")
                CXTelefone = RS("Telefone").ToString().Trim().Replace("(", "").Replace(")", "").Replace("-", "").Replace(".", "").Replace(" ", "")
                CXContato = RS("Contato").ToString().Trim()

                CXEmitenteLinha1 = CXEndereco & ", " & CXNro & " / " & CXBairro & " " & CXCidade & "-" & CXUF
                CXEmitenteLinha2 = "CEP: " & CXCEP & " / FONE: " & CXTelefone
                CXEmitenteLinha3 = ""

            End If

            ' The reader must be closed before cmd can run another query on DB.
            RS.Close()


        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Grid query for the fiscal integration and status screens. Status decides which columns are
    ''' selected and whether TORROREXNota1 (n) is joined: 8 and 9 read RFDNFE alone, and G joins n
    ''' but leaves out the event, UF and e-mail columns. MySettingsNotaFiscalSQL = "S" emits syntax
    ''' with case, two-argument isnull, nolock hints and inbox filters; any other value emits iif
    ''' and one-argument isnull, with no inbox filter. FiltroTipoUso "0" means no item-use filter.
    ''' </summary>
    Public Sub PopulaGridNotasIntFiscal(ByRef DataGridView1 As DataGridView,
                                               ByRef Competencia As DateTimePicker,
                                               ByVal Ambiente As String,
                                               ByVal Status As String,
                                               ByVal SerieEspecifico As String,
                                               ByVal NumeroEspecifico As String,
                                               ByVal MySettingsNotaFiscalSQL As String,
                                               ByVal MySettingsCaixaEntradaCorrente As String,
                                               ByVal DataInicio As String,
                                               ByVal DataFinal As String,
                                               ByVal TipoMovimento As String,
                                               ByVal BAK As String,
                                               ByVal ChamadoTela08IntegracaoFiscal As Boolean,
                                               ByVal FiltroRazaoSocial As String,
                                               ByVal FiltrarXMLAindaNãoIntegrados As Boolean,
                                               ByVal PegaManifestacao As String,
                                               ByVal TipoData As String,
                                               ByRef FiltroTipoUso As String
                                               )
        Try

            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select e.Serie,"
            SQL += "e.Numero,"
            SQL += "e.DataEmissao,"
            SQL += "e.CnpjCpf,"
            SQL += "e.RazaoSocial,"
            SQL += "e.ValorTotal,"
            ' Without n, CFOP has no source row, so statuses 8 and 9 get an empty constant column
            ' in its place.
            SQL += If(Status = "8" Or Status = "9", "'' AS CFOP,", "n.CFOP,")
            SQL += "e.NumeroNFE"
            ' Only these statuses add the key, reception sequence, environment and send time
            ' columns. Other statuses, such as 1 or 6, get just the basic columns.
            If Status = "2" Or
               Status = "3" Or
               Status = "4" Or
               Status = "5" Or
               Status = "7" Or
               Status = "8" Or
               Status = "9" Or
               Status = "W" Or
               Status = "X" Or
               Status = "C" Or
               Status = "E" Or
               Status = "G" Then
                SQL += ",e.ChaveAcessoNFE"
                SQL += ",e.SeqRecepcao"
                If MySettingsNotaFiscalSQL = "S" Then
                    ' Submission environment 1 or 3 shows as production; any other value shows as
                    ' homologation.
                    SQL += ",AmbienteSubmetido = case when e.AmbienteSubmetido in ('1','3') then 'Produção' else 'Homologação' end"
                Else
                    SQL += ", iif(e.AmbienteSubmetido in ('1','3'), 'Produção', 'Homologação') AS AmbienteSubmetido"
                End If
                SQL += ",e.DataHoraEnvio"

                If Status <> "8" And Status <> "9" And Status <> "G" Then
                    If MySettingsNotaFiscalSQL = "S" Then
                        ' DataEvento is the latest event send time for the key. When
                        ' PegaManifestacao lists event types, three more subqueries each call
                        ' ListaParametrosIN, adding one parameter set per call. Parameters bind by
                        ' position, so they must be appended in the same order as their "?"
                        ' markers appear in the text, which this top-to-bottom build keeps.
                        SQL += ",DataEvento=(SELECT MAX(v.DataHoraEnvio) FROM RFDNFEEVE v WITH (NOLOCK) WHERE v.CaixaEntrada=n.CaixaEntrada and v.ChaveAcessoNFE=n.ChaveAcessoNFE and v.CaixaEntrada=e.CaixaEntrada and v.ChaveAcessoNFE=e.ChaveAcessoNFE)"
                        If PegaManifestacao.Length > 0 Then
                            SQL += ",CodigoDoEvento=(SELECT MAX(v.TpEvento) FROM RFDNFEEVE v WITH (NOLOCK) WHERE v.CaixaEntrada=n.CaixaEntrada AND v.ChaveAcessoNFE=n.ChaveAcessoNFE AND v.CaixaEntrada=e.CaixaEntrada AND v.ChaveAcessoNFE=e.ChaveAcessoNFE AND v.TpEvento IN(" & ListaParametrosIN(PegaManifestacao) & "))"
                            SQL += ",DescricaoEvento=(SELECT MAX(UPPER(v.descEvento)) FROM RFDNFEEVE v WITH (NOLOCK) WHERE v.CaixaEntrada=n.CaixaEntrada AND v.ChaveAcessoNFE=n.ChaveAcessoNFE AND v.CaixaEntrada=e.CaixaEntrada AND v.ChaveAcessoNFE=e.ChaveAcessoNFE AND v.TpEvento IN(" & ListaParametrosIN(PegaManifestacao) & "))"
                            SQL += ",ProtocoloSefazManif=(SELECT MAX(v.ProtocoloSefaz) FROM RFDNFEEVE v WITH (NOLOCK) WHERE v.CaixaEntrada=n.CaixaEntrada AND v.ChaveAcessoNFE=n.ChaveAcessoNFE AND v.CaixaEntrada=e.CaixaEntrada AND v.ChaveAcessoNFE=e.ChaveAcessoNFE AND v.TpEvento IN(" & ListaParametrosIN(PegaManifestacao) & "))"
                        End If
                    End If
                End If

                If Status <> "8" And Status <> "9" And Status <> "G" Then
                    SQL += ",n.UF AS UF"
                    SQL += ",n.Faturas"
                    If MySettingsNotaFiscalSQL = "S" Then
                        ' E-mail of the recipient registered under the current inbox with the
                        ' note's CnpjCpf, or empty when there is none.
                        SQL += ", Email = ISNULL(( SELECT Email FROM TORROREXDestinatarios WITH (NOLOCK)"
                        SQL += " where CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                        SQL += " and CnpjCpf = n.CnpjCpf ), '')"
                    Else
                        SQL += ", (select Email from TORROREXDestinatarios "
                        SQL += " where CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                        SQL += " and CnpjCpf = n.CnpjCpf ) as Email "
                    End If
                End If

                If Status = "2" Or
                   Status = "3" Or
                   Status = "4" Or
                   Status = "5" Or
                   Status = "7" Or
                   Status = "8" Or
                   Status = "9" Or
                   Status = "W" Or
                   Status = "X" Or
                   Status = "C" Or
                   Status = "E" Or
                   Status = "G" Then
                    SQL += ",e.CodigoResposta"
                    SQL += ",e.MensagemResposta"
                    SQL += ",e.ReciboSefaz"
                    SQL += ",e.DataHoraRecibo"
                    SQL += ",e.ProtocoloSefaz"
                    ' The emitter columns appear only in the "S" dialect and only for these
                    ' statuses.
                    If (Status = "4" Or
                            Status = "5" Or
                            Status = "7" Or
                            Status = "W" Or
                            Status = "X" Or
                            Status = "C" Or
                            Status = "E" Or
                            Status = "G") And
                            MySettingsNotaFiscalSQL = "S" Then
                        SQL += ",n.CNPJCPFEmitente, e.RazaoSocialEmitente"
                    End If
                    If Status = "3" Or
                       Status = "4" Or
                       Status = "5" Or
                       Status = "7" Or
                       Status = "W" Or
                       Status = "X" Or
                       Status = "C" Or
                       Status = "E" Or
                       Status = "G" Then

                        SQL += ",e.CodMsgSefaz"
                        SQL += ",e.MsgSefaz"

                        If MySettingsNotaFiscalSQL = "S" Then
                            SQL += ",StatusConsultaNFe = isnull(e.StatusConsultaNFe,'N')"
                            SQL += ",e.DataHoraGravacao"
                            SQL += ",e.DataHoraConsultaNFe"
                            SQL += ",n.DataEntradaSaidaApuracao"
                            SQL += ",n.DataEntradaSaida"
                            SQL += ",n.DataHoraImpSPED"
                            SQL += ",n.TudoCertoParaSPED"
                            SQL += ",n.UsuarioImpSPED"

                        Else
                            ' In the other dialect, only the consultation status is added,
                            ' defaulting to 'N'.
                            SQL += ",iif(isnull(e.StatusConsultaNFe),'N',e.StatusConsultaNFe) AS StatusConsultaNFe"
                        End If
                    End If
                End If

                If Status = "5" Or Status = "6" Then
                    SQL += ",e.JustificativaContingencia"
                    SQL += ",e.DataHoraContingencia"
                End If

            End If

            If Status <> "8" And Status <> "9" And Status <> "G" Then
                If MySettingsNotaFiscalSQL = "S" Then
                    SQL += ", QtdeEventos = (select count(*) from RFDNFEEVE v with (nolock) where v.CaixaEntrada = e.CaixaEntrada and v.ChaveAcessoNFE = e.ChaveAcessoNFE)"
                    SQL += ", LogObs = isnull(e.LogObs,'')"
                Else
                    ' In the other dialect, QtdeEventos counts only events with response code 135
                    ' or 136, matched by key alone.
                    SQL += ", (select count(*) from RFDNFEEVE AS v where v.ChaveAcessoNFE = e.ChaveAcessoNFE and v.CodigoResposta in ('135','136') ) AS QtdeEventos"
                End If
            End If

            If MySettingsNotaFiscalSQL = "S" Then
                If ChamadoTela08IntegracaoFiscal = True Then
                    SQL += ",e.DataHoraContabil"
                End If

                SQL += " from RFDNFE e with (nolock)"
            Else
                SQL += " from RFDNFE e"
            End If


            ' Statuses 8 and 9 have no n in FROM, so every clause that refers to n is guarded by
            ' the same test.
            If Not (Status = "8" Or Status = "9") Then
                If MySettingsNotaFiscalSQL = "S" Then
                    SQL += ", TORROREXNota1 n with (nolock)"
                Else
                    SQL += ", TORROREXNota1 n"
                End If
            End If

            ' The environment filter is always present and opens the WHERE clause, so every later
            ' clause can start with "and".
            SQL += " where e.AmbienteSubmetido = " & Funcoes.aspas(Ambiente)

            If Status <> "8" And Status <> "9" Then
                SQL += " and  e.Serie = n.Serie"
                SQL += " and e.Numero = n.Numero"
            End If

            ' Keeps notes that have at least one item whose UsoNFEntrada equals FiltroTipoUso.
            If FiltroTipoUso <> "0" And Status <> "8" And Status <> "9" Then
                SQL += " and exists (select 1 from TORROREXNota1Item i with (nolock)"
                SQL += " where i.CaixaEntrada = n.CaixaEntrada"
                SQL += " and i.CNPJCPFEmitente = n.CNPJCPFEmitente"
                SQL += " and i.serie = n.serie"
                SQL += " and i.numero = n.numero"
                SQL += " and i.UsoNFEntrada = '" & Replace(FiltroTipoUso, "'", "''") & "'"
                SQL += " )"
            End If

            If MySettingsNotaFiscalSQL = "S" Then
                SQL += " and e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                If Status <> "8" And Status <> "9" Then
                    SQL += " and e.CaixaEntrada = n.CaixaEntrada"
                    SQL += " and e.CNPJCPFEmitente = n.CNPJCPFEmitente"
                End If
                ' The emitter is limited to the inbox itself only for entries ("E"), only when BAK
                ' is not "S", and only in the "S" dialect.
                If BAK <> "S" And TipoMovimento = "E" Then
                    SQL += " and e.CNPJCPFEmitente = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                End If
            End If

            ' For these statuses, key and NFe number must also agree between e and n.
            If Status = "3" Or Status = "4" Or Status = "7" Or Status = "W" Or Status = "X" Or Status = "C" Or Status = "E" Then
                SQL += " and e.ChaveAcessoNFE = n.ChaveAcessoNFE"
                SQL += " and e.NumeroNFE = n.NumeroNFE"
            End If

            If Not TipoMovimento.Trim.Length = 0 And Status <> "8" And Status <> "9" And Status <> "G" Then
                If TipoMovimento = "S" Then
                    SQL += " and n.TipoSaida = 'X'"
                ElseIf TipoMovimento = "E" Then
                    SQL += " and n.TipoEntrada = 'X'"
                End If
            End If
            If SerieEspecifico.Trim.Length > 0 Or NumeroEspecifico.Trim.Length > 0 Then
                If SerieEspecifico.Trim.Length > 0 Then
                    SQL += " and e.Serie     = " & Funcoes.aspas(SerieEspecifico.Trim)
                End If
                If NumeroEspecifico.Trim.Length > 0 Then
                    ' Accepts a single number only. Val turns "abc" into 0 and "12abc" into 12.
                    SQL += " and e.Numero  = " & CStr(Val(NumeroEspecifico.Trim))
                End If
                If SerieEspecifico.Trim.Length > 0 And NumeroEspecifico.Trim.Length = 0 Then
                    SQL += " and e.CNPJCPFEmitente = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                End If
            End If
            If Not FiltroRazaoSocial.Trim.Length = 0 Then
                If TipoMovimento = "S" Then
                    SQL += " and e.RazaoSocial like '" & FiltroRazaoSocial.Replace("*", "%").Replace("'", "''") & "'"
                ElseIf TipoMovimento = "E" Then
                    SQL += " and e.RazaoSocialEmitente like '" & FiltroRazaoSocial.Replace("*", "%").Replace("'", "''") & "'"
                End If
            End If
            ' Applies only when at least one date is given. The first branch formats the dates
            ' through Funcoes.SQLDate in the configured dialect; the others use CDate with
            ' yyyy/MM/dd.
            If Not DataInicio.Trim.Length = 0 Or Not DataFinal.Trim.Length = 0 Then
                If ChamadoTela08IntegracaoFiscal = False Or
                   Status = "G" Then
                    SQL += " and e.DataEmissao >= " & Funcoes.SQLDate(DataInicio, MySettingsNotaFiscalSQL, "date")
                    SQL += " and e.DataEmissao <= " & Funcoes.SQLDate(DataFinal, MySettingsNotaFiscalSQL, "date")
                Else
                    ' "E", and statuses 8 and 9, which have no n, filter by emission date. Otherwise
                    ' the filter uses the assessment date, falling back to emission.
                    If TipoData = "E" Or Status = "8" Or Status = "9" Then
                        SQL += " and e.DataEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                        SQL += " and e.DataEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
                    Else
                        ' Assessment-date filter; notes without an assessment date fall back to
                        ' their emission date.
                        SQL += " and isnull(n.DataEntradaSaidaApuracao, e.DataEmissao) >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                        SQL += " and isnull(n.DataEntradaSaidaApuracao, e.DataEmissao) <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd"))
                    End If
                End If
            End If
            ' Status G gets no status filter at all. W, X, C and E each match only themselves.
            ' With TipoMovimento "<", any other status lists both 4 and 7; otherwise the exact
            ' status is required.
            If Status <> "G" Then
                If (TipoMovimento = "<" Or Status = "W" Or Status = "X" Or Status = "C" Or Status = "E") Then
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
                    If ChamadoTela08IntegracaoFiscal = True Then
                        ' On the integration screen in the "S" dialect, this option keeps only
                        ' notes that have no accounting timestamp yet.
                        If FiltrarXMLAindaNãoIntegrados = True Then
                            SQL += " and e.DataHoraContabil is null"
                        End If
                    End If
                End If
            End If

            ' Manifestation filter: keeps notes that have an event of a listed type. Its
            ' parameters are appended after any added by the select-list subqueries, which matches
            ' the order of their markers in the text.
            If Not PegaManifestacao.Length = 0 Then
                If Status = "2" Or
                   Status = "3" Or
                   Status = "4" Or
                   Status = "5" Or
                   Status = "7" Or
                   Status = "8" Or
                   Status = "9" Or
                   Status = "W" Or
                   Status = "X" Or
                   Status = "C" Or
                   Status = "E" Or
                   Status = "G" Then
                    If Status <> "8" And Status <> "9" And Status <> "G" Then
                        SQL += " and exists (SELECT * "
                        SQL += " FROM RFDNFEEVE v WITH (NOLOCK) WHERE v.CaixaEntrada=n.CaixaEntrada "
                        SQL += " and v.ChaveAcessoNFE=n.ChaveAcessoNFE and v.CaixaEntrada=e.CaixaEntrada "
                        SQL += " and v.ChaveAcessoNFE=e.ChaveAcessoNFE and v.TpEvento IN(" & ListaParametrosIN(PegaManifestacao) & "))"
                    End If
                End If
            End If

            SQL += " order by e.numeroNFE"

            cmd.CommandText = SQL
            ' 0 removes the time limit. The value stays on the shared command for later calls.
            cmd.CommandTimeout = 0

            Dim DS As New DataSet
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")
            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"


        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Parameters from ListaParametrosIN are cleared even on failure.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Returns the stored status of the note with the given access key, trimmed, or "" when no row
    ''' exists. It points DB at ConnectionStringDB from the settings, and that string stays in
    ''' effect for later calls on DB.
    ''' </summary>
    Public Function ExistNFEnoStatus(ByVal CaixaEntrada As String, ByVal ChaveAcessoNFE As String) As String

        Dim Status As String

        Try
            Status = ""

            DB.ConnectionString = My.Settings.ConnectionStringDB

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select Status"
            SQL += " from RFDNFE e with (nolock)"

            SQL += " where e.ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcessoNFE)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read() Then
                Status = RS("Status").ToString().Trim
            End If

            RS.Close()

        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        Return Status

    End Function
    ''' <summary>
    ''' Trims the value and replaces it with "0" whenever Val reads it as zero. For example, "  007
    ''' " gives "007", "000" gives "0" and "abc" gives "0".
    ''' </summary>
    Private Function TrataZerosNaoSignificativos(ByVal Valor As String) As String
        Valor = Trim(Valor)
        If Val(Valor) = 0 Then Valor = "0"
        TrataZerosNaoSignificativos = Valor
    End Function

    ''' <summary>
    ''' Turns a comma-separated list into "?" markers and adds one OleDb parameter per item to the
    ''' shared cmd, in list order. Items wrapped in single quotes are unwrapped, so "'210200',
    ''' 210210" yields the values 210200 and 210210 and returns "?,?". An empty list still yields
    ''' one empty-string parameter and "?". Callers must clear cmd.Parameters afterwards.
    ''' </summary>
    Private Function ListaParametrosIN(ByVal Lista As String) As String
        Dim Marcadores As String = ""
        For Each Item As String In Lista.Split(","c)
            Dim Valor As String = Item.Trim()
            ' The length check keeps a lone "'" from counting as wrapped. Doubled quotes inside
            ' are undone, so "'A''B'" becomes "A'B".
            If Valor.Length >= 2 AndAlso Valor.StartsWith("'") AndAlso Valor.EndsWith("'") Then
                Valor = Valor.Substring(1, Valor.Length - 2).Replace("''", "'")
            End If
            ' OleDb ignores parameter names and binds by position, so the order of these calls
            ' decides which "?" each value fills.
            cmd.Parameters.AddWithValue("?", Valor)
            If Marcadores.Length > 0 Then Marcadores &= ","
            Marcadores &= "?"
        Next
        Return Marcadores
    End Function

    ''' <summary>
    ''' Writes the archived XML of each selected grid row to a file in ArquivoSaida's folder. Files
    ''' are named tmp plus either the nine-digit NFe number or the access key. Failures writing
    ''' single files are collected and shown together at the end; database errors are shown in a
    ''' message box rather than thrown.
    ''' </summary>
    Public Sub NF_MontaArquivoXMLOriginal(ByRef DataGridView1 As DataGridView, ByVal Identificacao As String, ByVal ArquivoSaida As String, ByVal ExcluiArquivosAnteriores As Boolean, ByVal NomeSimplificadoXML As Boolean)

        Dim CaminhoDestinoXML As String = ""
        ' Keeps every path segment except the last: "C:\Saida\lote.xml" gives "C:\Saida".
        ' ArquivoSaida must contain at least one "\"; otherwise the folder string stays empty and
        ' the Substring call below throws.
        Dim w As String() = ArquivoSaida.Split("\")

        For i As Integer = 0 To w.Length() - 1 - 1
            CaminhoDestinoXML = CaminhoDestinoXML & w(i) & "\"
        Next
        CaminhoDestinoXML = CaminhoDestinoXML.Substring(0, CaminhoDestinoXML.Length() - 1)

        ' Deletes earlier tmp*.xml files in that folder only, not in subfolders. This runs before
        ' the database is opened and outside the Try.
        If ExcluiArquivosAnteriores = True Then
            Dim Files() As String = Directory.GetFiles(CaminhoDestinoXML, "tmp*.xml")
            For i As Integer = 0 To UBound(Files)
                File.Delete(Files(i))
            Next
        End If

        ' Uses its own connection on ConnectionStringDB, leaving the shared DB and cmd untouched.
        Dim DBConsulta As New OleDbConnection
        Dim cmdConsulta As New OleDbCommand

        Dim MsgErro As String = ""

        Try

            DBConsulta.ConnectionString = My.Settings.ConnectionStringDB

            cmdConsulta.Connection = DBConsulta

            If DBConsulta.State = ConnectionState.Closed Then DBConsulta.Open()

            ' Allows 90 seconds for each archive lookup.
            cmdConsulta.CommandTimeout = 90

            ' Exports only the selected rows, in SelectedRows order. The grid must have NumeroNFE
            ' and ChaveAcessoNFE columns.
            For Index As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                ' Pads the number to nine digits: "123" gives "000000123".
                Dim NumeroNFE As String = Format(Val(DataGridView1.SelectedRows(Index).Cells("NumeroNFE").Value.ToString().Trim), "000000000")
                Dim ChaveAcessoNFe As String = DataGridView1.SelectedRows(Index).Cells("ChaveAcessoNFE").Value.ToString().Trim

                Dim XMLNFE As String = ""
                Dim XMLNFEComment As String = ""

                ' XMLNFE starts empty and is written to the file exactly as it stands after this
                ' call.
                Funcoes.ARCHIVE_XMLNFE(cmdConsulta, ChaveAcessoNFe, XMLNFE, XMLNFEComment)

                Dim versao As String = "1.10"
                ' Mid is 1-based and IndexOf is 0-based, so a start of IndexOf+9 lands 8
                ' characters after the "v". That is just past "versao=" and its opening quote, so
                ' versao="4.00" yields "4.00". Without "versao", the default "1.10" stays.
                If XMLNFE.IndexOf("versao") >= 0 Then
                    versao = Mid(XMLNFE, XMLNFE.IndexOf("versao") + 9, 4)
                End If

                Dim NomeArquivoXML As String = ""
                If NomeSimplificadoXML = True Then
                    NomeArquivoXML = CaminhoDestinoXML & "\tmp" & NumeroNFE.Trim() & ".XML"
                Else
                    NomeArquivoXML = CaminhoDestinoXML & "\tmp" & ChaveAcessoNFe & ".XML"
                End If

                ' A failure writing one file is recorded, and the loop continues with the next
                ' row.
                Try
                    System.IO.File.WriteAllText(NomeArquivoXML, XMLNFE)
                Catch ex As Exception
                    MsgErro = MsgErro & vbCrLf & " -> Numero NFE: " & NumeroNFE & " - Mensagem: " & ex.Message
                End Try
            Next

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DBConsulta.State = ConnectionState.Open Then DBConsulta.Close()
        End Try

        ' File errors are reported in a single frmMsg dialog after the connection has been closed.
        If Not MsgErro.Trim.Length = 0 Then
            Dim MsgFinal As String = "As NFe Abaixo tiveram Problemas na Geração no XML: " & vbCrLf & vbCrLf & MsgErro
            MsgFinal += vbCrLf & vbCrLf & "Verifique se Outros XMLs foram Gerados"
            Dim frm As New frmMsg
            frm.TituloTela = "Erros na Exportação de XML"
            frm.Texto = MsgFinal
            frm.ShowDialog()
        End If

    End Sub

End Class
