' Helpers for one company's working data: a month and year become that month's last day, a
' spreadsheet's first sheet is loaded into a grid, and a bar-delimited inventory file has its H010
' lines turned into grid rows, each described from the Produtos table. SelectRegistro loads one
' TORROREXCaixaEntrada row into the instance fields. Both database methods build their own
' OleDbConnection from the shared ConnectionStringDB, so it must be set first. Each method closes
' that connection in its Finally block. The inventory import reads the file twice: once to check
' and count, once to build rows while moving a progress bar on the calling form.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.IO
''' <summary>
''' The Shared fields hold one process-wide session state, shared by all instances. The instance
''' fields mirror one TORROREXCaixaEntrada row filled by SelectRegistro. It extends the library's
''' Diversos, so ConnectionStringDB2 and the version of the program are one value for both names.
''' </summary>
Public Class Diversos
    Inherits TORROREXFuncoes.Diversos

    Public Shared CaixasEntradasRestritas As String
    Public Shared PerfilUsuario As String
    Public Shared IDCentralizador As String
    Public Shared NomeCentralizador As String

    ''' <summary>
    ''' ImportarArquivoPVA and SelectRegistro both read this value through
    ''' TorreNo.Diversos.ConnectionStringDB. It has to hold a working OLE DB connection string
    ''' before either is called, or the Open call throws.
    ''' </summary>
    Public Shared ConnectionStringDB As String
    Public Shared ConnectionStringDBMenuPrincipal As String

    Public Shared UsuarioLogin As String
    Public Shared UsuarioNome As String
    Public Shared UsuarioEmail As String
    Public Shared AdminUser As String
    Public Shared TipoBase As String
    Public Shared ServidorLocalRemoto As String
    Public Shared TSPEDGlobal As Boolean
    Public Shared ExercicioEscolhido As String
    Public Shared IPServerHist As String


    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public DB As New OleDb.OleDbConnection
    Public cmd As New OleDb.OleDbCommand
    Public objTran As OleDb.OleDbTransaction
    Private DataSet As New System.Data.DataSet
    Private dtAdapter As New OleDbDataAdapter
    Private RS As OleDb.OleDbDataReader
    Private SQL As String

    Public Identificacao As String
    Public CodigoAcesso As String
    Public Nome As String
    Public Endereco As String
    Public Bairro As String
    Public CodigoCidade As String
    Public Cidade As String
    Public UF As String
    Public CEP As String
    Public Telefone As String
    Public Contato As String
    Public NomeRegraConversaoICMS As String
    Public NomeRegraConversaoIPI As String
    Public NomeRegraConversaoPISCOFINS As String
    Public RegraConversaoCadProdutos As String
    Public AssumirZerosPLU As String
    Public AliqPISDefault As String
    Public AliqCOFINSDefault As String
    Public Nro As String
    Public Complemento As String
    Public IE As String
    Public CNAE As String
    Public UsuarioSefaz As String
    Public SenhaSefaz As String
    Public CategoriaUsuarioSefaz As String
    Public CodigoServicoISS As String
    Public InscricaoMunicipal As String
    Public SerieRPS As String
    Public CFOPIsentasTrib As String
    Public CFOPSubs As String
    Public GrupoEconomico As String
    Public CaixaEntradaBaseRelacionaProduto As String
    Public CaixaEntradaBaseRelacionaProdutoOld As String
    Public CertificadoSubject As String
    Public CertificadoSerial As String
    Public Suframa As String
    Public Perfil As String
    Public IndAtiv As String
    Public IndAtivSPEDFederal As String
    Public CodIncTrib As String
    Public IndAproCred As String
    Public CodTipoCont As String
    Public CodContribuicao As String
    Public DefaulUsoNFEntrada As String
    Public OptanteSimplesNacional As String
    Public RegimeTributario As String
    Public FlagCod9999 As Boolean
    Public ObrigatorioProdutoValidacao As Boolean
    Public ObrigatorioDigitarDataApuracao As Boolean
    Public UltNSURec As String
    Public Obs As String
    Public Email As String
    Public BlocoP As Boolean
    Public COD_ATIV_ECON As String
    Public IgnorarSPEDSefaz As Boolean
    Public ConsiderarIPInoPISCOFINS As Boolean
    Public RegimeEspecialICMS As Boolean
    Public Ativo As Boolean
    Public ECF As Boolean
    Public NFVC As Boolean
    Public NF1 As Boolean
    Public NFE As Boolean
    Public BAK As Boolean
    Public INTE As Boolean
    Public GGETX As Boolean
    Public TORROREXWeb As Boolean
    Public GCD As Boolean
    Public GCDDataValidade As String
    Public CNPJInterventor As String
    Public NomeInterventor As String
    Public IEInterventor As String
    Public IMInterventor As String
    Public EnderecoInterventor As String
    Public UFInterventor As String
    Public Notificacao As Boolean
    Public TipoArmazenagemECF As String
    Public NroFabricacao As String

    'Modificação Versão 2.5.7
    Public Shared LogadoAmbienteHomologacao As String = "N"
    'Modificação Versão 2.5.7


    Public Shared Function UltimaDataDestaCompetencia(ByVal Mes As String, ByVal Ano As String) As String


        ' The result is a Date turned into a String by implicit conversion, so its text follows
        ' the current culture's short date format.
        Dim Data As String

        ' CDate parses this text with the current culture. The day-first layout gives the intended
        ' month only where the culture reads dates as day/month/year.
        Data = "01/" & Mes & "/" & Ano

        ' Moving to the first of the next month and stepping back one day lands on the last day,
        ' including leap years. For example, Mes "02" and Ano "2024" give 01/02/2024, then
        ' 01/03/2024, then 29/02/2024.
        UltimaDataDestaCompetencia = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, CDate(Data)))

    End Function
    Public Shared Sub ImportarPlanilhaGrid(ByRef DataGridView1 As DataGridView, ByVal PathARQUIVO As String)

        Dim xla As String
        Dim dta As OleDbDataAdapter
        Dim dts As DataSet
        Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

        ' Clearing the binding before the rows and columns removes whatever the grid held, so a
        ' failed read leaves it empty instead of stale.
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()

        ' RetornaProviderExcel produces the text that the adapter constructor below uses as its
        ' connection string for the workbook at PathARQUIVO.
        xla = Funcoes.RetornaProviderExcel(PathARQUIVO)
        ' Only the sheet named Plan1 is read. A workbook without that sheet fails in Fill and ends
        ' in the message below.
        dta = New OleDbDataAdapter("SELECT * FROM [Plan1$]", xla)
        dts = New DataSet

        Try
            ' Fill opens and closes the workbook connection itself. The grid is bound to the
            ' "Tabela" table through DataSource plus DataMember.
            dta.Fill(dts, "Tabela")
            DataGridView1.DataSource = dts
            DataGridView1.DataMember = "Tabela"
        Catch ex As Exception
            MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub
    ''' <summary>
    ''' Fills the grid with one row per H010 line of the file. Form supplies the progress bar and
    ''' status label, and CaixaEntrada must match the field at index 7 of the 0000 line. Any
    ''' exception, including a line with too few fields, is shown in a message box and stops the
    ''' import.
    ''' </summary>
    Public Shared Sub ImportarArquivoPVA(ByRef Form As frmCadProd, ByRef DataGridView1 As DataGridView, ByVal PathARQUIVO As String, ByVal CaixaEntrada As String)

        Dim xla As String
        Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
        Dim ConnectionStringDB As New System.Data.OleDb.OleDbConnection
        Dim ComandoSQL As New System.Data.OleDb.OleDbCommand
        Dim SQL As String = ""
        Dim RS As OleDb.OleDbDataReader
        Dim ArrayPVA() As String
        Dim CodigoFornecedor As String
        Dim MesReferencia As String
        Dim AnoReferencia As String
        Dim AchouABERTURA As Boolean
        Dim AchouH010 As Boolean
        Dim LinhasDoArquivo As Long
        Dim RowPVA As DataRow

        Dim tabela As DataTable

        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()

        Try
            ' The connection is opened before the file is checked, so the Finally block is what
            ' closes it on the early Exit Sub paths.
            ConnectionStringDB.ConnectionString = TorreNo.Diversos.ConnectionStringDB
            ComandoSQL.Connection = ConnectionStringDB

            If ConnectionStringDB.State = ConnectionState.Closed Then
                ConnectionStringDB.Open()
            End If

            LinhasDoArquivo = 0
            CodigoFornecedor = ""
            MesReferencia = ""
            AnoReferencia = ""
            AchouABERTURA = False
            AchouH010 = False

            ' The first pass only counts lines and checks for the 0000 and H010 records.
            ' ISO-8859-1 is used so accented characters in the file read correctly.
            Using sReader As StreamReader = New StreamReader(PathARQUIVO, Text.Encoding.GetEncoding("ISO-8859-1"))
                While sReader.EndOfStream <> True
                    LinhasDoArquivo = LinhasDoArquivo + 1
                    ' Splitting on the bar character puts whatever comes before the first bar at
                    ' index 0. The record code is therefore at index 1 and the data fields start
                    ' at index 2.
                    ArrayPVA = sReader.ReadLine().Split(Microsoft.VisualBasic.ChrW(124))

                    ' Only the first 0000 line counts. A later 0000 falls to the Else branch and
                    ' is ignored.
                    If CStr(ArrayPVA(1)).ToString.Trim = "0000" And AchouABERTURA = False Then
                        ' The message shows the field at index 6, but the comparison uses index 7.
                        If CStr(ArrayPVA(7)).ToString.Trim <> CaixaEntrada Then
                            MsgBox("Arquivo é do Emitente " & CStr(ArrayPVA(6)).ToString.Trim & " e não pertence à Caixa de Entrada Selecionada.", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Sub
                        End If

                        CodigoFornecedor = CStr(ArrayPVA(7)).ToString.Trim
                        ' Field 4 is read as eight characters with day, month and year. For
                        ' "31122023", Mid from 5 gives "2023" and Mid from 3 gives "12". Every row
                        ' built later carries these two values.
                        AnoReferencia = Mid(CStr(ArrayPVA(4)).ToString.Trim, 5, 4)
                        MesReferencia = Mid(CStr(ArrayPVA(4)).ToString.Trim, 3, 2)
                        AchouABERTURA = True
                    Else
                        If CStr(ArrayPVA(1)).ToString.Trim = "H010" And AchouH010 = False Then
                            AchouH010 = True
                        End If
                    End If

                End While
                sReader.Close()
            End Using

            ' Both records are required. The progress bar and table are set up only after this
            ' check passes.
            If AchouABERTURA = False Or AchouH010 = False Then
                MsgBox("Arquivo Inválido! Um dos Registros é inexistente: 0000, H010", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            Form.lblStatusProgressBar.Minimum = 0
            ' The line count from the first pass becomes the bar's Maximum. The second pass adds
            ' one per line, so Value ends at Maximum.
            Form.lblStatusProgressBar.Maximum = CInt(LinhasDoArquivo)

            tabela = New DataTable

            tabela.Columns.Add("AnoPVA")
            tabela.Columns.Add("MesPVA")
            tabela.Columns.Add("Produto")
            tabela.Columns.Add("Descricao")
            tabela.Columns.Add("UNID")
            tabela.Columns.Add("QTD")
            tabela.Columns.Add("VL_UNIT")
            tabela.Columns.Add("VL_ITEM")
            tabela.Columns.Add("IND_PROP")
            tabela.Columns.Add("COD_PART")
            tabela.Columns.Add("TXT_COMPL")
            tabela.Columns.Add("COD_CTA")
            tabela.Columns.Add("VL_ITEM_IR")
            tabela.Columns.Add("FlagSalvar")


            ' The second pass reopens the file from the start, because the first reader has
            ' already reached the end.
            Using sReader As StreamReader = New StreamReader(PathARQUIVO, Text.Encoding.GetEncoding("ISO-8859-1"))
                While sReader.EndOfStream <> True
                    Form.lblStatusProgressBar.Value = Form.lblStatusProgressBar.Value + 1
                    Form.lblStatus.Text = "Processando Linha: " & Form.lblStatusProgressBar.Value & " / " & Form.lblStatusProgressBar.Maximum
                    ' DoEvents lets the form repaint the bar and label during a long file.
                    Application.DoEvents()
                    ArrayPVA = sReader.ReadLine().Split(Microsoft.VisualBasic.ChrW(124))

                    ' Only H010 lines become rows. Every other record, including 0000, is skipped
                    ' in this pass.
                    If CStr(ArrayPVA(1)).ToString.Trim = "H010" Then
                        RowPVA = tabela.NewRow()
                        RowPVA("AnoPVA") = AnoReferencia
                        RowPVA("MesPVA") = MesReferencia
                        RowPVA("Produto") = CStr(ArrayPVA(2)).ToString.Trim

                        ' A placeholder is written first, so a product code missing from Produtos
                        ' still gets a row, with this text as its description.
                        RowPVA("Descricao") = "{PRODUTO NÃO ENCONTRADO NA BASE DE DADOS}"
                        ' The same command object is reused for every H010 line. The parameters
                        ' are cleared each time so only one value binds to the single question
                        ' mark, and the reader is closed before the next ExecuteReader on this
                        ' connection.
                        SQL = "SELECT Descricao FROM Produtos WITH (NOLOCK) WHERE Produto = ?"
                        ComandoSQL.CommandText = SQL
                        ComandoSQL.Parameters.Clear()
                        ComandoSQL.Parameters.AddWithValue("@Produto", CStr(ArrayPVA(2)).ToString.Trim)
                        RS = ComandoSQL.ExecuteReader
                        If RS.Read = True Then
                            RowPVA("Descricao") = RS("Descricao").ToString.Trim
                        End If
                        RS.Close()

                        RowPVA("UNID") = CStr(ArrayPVA(3)).ToString.Trim
                        RowPVA("QTD") = CStr(ArrayPVA(4)).ToString.Trim
                        RowPVA("VL_UNIT") = CStr(ArrayPVA(5)).ToString.Trim
                        RowPVA("VL_ITEM") = CStr(ArrayPVA(6)).ToString.Trim
                        RowPVA("IND_PROP") = CStr(ArrayPVA(7)).ToString.Trim
                        ' COD_PART comes from the 0000 line, not from this line, so the field at
                        ' index 8 is never read.
                        RowPVA("COD_PART") = CodigoFornecedor
                        RowPVA("TXT_COMPL") = CStr(ArrayPVA(9)).ToString.Trim
                        RowPVA("COD_CTA") = CStr(ArrayPVA(10)).ToString.Trim
                        ' VL_ITEM_IR is filled only when the line splits into at least 12 fields.
                        ' Otherwise it stays DBNull.
                        If ArrayPVA.Length >= 12 Then
                            RowPVA("VL_ITEM_IR") = CStr(ArrayPVA(11)).ToString.Trim
                        End If

                        ' Every imported row starts with FlagSalvar set to "S".
                        RowPVA("FlagSalvar") = "S"

                        tabela.Rows.Add(RowPVA)
                    End If

                End While
            End Using

            ' The grid is bound only after the whole file is processed. An exception in the middle
            ' leaves the grid empty, because it was cleared at the start.
            DataGridView1.DataSource = tabela
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The Finally block runs on every exit, including the two Exit Sub paths and
            ' exceptions. It resets the progress bar and closes the connection if it is open.
            Form.lblStatus.Text = ""
            Form.lblStatusProgressBar.Minimum = 0
            Form.lblStatusProgressBar.Maximum = 0
            Form.lblStatusProgressBar.Value = 0


            If ConnectionStringDB.State = ConnectionState.Open Then
                ConnectionStringDB.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' This loads the TORROREXCaixaEntrada row for Me.Identificacao into the instance fields. It
    ''' returns True only when every column was read. A missing row or missing column shows a
    ''' message and returns False.
    ''' </summary>
    Public Function SelectRegistro() As Boolean

        ' ESTADO turns True only on the line after all fields are assigned. Any exception skips
        ' that line, so the method returns False.
        Dim ESTADO As Boolean = False

        Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
        Dim ConnectionStringDB As New System.Data.OleDb.OleDbConnection
        Dim ComandoSQL As New System.Data.OleDb.OleDbCommand
        Dim SQL As String = ""
        Dim RS As OleDb.OleDbDataReader = Nothing

        Try

            ConnectionStringDB.ConnectionString = TorreNo.Diversos.ConnectionStringDB
            ComandoSQL.Connection = ConnectionStringDB

            If ConnectionStringDB.State = ConnectionState.Closed Then
                ConnectionStringDB.Open()
            End If

            SQL = "select * from TORROREXCaixaEntrada (nolock)"
            SQL = SQL & " where Identificacao = ?"
            ComandoSQL.CommandText = SQL
            ' A Nothing Identificacao is sent as an empty string. OLE DB binds parameters by
            ' position to the question marks, so the "@Identificacao" name does not affect the
            ' match.
            ComandoSQL.Parameters.AddWithValue("@Identificacao", If(Me.Identificacao, ""))
            RS = ComandoSQL.ExecuteReader()
            ' If no row matches, this throws. The general Catch shows the message, and the
            ' instance fields keep their earlier values.
            If RS.Read = False Then
                Throw New Exception("Registro Não Mais Localizado Na Base de Dados")
            End If

            Me.Identificacao = RS("Identificacao").ToString.Trim
            Me.Nome = RS("Nome").ToString.Trim
            Me.Obs = RS("Obs").ToString.Trim
            Me.Email = RS("Email").ToString.Trim
            Me.Endereco = RS("Endereco").ToString.Trim
            Me.Bairro = RS("Bairro").ToString.Trim
            Me.Nro = RS("Nro").ToString.Trim
            Me.Complemento = RS("Complemento").ToString.Trim
            Me.IE = RS("IE").ToString.Trim
            Me.CNAE = RS("CNAE").ToString.Trim
            Me.CodigoCidade = RS("CodigoCidade").ToString.Trim
            Me.Cidade = RS("Cidade").ToString.Trim
            Me.UF = RS("UF").ToString.Trim
            Me.CEP = RS("CEP").ToString.Trim
            Me.Telefone = RS("Telefone").ToString.Trim
            Me.Contato = RS("Contato").ToString.Trim
            Me.NomeRegraConversaoICMS = RS("NomeRegraConversaoICMS").ToString.Trim
            Me.NomeRegraConversaoIPI = RS("NomeRegraConversaoIPI").ToString.Trim
            Me.NomeRegraConversaoPISCOFINS = RS("NomeRegraConversaoPISCOFINS").ToString.Trim
            Me.RegraConversaoCadProdutos = RS("RegraConversaoCadProdutos").ToString.Trim
            Me.AssumirZerosPLU = RS("AssumirZerosPLU").ToString.Trim


            ' Val reads only a period as a decimal separator, so commas are swapped first. For
            ' example, "1,65" becomes 1.65, which formats to "1.6500", using the current culture's
            ' decimal mark. Text Val cannot read gives "0.0000".
            Me.AliqPISDefault = Format(Val(RS("AliqPISDefault").ToString.Trim.Replace(",", ".")), "#0.0000")
            Me.AliqCOFINSDefault = Format(Val(RS("AliqCOFINSDefault").ToString.Trim.Replace(",", ".")), "#0.0000")

            ' Each flag is True only for exactly "S", compared without trimming. A DBNull column
            ' gives an empty string and therefore False.
            Me.ECF = IIf(RS("ECF").ToString = "S", True, False)
            Me.NFVC = IIf(RS("NFVC").ToString = "S", True, False)
            Me.NF1 = IIf(RS("NF1").ToString = "S", True, False)
            Me.NFE = IIf(RS("NFE").ToString = "S", True, False)
            Me.BAK = IIf(RS("BAK").ToString = "S", True, False)
            Me.TORROREXWeb = IIf(RS("TORROREXWeb").ToString = "S", True, False)
            Me.Notificacao = IIf(RS("Notificacao").ToString = "S", True, False)


            Me.BlocoP = IIf(RS("BlocoP").ToString = "S", True, False)
            Me.COD_ATIV_ECON = RS("COD_ATIV_ECON").ToString.Trim
            Me.FlagCod9999 = IIf(RS("FlagCod9999").ToString = "S", True, False)
            Me.ObrigatorioProdutoValidacao = IIf(RS("ObrigatorioProdutoValidacao").ToString = "S", True, False)
            Me.ObrigatorioDigitarDataApuracao = IIf(RS("ObrigatorioDigitarDataApuracao").ToString = "S", True, False)

            'Versão 2.5.5
            Me.UltNSURec = RS("UltNSURec").ToString

            Me.IgnorarSPEDSefaz = IIf(RS("IgnorarSPEDSefaz").ToString = "S", True, False)
            Me.ConsiderarIPInoPISCOFINS = IIf(RS("ConsiderarIPInoPISCOFINS").ToString = "S", True, False)
            Me.RegimeEspecialICMS = IIf(RS("RegimeEspecialICMS").ToString = "S", True, False)

            Me.Ativo = IIf(RS("Ativo").ToString = "S", True, False)
            Me.CodigoAcesso = RS("CodigoAcesso").ToString.Trim
            Me.TipoArmazenagemECF = RS("TipoArmazenagemECF").ToString.Trim
            Me.UsuarioSefaz = RS("UsuarioSefaz").ToString.Trim
            Me.SenhaSefaz = RS("SenhaSefaz").ToString.Trim
            Me.CategoriaUsuarioSefaz = RS("CategoriaUsuarioSefaz").ToString.Trim
            Me.CodigoServicoISS = RS("CodigoServicoISS").ToString.Trim
            Me.InscricaoMunicipal = RS("InscricaoMunicipal").ToString.Trim
            Me.SerieRPS = RS("SerieRPS").ToString.Trim
            Me.CFOPIsentasTrib = RS("CFOPIsentasTrib").ToString.Trim
            Me.CFOPSubs = RS("CFOPSubs").ToString.Trim
            Me.GrupoEconomico = RS("GrupoEconomico").ToString.Trim
            ' CaixaEntradaBaseRelacionaProdutoOld is filled from this same column, so both fields
            ' are equal right after loading. The Old copy keeps the loaded value if the other is
            ' later changed.
            Me.CaixaEntradaBaseRelacionaProduto = RS("CaixaEntradaBaseRelacionaProduto").ToString.Trim

            '04/05/2020 -ImplementaçãoGCD
            Me.CaixaEntradaBaseRelacionaProdutoOld = RS("CaixaEntradaBaseRelacionaProduto").ToString.Trim
            '04/05/2020 -ImplementaçãoGCD

            Me.CertificadoSubject = RS("CertificadoSubject").ToString.Trim
            ' Fields such as INTE, GGETX, GCD, GCDDataValidade and NroFabricacao are not read here
            ' and keep whatever they held before.
            Me.CertificadoSerial = RS("CertificadoSerial").ToString.Trim
            Me.Suframa = RS("Suframa").ToString.Trim
            Me.OptanteSimplesNacional = RS("OptanteSimplesNacional").ToString.Trim
            Me.RegimeTributario = RS("RegimeTributario").ToString.Trim
            Me.Perfil = RS("Perfil").ToString.Trim
            Me.IndAtiv = RS("IndAtiv").ToString.Trim

            'Versão 2.5.5
            Me.IndAtivSPEDFederal = RS("IndAtivSPEDFederal").ToString.Trim

            Me.CodIncTrib = RS("CodIncTrib").ToString.Trim
            Me.IndAproCred = RS("IndAproCred").ToString.Trim
            Me.CodTipoCont = RS("CodTipoCont").ToString.Trim
            Me.CodContribuicao = RS("CodContribuicao").ToString.Trim

            'Versão 2.5.7
            Me.DefaulUsoNFEntrada = RS("DefaulUsoNFEntrada").ToString.Trim

            'Versão 2.5.9
            Me.CNPJInterventor = RS("CNPJInterventor").ToString.Trim
            Me.NomeInterventor = RS("NomeInterventor").ToString.Trim
            Me.IEInterventor = RS("IEInterventor").ToString.Trim
            Me.IMInterventor = RS("IMInterventor").ToString.Trim
            Me.EnderecoInterventor = RS("EnderecoInterventor").ToString.Trim
            Me.UFInterventor = RS("UFInterventor").ToString.Trim

            RS.Close()

            ' This closes the connection on success. The Finally block checks the state again, so
            ' it does not close twice.
            If ConnectionStringDB.State = ConnectionState.Open Then
                ConnectionStringDB.Close()
            End If

            ESTADO = True

        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' The reader is closed here as well, so a column-name failure partway through the
            ' assignments does not leave it open.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then
                RS.Close()
            End If
            If ConnectionStringDB.State = ConnectionState.Open Then
                ConnectionStringDB.Close()
            End If
        End Try

        ' Callers get False for every failure path, after the user has already seen a message box.
        Return ESTADO

    End Function

End Class
