' Shows two help screens and loads the SAT map report for this form. Each help method builds a
' Portuguese text of listing and column rules, stores it as the only row of a DTE113 table, binds
' that table to rpt_Help_Regras and shows it modally in rptViewer. PopulaGridMapaSAT_Novo clears
' the grid, joins the chosen SAT serials into a comma list, runs PrRFDSATMapaNovo on
' ConnectionStringDB and binds the result. It then loads the CaixaEntrada record through
' ConnectionStringDB2 and passes it, with the same dataset, to RelatorioSATMapa_Novo.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports RaldaTor.Funcoes
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


#Region "Help"

    Sub HelpRelECFEscrituradoVsCadastro()
        Dim TesteRow As Relatorio.DTE113Row
        Dim Teste As Relatorio.DTE113DataTable
        Dim Texto As String
        Dim Titulo As String = "ECF - Escriturado x Cadastro "
        Texto = ""
        ' Chr(9) is a tab that indents each rule letter, and the triple vbNewLine spaces the
        ' paragraphs in the report text.
        Texto = "Neste Relatório são apresentados Cupons Fiscais ECF que atendam os seguintes critérios:  " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + "1- Critérios/Regras de listagem das Notas no Relatório:  " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "a-" + Chr(9) & "Emissor de Cupons Fiscais ECF;  " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "b- Somente serão apresentas ECF que houverem diferença entre a Escrituração x Cadastro de Produtos; " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "c- Não são consideradas Cupons Fiscais ECFs Canceladas. " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + vbNewLine + vbNewLine
        Texto = Texto + "2- Como são Preenchidas as Colunas;  " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "a-" + Chr(9) & "As Colunas Código Fabricação, Dt_Doc, Item, Descrição, Totalizadores e CFOP são preenchidas de acordo com a Escrituração; " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "b-" + Chr(9) & "As Colunas da Sessão ""Escrituração"" são preenchidas de Acordo com a Escrituração; " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "c-" + Chr(9) & "As Colunas da Sessão ""Cadastro"" são preenchidas de Acordo com o Cadastro de Produtos Aba ECF." + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "d-" + Chr(9) & "A Coluna ""Diferença"" é preenchida de acordo com a Fórmula: Valor ICMS Escriturado – Valor ICMS Cadastro " + vbNewLine + vbNewLine + vbNewLine
        ' A fresh typed table is built on every call, so the help text never picks up rows from
        ' earlier calls.
        Teste = New Relatorio.DTE113DataTable
        Teste.Namespace = "DTE113"
        TesteRow = Teste.NewRow
        ' The whole help text goes into the COD_PART field of this one row.
        TesteRow.COD_PART = Texto
        Teste.Rows.Add(TesteRow)
        Try
            Dim TORROREXDataSet As New DataSet
            TORROREXDataSet.Tables.Add(Teste)
            ' The plain ReportClass created here is replaced on the next lines by the
            ' rpt_Help_Regras instance, which is what gets bound and shown.
            Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim relatorios As New rpt_Help_Regras
            rptDocument = relatorios
            rptDocument.SetDataSource(TORROREXDataSet)
            ' The title goes through Funcoes.aspas before it becomes formula text, while
            ' SubMensagem below is written directly as a single-quoted literal.
            rptDocument.DataDefinition.FormulaFields().Item("Titulo").Text = Funcoes.aspas((Titulo))
            If Teste.Rows.Count = 0 Then
                rptDocument.DataDefinition.FormulaFields().Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim FormRelatorio_Litho As New rptViewer
            FormRelatorio_Litho.rptDocument = rptDocument


            ' ShowDialog blocks until the user closes the viewer, so the viewer and report are
            ' disposed only after viewing ends.
            FormRelatorio_Litho.ShowDialog()
            FormRelatorio_Litho.Dispose()
            rptDocument.Dispose()
        Catch ex As Exception
            ' Any failure while binding or showing the report is reported to the user with the
            ' help title as the caption, not rethrown.
            MessageBox.Show(ex.Message, Titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as the ECF help above, with text for SAT coupons (model 59) and
    ''' sequence gaps.
    ''' </summary>
    Sub HelpRelSATEmissaoPropria()
        Dim TesteRow As Relatorio.DTE113Row
        Dim Teste As Relatorio.DTE113DataTable
        Dim Texto As String
        Dim Titulo As String = "SAT - Emissão Própria  "
        Texto = ""
        Texto = "Neste Relatório são apresentados Cupons Fiscais Eletrônicos SAT que atendam os seguintes critérios:  " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + "1- Critérios/Regras de listagem das Notas no Relatório:  " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "a- Cupons Fiscais Eletrônicos –SAT ( Modelo 59) ;     " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "b- Serão apresentadas no Relatório ""Quebras de sequenciais"";    " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + vbNewLine + vbNewLine
        Texto = Texto + "2- Como são Preenchidas as Colunas;  " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "a-" + Chr(9) & "As Colunas Número CFE, DT_DOC, VL_CFE e Situação são preenchidas de acordo com o XML; " + vbNewLine + vbNewLine + vbNewLine
        Texto = Texto + Chr(9) & "b-" + Chr(9) & "As Colunas Data Importação e Usuário Importação SPED são preenchidas de acordo com o e-Malote." + vbNewLine + vbNewLine + vbNewLine
        Teste = New Relatorio.DTE113DataTable
        Teste.Namespace = "DTE113"
        TesteRow = Teste.NewRow
        TesteRow.COD_PART = Texto
        Teste.Rows.Add(TesteRow)
        Try
            Dim TORROREXDataSet As New DataSet
            TORROREXDataSet.Tables.Add(Teste)
            Dim rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim relatorios As New rpt_Help_Regras
            rptDocument = relatorios
            rptDocument.SetDataSource(TORROREXDataSet)
            rptDocument.DataDefinition.FormulaFields().Item("Titulo").Text = Funcoes.aspas((Titulo))
            If Teste.Rows.Count = 0 Then
                rptDocument.DataDefinition.FormulaFields().Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            Dim FormRelatorio_Litho As New rptViewer
            FormRelatorio_Litho.rptDocument = rptDocument


            FormRelatorio_Litho.ShowDialog()
            FormRelatorio_Litho.Dispose()
            rptDocument.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Titulo, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region

#Region "Relatorios"
    Sub PopulaGridMapaSAT_Novo(ByRef DataGridView1 As DataGridView, ByRef DataSet As DataSet, ByVal Identificacao As String, ByVal DataInicio As String, ByVal DataFinal As String, ByVal Endereco As String, ByVal IE As String, ByVal NomeCaixaEntrada As String, ByVal SomenteTotais As Boolean, ByVal lstFiltrosSATs As ListBox)
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim Sql As String
        Dim index As Integer
        Dim ItemSATSelecionados As String

        Try
            ' The grid and dataset are emptied first, so a failed query leaves an empty grid
            ' rather than stale rows.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()
            DataSet.Clear()
            Conn.ConnectionString = Diversos.ConnectionStringDB
            Cmd.Connection = Conn
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            ItemSATSelecionados = ""
            For index = 0 To lstFiltrosSATs.SelectedItems.Count - 1
                If lstFiltrosSATs.SelectedItems(index).ToString.ToUpper = "TODOS" Then
                    ItemSATSelecionados = ""
                    For index2 = 0 To lstFiltrosSATs.Items.Count - 1
                        ItemSATSelecionados = ItemSATSelecionados & lstFiltrosSATs.Items(index2).ToString & ","
                    Next
                    Exit For
                End If
                ItemSATSelecionados = ItemSATSelecionados & lstFiltrosSATs.SelectedItems(index).ToString & ","
            Next

            Sql = "exec  PrRFDSATMapaNovo "
            Sql += " @CaixaEntrada = ?,"
            ' OleDb parameters are positional, so the AddWithValue calls must stay in the same
            ' order as the ? markers. A Nothing Identificacao is sent as an empty string.
            Cmd.Parameters.AddWithValue("@CaixaEntrada", If(Identificacao, ""))
            ' The dates are written into the SQL text through Funcoes.SQLDate rather than passed
            ' as parameters. CDate throws if DataInicio or DataFinal cannot be read as a date.
            Sql += " @DataInicial = " & Funcoes.SQLDate(CDate(DataInicio), "S", "smalldatetime") & ","
            Sql += " @DataFinal = " & Funcoes.SQLDate(CDate(DataFinal), "S", "smalldatetime") & ","
            Sql += " @NserieSAT = ?"
            Cmd.Parameters.AddWithValue("@NserieSAT", Mid(ItemSATSelecionados, 1, ItemSATSelecionados.Length() - 1).Replace("Todos,", ""))
            Cmd.CommandText = Sql
            ' Allows the procedure up to 7200 seconds, two hours.
            Cmd.CommandTimeout = 7200
            da.SelectCommand = Cmd
            da.Fill(DataSet)
            DataGridView1.DataSource = DataSet
            ' "Table" is the name Fill gives the first result set when no table name is passed.
            DataGridView1.DataMember = "Table"

            ' The connection must be closed before its ConnectionString can be changed to the
            ' second database.
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If

            Conn.ConnectionString = Diversos.ConnectionStringDB2
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If
            ' CaixaEntrada gets both connection strings. Nome, IE, Endereco and
            ' RegimeEspecialICMS2 are read only after SelectRegistro has run for the given
            ' Identificacao.
            Dim CaixaEntrada As New CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
            CaixaEntrada.Identificacao = Identificacao
            CaixaEntrada.SelectRegistro()
            RelatorioSATMapa_Novo(DataSet, DataInicio, DataFinal, Identificacao, CaixaEntrada.Nome, CaixaEntrada.IE, CaixaEntrada.Endereco, CaixaEntrada.RegimeEspecialICMS2, SomenteTotais, lstFiltrosSATs)
        Catch ex As OleDbException
            ' OleDbException is caught before the general Exception. Both paths rethrow only the
            ' message with a prefix, so the caller has to handle the error.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Whichever connection string is current, the connection is closed here on both
            ' success and error.
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try
    End Sub
#End Region


End Class
