' Lists IPI divergences for one inbox and one month, either in a grid or as a Crystal report, and
' can export that grid to a spreadsheet. On load the form checks the inbox flags and sets the
' month picker from the archive year or the current month. Refresh builds an EXEC call to a stored
' procedure from the document type, month, day range and note number, and PopularGrid runs it into
' a DataTable bound to the grid. Print and export then read whatever the grid holds. The single
' connection and command are shared by every query, and the menu item's caption is kept for the
' status label and the export file name.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net

Partial Public Class frmTORROREXDivergenciasIPI
    ''' <summary>
    ''' Helper object from the shared library, used here to quote values into the SQL text and to
    ''' export the grid.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' One connection and one command are shared by the whole form; the constructor, Form_Load and
    ''' PopularGrid each point them at a connection string before use.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    ''' <summary>
    ''' Reader opened by PopularGrid and closed once every row has been copied out of it.
    ''' </summary>
    Private RS As OleDbDataReader
    ''' <summary>
    ''' Set by dtpCompetencia_ValueChanged when the chosen month is not open.
    ''' </summary>
    Private OperacaoProibida As Boolean = False
    Private DataMinima As Date
    Private CompetenciaInicial As Date
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsClassificarSolicitacao As String = ""
    Public MySettingsAtenderSolicitacao As String = ""
    Public MySettingsCriarProdutosCAT As String = ""
    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public MySettingsNomeCxEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public UF As String = ""
    Public IndAtiv As String = ""
    Public NomeComputador As String = ""
    Public PRD As String = "N"
    Public INTE As String = "N"
    Public INV As String = "N"
    Public TSPED As String = "N"
    Public WSProducaoPRD As String = "N"
    ''' <summary>
    ''' These public settings are filled by the caller after construction and are mostly passed
    ''' straight on to the product form.
    ''' </summary>
    Public VL_PADRAO_DIVERGENCIA As String = ""

    Private COD_MOD As String = ""
    ''' <summary>
    ''' Set to "0" for Entrada and "1" otherwise by the document type combo, and tested when the IPI
    ''' menu item is clicked.
    ''' </summary>
    Private IND_OPER As String = ""

    Private Controle_btnSomenteQuebras As String = "OFF"
    Private Controle_btnCOD_SITValidadas As String = "ON"
    Private Controle_btnCOD_SITCanceladas As String = "ON"
    Private Controle_btnCOD_SITInutilizadas As String = "ON"
    Private Controle_btnCOD_SITDenegadas As String = "ON"
    ''' <summary>
    ''' Caption of the last clicked menu item, used in the status label and in the export file name;
    ''' it stays empty until the item is actually clicked.
    ''' </summary>
    Private PegaCaptionBotao As String = ""
    Private CX_COD_AJ_APUR As String = ""
    Private CX_COD_AJ_APUR_13 As String = ""
    Private CX_COD_AJ_APUR_15 As String = ""
    Private CX_COD_AJ_APUR_16 As String = ""
    Private CX_COD_AJ_APUR_18 As String = ""
    Private CX_COD_AJ_APUR_21 As String = ""
    Private CX_COD_AJ_APUR_22 As String = ""
    Private CX_COD_AJ_APUR_23 As String = ""
    Private CX_COD_AJ_APUR_24 As String = ""
    Private CX_COD_AJ_APUR_25 As String = ""
    Private CX_COD_AJ_APUR_26 As String = ""
    Public COD_AJ_APUR As String = ""
    Public COD_AJ_APUR_ENTRADA As String = ""
    Public COD_AJ_APUR_13 As String = ""
    Public COD_AJ_APUR_15 As String = ""
    Public COD_AJ_APUR_16 As String = ""
    Public COD_AJ_APUR_18 As String = ""
    Public COD_AJ_APUR_21 As String = ""
    Public COD_AJ_APUR_22 As String = ""
    Public COD_AJ_APUR_23 As String = ""
    Public COD_AJ_APUR_24 As String = ""
    Public COD_AJ_APUR_25 As String = ""
    Public COD_AJ_APUR_26 As String = ""

    ''' <summary>
    ''' When this is "S", Form_Load requires COD_AJ_APUR_18 to be filled, or it closes the form.
    ''' </summary>
    Public CredOutorgado As String = ""
    Private strOrigemTela As String = ""

    Private SomenteDivergencia As Boolean = False


    ''' <summary>
    ''' Ctrl+S selects every grid row, one row at a time.
    ''' </summary>
    Sub frmImpMovDOC_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.KeyCode = Keys.S Then
            For X = 0 To dtg.Rows.Count - 1
                dtg.Rows(X).Selected = True
            Next
        End If
    End Sub


    ''' <summary>
    ''' The connection strings and inbox are stored before InitializeComponent, so any handler
    ''' raised while the controls are built already sees them; dtpCompetencia_ValueChanged depends
    ''' on the SPED string.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada

        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB

        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Checks run before any control setup, so a blocked inbox closes the form without filling the
    ''' combo or the month picker.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        btnDivergenciasIPI.Checked = True

        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB

        ' Built only to ask whether the inbox ignores the Sefaz check.
        Dim objDadosSPED As New TORROREXFuncoes.DadosSPED(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        'Flag sobre o Ignorar Sefaz (IND_IGNORA_SEFAZ)
        If objDadosSPED.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then
            Beep()
            MsgBox("Caixa de Entrada está com o indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf &
                "Impossível operar esta funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If


        ' Stops the form when credit granting is on but the matching adjustment code is blank.
        If COD_AJ_APUR_18.Trim = "" And CredOutorgado = "S" Then
            MsgBox("Código de Ajuste não Configurada para a Caixa de Entrada." & vbCrLf _
                & "Impossível operar esta funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If



        cmbTipoDocumento.Items.Clear()
        cmbTipoDocumento.Items.Add("Entrada")
        cmbTipoDocumento.Items.Add("Saída")
        ' Choosing index 0 raises SelectedIndexChanged, which clears the grid and sets IND_OPER to
        ' "0".
        cmbTipoDocumento.SelectedIndex = 0

        ' On the history server the picker is held to the chosen year, from its first day to its
        ' last; the strings are in day/month/year order.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
        Else
            ' By default the competence is the first day of the current month.
            CompetenciaInicial = CDate("01/" & Format(Now, "MM/yyyy"))

            If TSPED = "S" Then
                Dim stex As String = ""
                Dim stex2 As String = ""
                ' When TSPED is "S", the centralizer supplies the current competence: the first
                ' out value is the year and the second the month, so the picker opens on day 1 of
                ' that month.
                Dim ObjCompetencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
                ObjCompetencia.CompetenciaAtual(CaixaEntrada, stex, stex2)
                CompetenciaInicial = CDate("01/" & stex2 & "/" & stex)
            End If
            dtpCompetencia.Value = CompetenciaInicial
        End If
    End Sub

    ''' <summary>
    ''' The form is closed and then disposed here, not left to the caller.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Printing stays off until PopularGrid binds a result; a failed query leaves it off.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        btnImprimir.Enabled = False
        ' The day range is checked first, so an invalid or reversed end day is fixed or cleared
        ' before it reaches the query.
        txtAte_Leave_LostFocus(sender, e)
        System.Windows.Forms.Application.DoEvents()

        Dim ANO, MES, SQLString, StringDeConexao As String
        MES = Format(dtpCompetencia.Value.Month, "00")
        ANO = Format(dtpCompetencia.Value.Year, "0000")

        ' "yyyy/MM" strings are compared as dates on day 1, so the cutoff month itself fails the
        ' <= test and the month after it is the first accepted.
        If CDate(ANO & "/" & MES) <= CDate("2016/03") Then
            MsgBox("Relatório disponivel a partir de 04/2016!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not cmbTipoDocumento.Text.Contains("") Then
            If btnDivergenciasIPI.Checked <> True Then
                MsgBox("Nenhuma Opção de Divergência Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If
        lblStatus.Text = "Opção Selecionada: " & PegaCaptionBotao.ToUpper

        SQLString = ""
        StringDeConexao = ""
        ' Parameters from the previous refresh are dropped, so @NUM_DOC is bound again only when a
        ' note number is typed now.
        cmd.Parameters.Clear()

        If cmbTipoDocumento.Text.Contains("Entrada") Or cmbTipoDocumento.Text.Contains("Saída") Then
            lblStatus.Text = lblStatus.Text & " - Observação: Os Valores foram calculados com base nas regras definidas em Documento Específico"

            StringDeConexao = ConnectionStringSPED
            Dim strTipoRelatorio, NaoInterUF As String
            strTipoRelatorio = ""
            ' Report type "C" is sent for Entrada and "H" for Saída; if neither matches, the
            ' argument is left empty.
            If btnDivergenciasIPI.Checked = True Then
                If cmbTipoDocumento.Text.Contains("Entrada") Then
                    strTipoRelatorio = "C"
                ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                    strTipoRelatorio = "H"
                End If
            End If

            If btnDivergenciasIPI.Checked = True Then
                NaoInterUF = "N"
                ' Answering Yes sends @NaoInterUF = 'S', which asks the procedure for divergent
                ' rows only; No sends 'N'.
                If MsgBox("Deseja imprimir somente as divergências?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                    NaoInterUF = "S"
                End If
                SQLString = "EXEC PrRFDDivergNFEEntrada_C_H"
                SQLString += " @TipoRelatorio = " & Funcoes.aspas(strTipoRelatorio) & ","
                SQLString += " @NaoInterUF = " & Funcoes.aspas(NaoInterUF) & ","
                SQLString += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","

                ' Val drops the padding, so month "04" is sent as the number 4.
                SQLString += " @Ano = " & Val(ANO) & ","
                SQLString += " @Mes = " & Val(MES) & ","

                ' Both day limits are sent only when an end day exists; txtAte_Leave_LostFocus
                ' clears the end day whenever the start day is blank. With start 5 and end 20, the
                ' dates sent are year-month-5 and year-month-20, without zero padding.
                If Me.txtAte.Text.Trim.Length > 0 Then
                    SQLString += " @DataIni = " & Funcoes.aspas(Val(ANO) & "-" & Val(MES) & "-" & Val(Me.txtDe.Text.Trim)) & ","
                    SQLString += " @DataFin = " & Funcoes.aspas(Val(ANO) & "-" & Val(MES) & "-" & Val(Me.txtAte.Text.Trim)) & ","
                End If
                SQLString += " @COD_MOD = " & Funcoes.aspas(COD_MOD) & ","

                SQLString += " @UF = " & Funcoes.aspas(UF)
                SQLString += " , @Status = " & Funcoes.aspas("C")

            End If
            ' The note number goes in as a positional OleDb parameter, since OleDb binds "?"
            ' placeholders by order and the parameter name is ignored.
            If Me.txtNroNF.Text.Trim.Length > 0 Then
                SQLString += " , @NUM_DOC = ?"
                cmd.Parameters.AddWithValue("@NUM_DOC", txtNroNF.Text)
            End If

        End If


        ' If the type combo matches neither option, both strings are still empty when they reach
        ' PopularGrid.
        PopularGrid(SQLString, StringDeConexao)
    End Sub

    ''' <summary>
    ''' Changing the document type clears the grid, so rows from the other type are not left on
    ''' screen.
    ''' </summary>
    Private Sub cmbTipoDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoDocumento.SelectedIndexChanged
        LimpaGrid()

        IND_OPER = "0"
        If cmbTipoDocumento.Text.Contains("Entrada") Then
            IND_OPER = "0"
        Else ' "SAIDA"
            IND_OPER = "1"
        End If

        If cmbTipoDocumento.Text.Contains("Entrada") Then
            btnDivergenciasIPI.Enabled = True

        End If


    End Sub


    ''' <summary>
    ''' Runs the SQL text on the given connection and binds the result to the grid through a DataSet
    ''' table named "Tabela". The form is disabled and shows a wait cursor while this runs, and the
    ''' Finally block always reopens it and closes the connection.
    ''' </summary>
    Private Sub PopularGrid(ByVal SQLString As String, ByVal StringDeConexao As String)

        Dim ds As New DataSet
        Dim da As OleDbDataAdapter = New OleDbDataAdapter
        Try

            ' The old binding and columns are removed first, so a failed query leaves an empty
            ' grid and not the previous result.
            LimpaGrid()

            DB.ConnectionString = StringDeConexao
            If DB.State = ConnectionState.Closed Then DB.Open()

            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = False

            ' A timeout of zero lets the command wait for the procedure without limit.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQLString
            RS = cmd.ExecuteReader
            Dim dt As New DataTable("Tabela")
            Dim dc As DataColumn
            Dim dr As DataRow
            Dim colName As String
            Dim colType As String
            ' Each column is created with the reader's own field type, so numbers and dates keep
            ' their types and sort correctly in the grid.
            For i As Integer = 0 To RS.FieldCount - 1
                colName = RS.GetName(i)
                colType = RS.GetFieldType(i).FullName
                dt.Columns.Add(colName).DataType = Type.GetType(colType)
            Next i
            ' Values are copied by column name, row by row. DoEvents after each row keeps the
            ' window painting during long reads.
            Do While RS.Read
                dr = dt.NewRow()
                For i As Integer = 0 To RS.FieldCount - 1
                    colName = RS.GetName(i)
                    dr(colName) = RS.Item(i)
                Next i
                dt.Rows.Add(dr)
                System.Windows.Forms.Application.DoEvents()
            Loop
            RS.Close()
            ds.Tables.Add(dt)
            ' Binding happens only after the reader is closed; enabling Print here means only a
            ' successful load allows printing.
            dtg.DataSource = ds
            dtg.DataMember = "Tabela"
            btnImprimir.Enabled = True

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            Dim HostName As String
            HostName = Dns.GetHostEntry(Dns.GetHostName).HostName
            ' If the first label of the host name, in upper case, starts with DEVHOST-PC, the SQL
            ' is shown in a dialog. It has a USE line built from the first eight characters of the
            ' inbox and a line break before each main SQL keyword. Because this sits in Finally,
            ' it appears after a failure too.
            If HostName.Split(".")(0).ToUpper.IndexOf("DEVHOST-PC") = 0 Then
                Dim Frm As New TORROREXFuncoes.frmMsg
                Frm.Texto = "USE SPED" & Mid(CaixaEntrada, 1, 8) & vbCrLf &
                    SQLString.Replace("CREATE TABLE", vbCrLf & "CREATE TABLE") _
                                .Replace("INSERT", vbCrLf & "INSERT") _
                                .Replace("SELECT", vbCrLf & "SELECT") _
                                .Replace("UPDATE", vbCrLf & "UPDATE") _
                                .Replace("DELETE", vbCrLf & "DELETE")
                Frm.ShowDialog()
            End If
            ' The shared connection is closed on every path, so the next refresh opens it again.
            If DB.State = ConnectionState.Open Then DB.Close()

            Me.Cursor = Cursors.Default
            Me.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets number format and right alignment for value columns by name, then general grid
    ''' behaviour. Each column named here must be in the current result, or the lookup fails.
    ''' </summary>
    Private Sub FormataGrid()

        With dtg
            If btnDivergenciasIPI.Checked = True Then
                .Columns("C170_VL_ITEM").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_ITEM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_DESC").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_DESC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_FRT").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_FRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_SEG").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_SEG").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_OUT_DA").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_OUT_DA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_ALIQ_ICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("XML_ReducaoBaseICMS").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("XML_ReducaoBaseICMS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVA_XML").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVA_XML").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_BC_ICMS_ST").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_BC_ICMS_ST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_VL_ICMS_ST").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_VL_ICMS_ST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("C170_ALIQ_ICMS_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("C170_ALIQ_ICMS_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSReducOpeInt_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSReducOpeInt_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSAliqOpeInt_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSAliqOpeInt_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("ICMSAliqFinalOpeInt_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("ICMSAliqFinalOpeInt_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVAAjustado_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVAAjustado_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("IVAOpeInt_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("IVAOpeInt_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_ICMS_PRO_CALC").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_ICMS_PRO_CALC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_BC_ICMS_PRO_CALC").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_BC_ICMS_PRO_CALC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_BC_ICMS_ST_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_BC_ICMS_ST_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("VL_ICMS_ST_CADPROD").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("VL_ICMS_ST_CADPROD").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("DIFERENCA").DefaultCellStyle.Format = "###,###,##0.00"
                .Columns("DIFERENCA").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End If

        End With


        ' Columns size to their content. Programmatic sort mode leaves sorting to the header click
        ' handler, which decides the direction.
        For j As Integer = 0 To dtg.ColumnCount - 1
            dtg.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            'pros headers nao ficarem carregando para ordenar
            dtg.Columns(j).SortMode = DataGridViewColumnSortMode.Programmatic
        Next
        dtg.ScrollBars = ScrollBars.Both
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False

        Dim linha As New DataGridViewCellStyle
        ' Every other row gets a light blue background.
        linha.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = linha

        dtg.MultiSelect = True
        dtg.ReadOnly = True
        dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtg.RowHeadersVisible = False


    End Sub

    ''' <summary>
    ''' Direction is chosen from the grid's current sort order, not from the clicked column. After
    ''' any ascending sort, the next header clicked, even a different one, sorts descending.
    ''' </summary>
    Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick

        Dim col As DataGridViewColumn = Me.dtg.Columns(e.ColumnIndex)
        If dtg.SortOrder = SortOrder.Ascending Then
            dtg.Sort(col, ListSortDirection.Descending)
        Else
            dtg.Sort(col, ListSortDirection.Ascending)
        End If

    End Sub


    ''' <summary>
    ''' Clears both the binding and the column list, so the next result can have a different column
    ''' set.
    ''' </summary>
    Private Sub LimpaGrid()
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Opens the product form modally with this form's settings and connection strings, and
    ''' disposes it when it closes.
    ''' </summary>
    Private Sub btnProdutosAtalho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdutosAtalho.Click
        Dim frm As New TORROREXFuncoes.frmProduto
        frm.MySettingsDigitarProdutoRelacionado = MySettingsDigitarProdutoRelacionado
        frm.MySettingsPermSincronizacaoCad = MySettingsPermSincronizacaoCad

        frm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        frm.MySettingsIDCentralizador = MySettingsIDCentralizador
        frm.MySettingsNomeCentralizador = MySettingsNomeCentralizador
        frm.MySettingsConnectionStringMYGASGER = ConnectionStringMYGASGER
        frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        frm.MySettingsPermCadastroProdutos = MySettingsPermCadastroProdutos
        frm.MySettingsValidaNCM = MySettingsValidaNCM

        frm.Text = frm.Text & " -    (" & CaixaEntrada & ")"
        frm.CaixaEntrada = CaixaEntrada
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.PRD = PRD
        frm.INV = INV
        frm.INTE = INTE
        frm.TSPED = TSPED
        frm.WSProducaoPRD = WSProducaoPRD

        frm.MySettingsPerfilUsuario = MySettingsPerfilUsuario

        frm.EstaServidorHistorico = MySettingsEstaServidorHistorico
        frm.MySettingsClassificarSolicitacao = MySettingsClassificarSolicitacao
        frm.MySettingsAtenderSolicitacao = MySettingsAtenderSolicitacao
        frm.MySettingsCriarProdutosCAT = MySettingsCriarProdutosCAT
        frm.IndAtiv = IndAtiv
        frm.NomeCaixaEntrada = NomeCaixaEntrada
        ' Marks the product form as opened from this screen and not from the main menu.
        frm.TelaOrigemNaoMenu = "M"

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        frm.ShowDialog()
        frm.Dispose()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prints only while the IPI option is checked; the report is built from the grid as it is now,
    ''' not queried again.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        If btnDivergenciasIPI.Checked = True Then
            RelDivergenciasIPI(btnDivergenciasIPI)
        End If
    End Sub

    ''' <summary>
    ''' Copies every grid row into the typed report table and then shows the Crystal report in a
    ''' modal viewer. The text columns used first must be in the grid. The IPI value columns are
    ''' optional and copied only when present and non-zero.
    ''' </summary>
    Sub RelDivergenciasIPI(ByVal btn As ToolStripMenuItem)
        Dim Titulo As String = "1 - Divergências IPI " & cmbTipoDocumento.Text
        Dim RowTabela As Relatorio.DIVERGENCIAS_IPIRow
        Dim Tabela As New Relatorio.DIVERGENCIAS_IPIDataTable

        Tabela.Namespace = "DivergenciasIPI"

        ' Cell values are read with ToString, so a null cell yields an empty string in the report.
        For RowIndex = 0 To dtg.Rows.Count - 1
            RowTabela = Tabela.NewRow
            RowTabela.NUM_DOC = dtg.Rows(RowIndex).Cells("NUM_DOC").Value.ToString
            RowTabela.COD_PART = dtg.Rows(RowIndex).Cells("COD_PART").Value.ToString
            RowTabela.R150_PART_NOME = dtg.Rows(RowIndex).Cells("R150_PART_NOME").Value.ToString
            ' The date is read as text and reformatted to day/month/year whatever type the grid
            ' column has.
            RowTabela.DT_DOC = Format(CDate(dtg.Rows(RowIndex).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
            RowTabela.C170_COD_ITEM = dtg.Rows(RowIndex).Cells("C170_COD_ITEM").Value.ToString
            RowTabela.C170_DESCR_COMPL = dtg.Rows(RowIndex).Cells("C170_DESCR_COMPL").Value.ToString
            RowTabela.C170_CFOP = dtg.Rows(RowIndex).Cells("C170_CFOP").Value.ToString
            RowTabela.R200_COD_NCM = dtg.Rows(RowIndex).Cells("R200_COD_NCM").Value.ToString
            RowTabela.DT_DOC = Format(CDate(dtg.Rows(RowIndex).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")

            ' Each numeric check swaps a comma for a dot so Val can read it, and rounds to two
            ' decimals. A value such as "0,004" becomes 0.004 and then "0.00", so it counts as
            ' zero. Zero fields are left unset and appear empty in the report.
            If dtg.Columns.Contains("C170_VL_BC_IPI") AndAlso CDbl(Format(Val(dtg.Rows(RowIndex).Cells("C170_VL_BC_IPI").Value.ToString.Replace(",", ".")), "#0.00")) <> 0 Then RowTabela.C170_VL_BC_IPI = dtg.Rows(RowIndex).Cells("C170_VL_BC_IPI").Value.ToString
            If dtg.Columns.Contains("C170_ALIQ_IPI") AndAlso CDbl(Format(Val(dtg.Rows(RowIndex).Cells("C170_ALIQ_IPI").Value.ToString.Replace(",", ".")), "#0.00")) <> 0 Then RowTabela.C170_ALIQ_IPI = dtg.Rows(RowIndex).Cells("C170_ALIQ_IPI").Value.ToString
            If dtg.Columns.Contains("C170_VL_IPI") AndAlso CDbl(Format(Val(dtg.Rows(RowIndex).Cells("C170_VL_IPI").Value.ToString.Replace(",", ".")), "#0.00")) <> 0 Then RowTabela.C170_VL_IPI = dtg.Rows(RowIndex).Cells("C170_VL_IPI").Value.ToString

            If dtg.Columns.Contains("BC_IPI_CAD") AndAlso CDbl(Format(Val(dtg.Rows(RowIndex).Cells("BC_IPI_CAD").Value.ToString.Replace(",", ".")), "#0.00")) <> 0 Then RowTabela.BCIPI = dtg.Rows(RowIndex).Cells("BC_IPI_CAD").Value.ToString
            If dtg.Columns.Contains("C170_ALIQ_IPI_CAD") AndAlso CDbl(Format(Val(dtg.Rows(RowIndex).Cells("C170_ALIQ_IPI_CAD").Value.ToString.Replace(",", ".")), "#0.00")) <> 0 Then RowTabela.C170_ALIQ_IPI_CADPROD = dtg.Rows(RowIndex).Cells("C170_ALIQ_IPI_CAD").Value.ToString
            If dtg.Columns.Contains("VL_IPI_CAD") AndAlso CDbl(Format(Val(dtg.Rows(RowIndex).Cells("VL_IPI_CAD").Value.ToString.Replace(",", ".")), "#0.00")) <> 0 Then RowTabela.VLIPI = dtg.Rows(RowIndex).Cells("VL_IPI_CAD").Value.ToString
            If dtg.Columns.Contains("DIFERENCA") AndAlso CDbl(Format(Val(dtg.Rows(RowIndex).Cells("DIFERENCA").Value.ToString.Replace(",", ".")), "#0.00")) <> 0 Then RowTabela.DIFERENCA = _
                                                                     dtg.Rows(RowIndex).Cells("DIFERENCA").Value.ToString
            ' CST codes and activity are copied whenever their columns exist, zero or not.
            If dtg.Columns.Contains("CST_IPI_CAD") Then RowTabela.CST_IPI_CAD = dtg.Rows(RowIndex).Cells("CST_IPI_CAD").Value.ToString
            If dtg.Columns.Contains("C170_CST_IPI") Then RowTabela.CST_IPI_XML = dtg.Rows(RowIndex).Cells("C170_CST_IPI").Value.ToString
            If dtg.Columns.Contains("Atividade") Then RowTabela.ATIVIDADE = dtg.Rows(RowIndex).Cells("Atividade").Value.ToString
            Tabela.Rows.Add(RowTabela)
        Next

        Try

            Dim Dados As New DataSet
            Dados.Tables.Add(Tabela)
            Dim Rpt As New rpt_Diverge_XML_IPI
            Rpt.SetDataSource(Dados)
            ' Formula fields take Crystal string literals, so each value is wrapped in single
            ' quotes. Quotes are stripped from the inbox name so they cannot end that literal
            ' early.
            Rpt.DataDefinition.FormulaFields("Title").Text = "'" & Titulo & "'"
            ' With no rows, the report shows a subtitle saying there was nothing to print.
            If Tabela.Rows.Count = 0 Then Rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & MySettingsNomeCxEntrada.Replace("'", "") & ") '"
            Rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            Dim ObjRptViewer As New rptViewer
            ObjRptViewer.rptDocument = Rpt
            ObjRptViewer.ShowDialog()
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the end day loses focus and before each refresh. Without a start day the end day
    ''' is cleared. An end day that makes no valid date in the chosen month is set to the month's
    ''' last day, found as one day before the first of the next month. For a 30-day month, 31
    ''' becomes 30. An end day below the start day is cleared.
    ''' </summary>
    Private Sub txtAte_Leave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAte.Leave, txtAte.LostFocus
        If txtDe.Text.Trim.Length = 0 Then
            txtAte.Text = ""
            Exit Sub
        End If
        If txtAte.Text.Trim.Length = 0 Then Exit Sub

        Dim DtCheck As String = txtAte.Text & "/" & Format(Me.dtpCompetencia.Value, "MM/yyyy")
        If IsDate(DtCheck) = False Then
            txtAte.Text = Format(DateAdd(DateInterval.Day, -1, CDate("01/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))), "dd")
        End If
        If Val(Me.txtDe.Text) > Val(Me.txtAte.Text) Then
            txtAte.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' An empty grid is reported and nothing is written; otherwise the file goes to a Divergencias
    ''' folder under the application directory, which is created when missing.
    ''' </summary>
    Private Sub btnGerarPlanilhaExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerarPlanilhaExcel.Click
        Try
            If dtg.Columns.Count = 0 Then
                MsgBox("Não há registros na GRID a serem exportados", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            Dim Caminho As String = AppDomain.CurrentDomain.BaseDirectory & "Divergencias\"
            If Not Directory.Exists(Caminho) Then Directory.CreateDirectory(Caminho)

            ' File name: inbox, today's date as yyyyMMdd, and the clicked option's caption, with
            ' ".xls" added when saving.
            Dim Arquivo As String = Caminho & CaixaEntrada & "_" & Format(Now, "yyyyMMdd_") & PegaCaptionBotao
            Me.Cursor = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()

            Funcoes.ExportToExcel(dtg, Arquivo & ".xls", False, False)
            Me.Cursor = Cursors.Default
            MsgBox("Planilha salva com sucesso em: " & Arquivo & ".xls")

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Erro na criação da Planilha Excel", MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the grid, marks the clicked item, and keeps its caption for the status label and
    ''' export name. Clicking the item is the only place the caption is set.
    ''' </summary>
    Private Sub btnDivergenciasIPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDivergenciasIPI.Click
        LimpaGrid()

        If Not sender Is Nothing Then
            CType(sender, ToolStripMenuItem).Checked = True
            PegaCaptionBotao = sender.Text
            If btnDivergenciasIPI.Checked = True Then
                If IND_OPER = "0" Then
                    btnDivergenciasIPI.Enabled = True

                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Re-checks the month each time the picker changes. With no SPED connection string, nothing is
    ''' checked.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        If ConnectionStringSPED.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim Ano, Mes As String
        Ano = Format(dtpCompetencia.Value.Year, "0000")
        Mes = Format(dtpCompetencia.Value.Month, "00")

        ' The flag is reset first, so moving to an open month clears an earlier block.
        OperacaoProibida = False

        If TSPED = "S" Then
            Dim objCompe = New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
            Dim stex As String = ""
            Dim stex2 As String = ""
            ' The status comes back in the fourth argument. Any value other than "A" marks the
            ' month as closed and sets OperacaoProibida.
            objCompe.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, stex2, stex, "", "")
            If stex <> "A" Then
                OperacaoProibida = True
                MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        End If
    End Sub
End Class
