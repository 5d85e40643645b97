' Looks up tax and catalog data for one item of a fiscal note, and lists a mailbox's fiscal notes
' in a grid. The many public string fields hold one note's header, parties, totals, transport and
' item data, and the lookup method writes its results into the item fields. Both methods share one
' OleDbConnection and one OleDbCommand. Each method clears and rebuilds the command's positional
' "?" parameters in the same order as the placeholders in the SQL text. Each method opens the
' connection only if it is closed and closes it again in its Finally block.
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports System.Windows.Forms

Partial Public Class NF1Entrada

    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' This connection is shared by both methods. It is opened on demand and closed in each
    ''' method's Finally, so nothing stays open between calls.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' This single command is reused for every query. OLE DB binds "?" by position, so
    ''' Parameters.Clear must run before each query is rebuilt, or stale values shift every
    ''' placeholder.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' This reader is shared and must be closed before the next ExecuteReader on the same
    ''' connection.
    ''' </summary>
    Dim RS As OleDbDataReader
    Dim SQL As String
    Public SerieAnterior As String = ""
    Public NumeroAnterior As String = ""
    Public CNPJCPFEmitenteAnterior As String = ""
    Public MySettingsUsuarioLogin As String = ""
    ''' <summary>
    ''' Every query in this class is restricted to this mailbox value, which the constructor
    ''' supplies.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public CNPJCPFEmitente As String = ""
    Public Serie As String = ""
    Public Numero As String = ""
    Public DataEmissao As String = ""
    Public DataEntradaSaida As String = ""
    Public DataEntradaSaidaApuracao As String = ""
    Public TipoEntrada As Boolean
    Public TipoSaida As Boolean
    Public NaturezaOperacao As String = ""
    Public ModeloDocumento As String = ""
    Public CFOP As String = ""
    Public IESubst As String = ""
    Public CnpjCpf As String = ""
    Public RazaoSocial As String = ""
    Public Endereco As String = ""
    Public Nro As String = ""
    Public Bairro As String = ""
    Public Cidade As String = ""
    Public UF As String = ""
    Public CEP As String = ""
    Public IE As String = ""
    Public BaseICMS As String = ""
    Public ValorICMS As String = ""
    Public BaseICMSSubs As String = ""
    Public ValorICMSSubs As String = ""
    Public TotalProduto As String = ""
    Public ValorFrete As String = ""
    Public ValorSeguro As String = ""
    Public ValorOutras As String = ""
    Public Desconto As String = ""
    Public TotalIPI As String = ""
    Public TotalPIS As String = ""
    Public TotalCOFINS As String = ""
    Public TotalPISServicos As String = ""
    Public TotalCOFINSServicos As String = ""
    Public ValorTotal As String = ""
    Public ValorTotalManual As String = ""
    Public TotalServicos As String = ""
    Public ISS As String = ""
    Public ValorISS As String = ""
    Public EmitenteTransp As String = ""
    Public CondicaoPagto As String = ""
    Public Transportador As String = ""
    Public EnderecoTransp As String = ""
    Public CidadeTransp As String = ""
    Public UFTransp As String = ""
    Public CGCTransp As String = ""
    Public IETransp As String = ""
    Public PlacaTransp As String = ""
    Public UFPlaca As String = ""
    Public Status As String = ""
    Public QtdeVolume As String = ""
    Public MarcaVolume As String = ""
    Public EspecieVolume As String = ""
    Public NumeroVolume As String = ""
    Public PesoLiquido As String = ""
    Public PesoBruto As String = ""
    Public ComandoNFP As String = ""
    Public MotivoCancelamento As String = ""
    Public ObsFisco As String = ""
    Public ObsContribuinte As String = ""
    Public IndicadorPagto As String = ""
    Public CodigoCidade As String = ""
    Public Complemento As String = ""
    Public CodigoPais As String = ""
    Public Pais As String = ""
    Public Suframa As String = ""
    Public ValorRetidoPIS As String = ""
    Public ValorRetidoCOFINS As String = ""
    Public ValorRetidoCSLL As String = ""
    Public BaseIRRF As String = ""
    Public ValorRetidoIRRF As String = ""
    Public BaseRetidoPrev As String = ""
    Public ValorRetidoPrev As String = ""
    Public CodObsFisco As String = ""
    Public Telefone As String = ""
    Public ANTTPlaca As String = ""
    Public RegimeTributario As String = ""
    Public TipoItem As String = ""
    Public EAN As String = ""
    Public NCM As String = ""
    Public CFOPItem As String = ""
    Public OrigemMercadoria As String = ""
    Public Tributacao As String = ""
    Public Descricao As String = ""
    Public Unidade As String = ""
    Public CodigoServicoISS As String = ""
    Public SitTribISSQN As String = ""
    Public CSTCofins As String = ""
    Public COFINS As String = ""
    Public CSTPis As String = ""
    Public PIS As String = ""
    Public ICMS As String = ""
    Public ICMSReducOpeInt As String = ""
    Public ICMSAliqOpeInt As String = ""
    Public LogAlteracao As String = ""
    Public C112_COD_DA As String = ""
    Public C112_UF As String = ""
    Public C112_NUM_DA As String = ""
    Public C112_DT_VCTO As String = ""
    Public C112_DT_PGTO As String = ""
    Public C112_VL_DA As String = ""
    Public C112_COD_AUT As String = ""
    Public Faturas As String = ""
    Public C113_IND_OPER As String = ""
    Public C113_IND_EMIT As String = ""
    Public C113_COD_MOD As String = ""
    Public C113_COD_PART As String = ""
    Public C113_SER As String = ""
    Public C113_SUB As String = ""
    Public C113_NUM_DOC As String = ""
    Public C113_DT_DOC As String = ""
    Public C500_COD_CONS As String = ""
    Public MySettingsConnectionStringDB2 As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public strMailTo As String = ""
    Public Sequencial As String = ""

    ''' <summary>
    ''' Stores the mailbox and the user login and sets the connection string without opening it. The
    ''' command is bound to the connection here, so the methods only need to set CommandText and
    ''' parameters.
    ''' </summary>
    Public Sub New(ByVal MySettingsConnectionStringDB As String, ByVal _CaixaEntrada As String, ByVal _MySettingsUsuarioLogin As String)
        CaixaEntrada = _CaixaEntrada
        Me.MySettingsUsuarioLogin = _MySettingsUsuarioLogin
        DB.ConnectionString = MySettingsConnectionStringDB
        cmd.Connection = DB

    End Sub

    ''' <summary>
    ''' Returns True only when a row was found and, for PRD "S", both tax procedures ran and
    ''' TipoItem is not empty. Returns False when nothing is found or when an exception occurs,
    ''' which is reported by MsgBox instead of being thrown. Results are left in TipoItem, EAN,
    ''' Descricao, NCM, Unidade, CFOPItem, Tributacao, the CST fields and the ICMS, PIS and COFINS
    ''' fields.
    ''' </summary>
    Public Function BuscaDadosProdutos(ByVal CodigoItem As String, ByVal DescItem As String, ByVal PRD As String, ByVal UF As String,
                                       ByVal IndAtiv As String, ByVal DataBase As Date) As Boolean
        Dim Sair As Boolean
        Dim ImpostosIncluidosANOVigente As Boolean

        ' Clears the item fields so that values from a previous call do not survive a failed
        ' lookup. EAN, Descricao, NCM and the CST fields are not cleared here.
        BuscaDadosProdutos = False
        ImpostosIncluidosANOVigente = False
        TipoItem = ""
        CFOPItem = ""
        OrigemMercadoria = ""
        Tributacao = ""
        Unidade = ""
        CodigoServicoISS = ""
        SitTribISSQN = ""
        ICMSReducOpeInt = ""
        ICMSAliqOpeInt = ""

        Try

            ' For PRD "S" the loop runs at most twice. The first pass filters by tax validity for
            ' DataBase; if no row comes back, the user is told, the flag is set and the query is
            ' rebuilt without the date filter. A second miss leaves with False. For any other PRD
            ' a single miss leaves the method.
            Do While True
                cmd.Parameters.Clear()
                ' PRD "S" reads the product catalog joined to its federal tax rows. Any other
                ' value reuses the most recent item with this code from notes already in this
                ' mailbox.
                If PRD = "S" Then
                    ' An item becomes 'S' when CodigoServico is non-null and non-zero, and 'P'
                    ' otherwise.
                    SQL = "select TipoItem = case when isnull(CodigoServico,0) = 0 then 'P' else 'S' end,"
                    SQL += " CodigoProduto = p.Produto,"
                    SQL += " EAN = p.CB,"
                    SQL += " p.Descricao,"
                    ' NCM is formed by concatenating the capitulo and item columns.
                    SQL += " NCM = p.capitulo + p.item,"
                    SQL += " Unidade = p.UnidadeEstoque,"
                    SQL += " CFOPItem = '',"
                    SQL += " OrigemMercadoria = '0',"
                    SQL += " Tributacao = '',"
                    SQL += " CodigoServicoISS = p.CodigoServico,"
                    SQL += " SitTribISSQN = '',"
                    SQL += " f.CSTPisSaida, "
                    SQL += " f.CSTCofinsSaida"
                    SQL += " from Produtos p with (nolock), ProdutosFederal f with (nolock)"
                    SQL += " where p.cnpjcpfMandatorio = '99999999999999'"
                    SQL += " and p.Produto = f.Produto"
                    SQL += " and p.Produto = ?"
                    cmd.Parameters.AddWithValue("?", CodigoItem)
                    ' The validity clause and its parameter are added together so the placeholder
                    ' count stays aligned. On the retry pass both are skipped.
                    If Not ImpostosIncluidosANOVigente Then
                        SQL += " and ? between vigenciainicio and vigenciafinal"
                        cmd.Parameters.AddWithValue("?", Format(DataBase, "yyyy/MM/dd"))
                    End If

                    ' Appends a clause built by the shared helper from IndAtiv against alias "f".
                    ' No parameter is added for it.
                    SQL += Funcoes.AjustaAtividade(IndAtiv, "f")

                    ' A blank description means any description. A non-blank one must match
                    ' exactly.
                    If DescItem.Trim.Length <> 0 Then
                        SQL += " and p.descricao = ?"
                        cmd.Parameters.AddWithValue("?", DescItem)
                    End If

                    ' Orders newest validity first, so the single Read takes the latest tax
                    ' period, which matters mostly on the unfiltered retry.
                    SQL += " order by f.VigenciaFinal desc"

                Else
                    ' "top 1" with newest emission date first, then EAN descending, picks the most
                    ' recent use of this code in the mailbox.
                    SQL = "select top 1 "
                    SQL += "TipoItem,"
                    SQL += "CodigoProduto,"
                    SQL += "EAN,"
                    SQL += "Descricao, "
                    SQL += "NCM,"
                    SQL += "Unidade,"
                    SQL += "CFOPItem,"
                    SQL += "OrigemMercadoria,"
                    SQL += "Tributacao,"
                    SQL += "CodigoServicoISS,"
                    SQL += "SitTribISSQN,"
                    SQL += " CSTPisSaida = i.TributacaoPIS, "
                    SQL += " CSTCofinsSaida = i.TributacaoCOFINS"
                    ' Item rows are tied to their note header by Serie, Numero and CaixaEntrada.
                    SQL += " from TORROREXNota1Item i, TORROREXNota1 n"
                    SQL += " where i.Serie = n.Serie"
                    SQL += " and i.Numero  = n.Numero"
                    SQL += " and i.CaixaEntrada = n.CaixaEntrada"
                    SQL += " and i.CaixaEntrada = ?"
                    cmd.Parameters.AddWithValue("?", CaixaEntrada)
                    SQL += " and i.CodigoProduto = ?"
                    cmd.Parameters.AddWithValue("?", CodigoItem)

                    If DescItem.Trim.Length <> 0 Then
                        SQL += " and i.descricao = ?"
                        cmd.Parameters.AddWithValue("?", DescItem)
                    End If

                    SQL += " order by n.DataEmissao DESC, i.EAN DESC"

                End If

                If DB.State = ConnectionState.Closed Then DB.Open()
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader

                ' Only the first row is consumed; any further matches are ignored.
                If RS.Read() Then

                    TipoItem = RS("TipoItem").ToString.Trim()

                    EAN = RS("EAN").ToString.Trim()
                    Descricao = RS("Descricao").ToString.Trim()
                    DescItem = RS("Descricao").ToString.Trim()
                    NCM = RS("NCM").ToString.Trim
                    Unidade = RS("Unidade").ToString.Trim

                    If CFOPItem.Trim.Length = 0 Then
                        CFOPItem = RS("CFOPItem").ToString.Trim
                    End If

                    OrigemMercadoria = RS("OrigemMercadoria").ToString.Trim

                    If Tributacao.Trim.Length = 0 Then
                        Tributacao = RS("Tributacao").ToString.Trim
                    End If

                    CodigoServicoISS = RS("CodigoServicoISS").ToString.Trim
                    SitTribISSQN = RS("SitTribISSQN").ToString.Trim
                    CSTPis = RS("CSTPisSaida").ToString.Trim
                    CSTCofins = RS("CSTCofinsSaida").ToString.Trim

                    ' The reader is closed before leaving the loop because the tax procedures
                    ' below run on the same connection.
                    RS.Close()
                    Exit Do

                Else
                    RS.Close()
                End If

                If PRD = "S" Then
                    If Not ImpostosIncluidosANOVigente Then
                        MsgBox("Não ha Vigência de Impostos desse Produto para a data da Nota Fiscal.", vbInformation, "MENSAGEM")
                        ImpostosIncluidosANOVigente = True
                    Else
                        MsgBox("Produto não Localizado!", vbInformation, "MENSAGEM")
                        Exit Function
                    End If
                Else
                    MsgBox("Produto não Localizado!", vbInformation, "MENSAGEM")
                    Exit Function
                End If
            Loop

            ' Catalog products also get state and federal tax data from the stored procedure, and
            ' these values override what the catalog query returned.
            If PRD = "S" Then

                ICMS = ""
                PIS = ""
                COFINS = ""
                cmd.Parameters.Clear()
                ' Tipo 'S' with UF returns the state ICMS data: the CST, the final internal rate,
                ' the reduction and the internal rate.
                SQL = "exec PrTORROREXRecuperaImpostos2 "
                SQL += "@Tipo = 'S',"
                SQL += "@Produto = ?,"
                SQL += "@UF = ?,"
                SQL += "@DataReferencia = ?,"
                SQL += "@IndAtivProd = ?"
                cmd.Parameters.AddWithValue("?", CodigoItem)
                cmd.Parameters.AddWithValue("?", UF)
                cmd.Parameters.AddWithValue("?", Format(DataBase, "yyyy/MM/dd"))
                cmd.Parameters.AddWithValue("?", IndAtiv)

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader

                If RS.Read() Then

                    Tributacao = RS("CST").ToString.Trim

                    ' Commas become dots before Val, which only reads a dot decimal. For example,
                    ' "18,5" becomes 18.5, formatted with two decimals as 18.50 in the current
                    ' culture.
                    ICMS = Format(Val(RS("ICMSAliqFinalOpeInt").ToString.Trim.Replace(",", ".")), "#0.00")

                    ' The reduction is written only when it is non-zero; otherwise it keeps the
                    ' empty value set at the start.
                    If Val(RS("ICMSReducOpeInt").ToString.Trim.Replace(",", ".")) <> 0 Then
                        ICMSReducOpeInt = Format(Val(RS("ICMSReducOpeInt").ToString.Trim.Replace(",", ".")), "#0.00")
                    End If

                    ICMSAliqOpeInt = Format(Val(RS("ICMSAliqOpeInt").ToString.Trim.Replace(",", ".")), "#0.00")

                End If

                RS.Close()

                cmd.Parameters.Clear()
                ' Tipo 'F' takes no UF. It replaces CSTPis and CSTCofins from the catalog query,
                ' and stores the PIS and COFINS rates as trimmed strings without reformatting.
                SQL = "exec PrTORROREXRecuperaImpostos2 "
                SQL += "@Tipo = 'F',"
                SQL += "@Produto = ?,"
                SQL += "@DataReferencia = ?,"
                SQL += "@IndAtivProd = ?"
                cmd.Parameters.AddWithValue("?", CodigoItem)
                cmd.Parameters.AddWithValue("?", Format(DataBase, "yyyy/MM/dd"))
                cmd.Parameters.AddWithValue("?", IndAtiv)

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader

                If RS.Read() Then

                    CSTPis = RS("CSTPisSaida").ToString.Trim
                    CSTCofins = RS("CSTCofinsSaida").ToString.Trim

                    PIS = RS("LRealPISAliq").ToString.Trim
                    COFINS = RS("LRealCOFINSAliq").ToString.Trim

                End If
                RS.Close()

                ' A found row with an empty TipoItem still ends the call with False.
                If TipoItem.Trim.Length = 0 Then Exit Function

            End If

            ' This is the only place that sets the result to True; every earlier exit and every
            ' exception leaves it False.
            Sair = True

        Catch MyOleDbException As OleDbException
            MsgBox("Aviso do Banco de Dados: " & MyOleDbException.Message(), MsgBoxStyle.Critical, "MENSAGEM")
        Catch MyException As Exception
            MsgBox("Mensagem do Processamento: " & MyException.Message(), MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        Return Sair

    End Function

    ''' <summary>
    ''' Rebinds the grid to a new DataSet table named "Tabela" holding this mailbox's notes for the
    ''' chosen model and date range. Errors are rethrown as a plain Exception with a prefixed
    ''' message, which callers must catch.
    ''' </summary>
    Public Sub PopulaGridNotas(ByRef DataGridView1 As DataGridView, ByVal Opcao As String, ByVal NumeroEspecifico As String, ByVal DataInicio As String, ByVal DataFinal As String)
        Dim XDataSet As DataSet
        Dim XdtAdapter As OleDbDataAdapter

        Try

            ' The grid is unbound first because WinForms refuses Rows.Clear on a data-bound grid.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select Serie,"
            SQL += "Numero,"

            If Opcao = "<todos>" Then
                SQL += "ModeloDocumento = ISNULL(ModeloDocumento,'01'),"
            End If

            SQL += "DataEmissao,"
            SQL += "CnpjCpf,"
            SQL += "RazaoSocial,"
            SQL += "ValorTotal,"
            SQL += "CnpjCPFEmitente,"
            SQL += "ComandoNFP,"
            ' The value is 'E' when TipoEntrada is 'X', and 'S' for anything else, including null.
            SQL += "EntradaSaida = case when TipoEntrada = 'X' then 'E' else 'S' end,"
            ' The reporting date falls back from the apuration date to the entry/exit date and
            ' then to the emission date.
            SQL += "DataEntradaSaidaApuracao = Isnull(DataEntradaSaidaApuracao,isnull(DataEntradaSaida, DataEmissao)),"
            SQL += "DataHoraImpSPED,"
            SQL += "u.Nome as [Usuario],"
            ' Characters 29 to 47 of LogAlteracao are shown as the creation date.
            SQL += "SUBSTRING(LogAlteracao, 29, 19) as [Data Criação]"
            SQL += " from TORROREXNota1 (nolock)"
            ' Characters 10 to 20 of LogAlteracao are matched to a user cpf in another database.
            ' The left join keeps notes without a match and shows a null Usuario for them.
            SQL += " left join [branco].mygasger.dbo.TORROREXUsuariosAdmin u on (u.cpf=SUBSTRING(LogAlteracao, 10, 11))"
            cmd.Parameters.Clear()
            SQL += " where CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("?", CaixaEntrada)
            ' Only notes with a null or empty ChaveAcessoNFE are listed.
            SQL += " and isnull(ChaveAcessoNFE,'') = ''"

            If NumeroEspecifico.Trim.Length <> 0 Then
                ' The number goes into the text as a literal through Val, so "12a" gives 12 and
                ' "abc" gives 0, which matches no note unless one is numbered 0.
                SQL += " and Numero = " & Val(NumeroEspecifico)
            End If

            ' The first two characters of Opcao are the model code, and a null model counts as
            ' '01'.
            If Opcao <> "<todos>" Then
                SQL += " and ISNULL(ModeloDocumento,'01') = ?"
                cmd.Parameters.AddWithValue("?", Left(Opcao, 2))
                ' For model 01, only the exact text "01-NF Entrada (mod. 01)" selects entries by
                ' reporting date. Any other 01 option selects exits by emission date.
                If Left(Opcao, 2) = "01" Then
                    If Opcao = "01-NF Entrada (mod. 01)" Then
                        SQL += " and Isnull(DataEntradaSaidaApuracao,isnull(DataEntradaSaida, DataEmissao)) >= ?"
                        SQL += " and Isnull(DataEntradaSaidaApuracao,isnull(DataEntradaSaida, DataEmissao)) <= ?"
                        SQL += " and TipoEntrada = 'X'"
                    Else
                        SQL += " and DataEmissao >= ?"
                        SQL += " and DataEmissao <= ?"
                        SQL += " and TipoSaida = 'X'"
                    End If
                Else
                    SQL += " and Isnull(DataEntradaSaidaApuracao,isnull(DataEntradaSaida, DataEmissao)) >= ?"
                    SQL += " and Isnull(DataEntradaSaidaApuracao,isnull(DataEntradaSaida, DataEmissao)) <= ?"

                End If
            Else
                SQL += " and Isnull(DataEntradaSaidaApuracao,isnull(DataEntradaSaida, DataEmissao)) >= ?"
                SQL += " and Isnull(DataEntradaSaidaApuracao,isnull(DataEntradaSaida, DataEmissao)) <= ?"
            End If
            ' The date parameters are appended last to match the placeholder order: mailbox, then
            ' model if present, then start, then end. CType parses the strings in the current
            ' culture.
            cmd.Parameters.AddWithValue("?", Format(CType(DataInicio, Date), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("?", Format(CType(DataFinal, Date), "yyyy/MM/dd"))

            SQL += " order by serie, numero"

            cmd.CommandText = SQL
            XDataSet = New DataSet()
            XdtAdapter = New OleDbDataAdapter
            ' The adapter reuses the shared command. Since the connection is already open, Fill
            ' leaves it open and the Finally closes it.
            XdtAdapter.SelectCommand = cmd
            XdtAdapter.Fill(XDataSet, "Tabela")
            DataGridView1.DataSource = XDataSet
            DataGridView1.DataMember = "Tabela"

        Catch MyOleDbException As OleDbException
            ' The original exception type is replaced by a plain Exception carrying its message.
            Throw New System.Exception("Aviso do Banco de Dados: " & MyOleDbException.Message())
        Catch MyException As Exception
            Throw New System.Exception("Mensagem do Processamento: " & MyException.Message())
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

End Class
