' Holds shared settings for the program: connection strings, feature switches and a list of
' allowed state codes. It also has helpers to build the version string, get the next invoice
' number for an issuer and series, load a spreadsheet into a grid, and fill a state combo box. The
' database helper runs on the connection and command the caller passes in. Errors are shown in
' message boxes, not thrown to the caller.
Imports System.Data.OleDb


Module Diversos

    ''' <summary>
    ''' Shared helper instance; ImportarPlanilhaGrid uses it to get the Excel provider connection
    ''' string for a file path.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' These connection and login strings start empty and hold no value until something assigns
    ''' them.
    ''' </summary>
    Public ConnectionStringDB2 As String = ""
    Public ConnectionStringRFDCAT As String = ""
    Public ConnectionStringPretoRFDCAT As String = ""
    Public UsuarioLoginExecucaoFiscalAmigoCadProd As String = ""
    Public CentralizadorExecucaoFiscalAmigoCadProd As String = ""
    Public CaixaEntradaExecucaoFiscalAmigoCadProd As String = ""

    'Controle de Funcionalidades
    Public RevisarColecaoIndustria As Boolean = True
    ''' <summary>
    ''' Like the switch above, these feature switches default to True, so every feature is on until
    ''' a switch is set to False.
    ''' </summary>
    Public AtribuirStatusIndustria As Boolean = True
    Public AtenderSolicitacao As Boolean = True
    Public AtenderSolicitacaoEANSemColecao As Boolean = True
    Public ExcluirSolicitacao As Boolean = True
    Public ClassificarSolicitacao As Boolean = True
    Public SolicImpostoCerto As Boolean = True
    Public CriarProdutosCAT As Boolean = True
    Public MovimentarMudanca As Boolean = True
    Public AberturaMudanca As Boolean = True
    Public CadastrarFLV As Boolean = True
    ''' <summary>
    ''' Stored as a string, not a number, so callers compare it as text.
    ''' </summary>
    Public NivelGestaoColecao As String = "2"
    Public OffLineMensageria As Boolean = True


    'MATRIZ
    Public MatrizConsultarReferencial As Boolean = True
    ''' <summary>
    ''' The MATRIZ switches also default to True.
    ''' </summary>
    Public MatrizManutencaoReferencial As Boolean = True
    Public MatrizExportarReferencial As Boolean = True
    Public MatrizImportarReferencial As Boolean = True
    Public MatrizConsultarFederal As Boolean = True
    Public MatrizManutencaoFederal As Boolean = True
    Public MatrizExportarFederal As Boolean = True
    Public MatrizImportarFederal As Boolean = True
    Public MatrizAplicarProducaoFederal As Boolean = True
    Public MatrizConsultarSefaz As Boolean = True
    Public MatrizManutencaoSefaz As Boolean = True
    Public MatrizExportarSefaz As Boolean = True
    Public MatrizImportarSefaz As Boolean = True
    Public MatrizAplicarProducaoSefaz As Boolean = True
    Public RenomearNCM As Boolean = True
    Public MatrizPodeCopyPasteEAN As Boolean = True
    Public MatrizManutencaoProtocolos As Boolean = True

    ''' <summary>
    ''' Pipe-separated list of 27 state codes. Unlike CarregaComboUF, it has no "EX" or "SU" and no
    ''' empty entry.
    ''' </summary>
    Public MatrizUFAutorizado As String = "AC|AL|AP|AM|BA|CE|DF|ES|GO|MA|MT|MS|MG|PA|PB|PR|PE|PI|RJ|RN|RS|RO|RR|SC|SE|SP|TO"

    Public PerfilUsuario As String = ""


    ''' <summary>
    ''' Menor is a string so its leading zero stays: "2" &amp; "." &amp; "0" &amp; "." &amp; "09"
    ''' gives "2.0.09".
    ''' </summary>
    Function VersaoExecutavelTelriLor() As String
        Dim Maior = "2"
        Dim Media = "0"
        Dim Menor = "09"

        VersaoExecutavelTelriLor = Maior & "." & Media & "." & Menor
    End Function

    ''' <summary>
    ''' Overwrites the caller's command text and clears its parameters, so any earlier state on cmd
    ''' is lost. Returns one more than the highest stored number, or an empty string if an error
    ''' happens before the increment.
    ''' </summary>
    Public Function BuscaUltimoNumeroNFEPrilavo(ByRef DB As System.Data.OleDb.OleDbConnection, _
                                                ByRef cmd As System.Data.OleDb.OleDbCommand, _
                                                ByVal CNPJCPFEmitente As String, _
                                                ByVal Serie As String) As String
        Dim Resp As String = String.Empty
        Dim Reader As OleDbDataReader
        Dim strSql As String = String.Empty
        Try
            ' isnull turns the MAX of no matching rows into 0, so an issuer/series with no
            ' invoices yet gets "1". NOLOCK reads without taking shared locks.
            strSql = "SELECT UltimoNumeroNFE = isnull(max(NumeroNFE),0)"
            strSql += " FROM EFDProdutoEmitente WITH (NOLOCK)"
            strSql += " WHERE CNPJCPFEmitente = ?"
            strSql += " and Serie = ?"
            cmd.CommandText = strSql
            cmd.Parameters.Clear()
            ' OleDb binds "?" placeholders by position, not by name, so these two AddWithValue
            ' calls must stay in the order of the WHERE clause. A Nothing Serie is sent as "".
            cmd.Parameters.AddWithValue("CNPJCPFEmitente", CNPJCPFEmitente.Trim)
            cmd.Parameters.AddWithValue("Serie", If(Serie, ""))
            Reader = cmd.ExecuteReader
            If Reader.Read Then
                Resp = Reader("UltimoNumeroNFE").ToString.Trim
            End If
            Reader.Close()
            cmd.Parameters.Clear()

            ' Val parses the text and "#0" formats it with no grouping. For example, a stored
            ' maximum of 41 becomes "42".
            Resp = Format(Val(Resp) + 1, "#0")
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

        Return Resp
    End Function

    ''' <summary>
    ''' Clears the data source, rows and columns first, so nothing from an earlier load stays in the
    ''' grid.
    ''' </summary>
    Private Sub ImportarPlanilhaGrid(ByRef DataGridView1 As DataGridView, ByVal PathPlanilha As String)
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()


        Dim FonteDados As String = Funcoes.RetornaProviderExcel(PathPlanilha)

        ' Reads the sheet named Plan1 and adds an empty InconsitImp column to every row.
        Dim oleDBAdapter As Data.OleDb.OleDbDataAdapter = New Data.OleDb.OleDbDataAdapter("SELECT plan.*, '' AS InconsitImp " & _
                                                                                            "FROM [Plan1$] as plan", FonteDados)
        Dim dt As DataTable = New DataTable

        Try
            Try
                ' If the OleDb read fails, the OpenXml reader loads the same file. The InconsitImp
                ' column is then added by hand so both paths give the same columns. If the
                ' fallback also fails, its message goes to the outer handler, which shows it and
                ' leaves the grid empty.
                oleDBAdapter.Fill(dt)
            Catch ex As Exception
                Try
                    Dim CarregaExcel As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                    CarregaExcel.ImportExcel(dt, PathPlanilha, Nothing, Nothing)
                    dt.Columns.Add("InconsitImp")
                Catch ex1 As Exception
                    Throw New Exception(ex1.Message)
                End Try
            End Try

            DataGridView1.DataSource = dt

            'DATAGRIDVIEW

            ' Propriedades Gerais
            DataGridView1.DefaultCellStyle.NullValue = ""
            ' Cells do not wrap, and users cannot add, delete or resize rows. Columns can still be
            ' resized.
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AllowUserToDeleteRows = False
            DataGridView1.AllowUserToResizeColumns = True
            DataGridView1.AllowUserToResizeRows = False

            ' Cores Alternadas nas linhas
            Dim RowStyle As New DataGridViewCellStyle
            ' Every other row gets a light blue background.
            RowStyle.BackColor = Color.FromArgb(216, 228, 248)
            DataGridView1.AlternatingRowsDefaultCellStyle = RowStyle


            ' Both branches set AllCells, so every column, the last one included, sizes to fit its
            ' contents.
            For col As Integer = 0 To DataGridView1.ColumnCount - 1

                If col = DataGridView1.ColumnCount - 1 Then
                    DataGridView1.Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Else
                    DataGridView1.Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                End If
            Next

            DataGridView1.ReadOnly = True
            DataGridView1.MultiSelect = True
            DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
            DataGridView1.RowHeadersVisible = False
        Catch ex As Exception
            MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Clears the items first so repeated calls don't add duplicates. The leading "" lets the user
    ''' pick no state, and SP comes before the others. The list ends with "EX" and "SU", which are
    ''' not in MatrizUFAutorizado.
    ''' </summary>
    Public Sub CarregaComboUF(ByRef Combo As ToolStripComboBox)
        Combo.Items.Clear()

        Combo.Items.Add("")
        Combo.Items.Add("SP")
        Combo.Items.Add("AC")
        Combo.Items.Add("AL")
        Combo.Items.Add("AP")
        Combo.Items.Add("AM")
        Combo.Items.Add("BA")
        Combo.Items.Add("CE")
        Combo.Items.Add("DF")
        Combo.Items.Add("ES")
        Combo.Items.Add("GO")
        Combo.Items.Add("MA")
        Combo.Items.Add("MT")
        Combo.Items.Add("MS")
        Combo.Items.Add("MG")
        Combo.Items.Add("PA")
        Combo.Items.Add("PB")
        Combo.Items.Add("PR")
        Combo.Items.Add("PE")
        Combo.Items.Add("PI")
        Combo.Items.Add("RJ")
        Combo.Items.Add("RN")
        Combo.Items.Add("RS")
        Combo.Items.Add("RO")
        Combo.Items.Add("RR")
        Combo.Items.Add("SC")
        Combo.Items.Add("SE")
        Combo.Items.Add("TO")
        Combo.Items.Add("EX")
        Combo.Items.Add("SU")

    End Sub
End Module
