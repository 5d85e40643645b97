' Report and divergence-analysis handlers for this form. Most handlers follow one pattern: ask a
' Yes/No question, open an OleDb connection, run the SQL text returned by a Funcoes.PopulaGrid...
' call, and bind the filled DataSet table "Tabela" to DataGridView1. The connection is closed in
' Finally, and the grid is then handed to the matching Funcoes.Relatorio... call. DataGridView1 is
' the shared state between handlers: Divergencias fills it and sets whether btnImprimirSubsExterna
' is enabled, and that button's handler prints whatever the grid then holds. Several print
' handlers unbind and clear the grid after printing.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports RalvaNia.wsStatusSefaz.TORROREXStatusSefaz
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frm08
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Serves two buttons, and sender.name is passed to
    ''' PopulaGridValoresICMSST_DocumentosDeArrecadacao to choose the query variant. The grid is
    ''' left filled for btnImprimirSubsExterna_Click to print later.
    ''' </summary>
    Private Sub Divergencias(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGFE_ICMSSTvsXML.Click, btnGFE_ICMSSTNaoCalculados.Click

        ' When the setting marks the connection as the historical database, the handler stops
        ' before any query. btnRelGnre_Click applies the same guard.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The handler continues only when PRD equals "S".
        If PRD <> "S" Then
            MsgBox("Funcionalidade disponível apenas aos que possuem o Cadastro de Produtos Revisado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim somenteComDivergenciaNotaFiscalGNRE As Boolean = False

        ' sender is late-bound here. Only btnGFE_ICMSSTvsXML gets the divergence-only question, so
        ' for btnGFE_ICMSSTNaoCalculados the flag stays False.
        If sender.name = "btnGFE_ICMSSTvsXML" Then
            Dim result As Boolean = MsgBox("Deseja relacionar somente os itens com Divergências entre o ICMS ST e o GNRE lançados na validação?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes

            If result Then
                somenteComDivergenciaNotaFiscalGNRE = True
            End If
        End If

        Dim statusGFE As String
        ' resultok is True when the user answers No, which cancels the processing.
        Dim resultok As Boolean = MsgBox("Deseja processar agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No

        If resultok Then
            Exit Sub
        End If

        Dim ConexaoBanco As New OleDb.OleDbConnection
        Dim oCommand As New OleDb.OleDbCommand
        Dim mItem As String = ""
        Dim mRegime As String = ""
        Dim mDataEntradaSaidaApuracao As String = ""
        Try
            If ConexaoBanco.State = ConnectionState.Open Then ConexaoBanco.Close()
            ' This query reads ConnectionStringDB, while the report handlers below use
            ' ConnectionStringSPED.
            ConexaoBanco.ConnectionString = My.Settings.ConnectionStringDB
            oCommand.Connection = ConexaoBanco
            If ConexaoBanco.State = ConnectionState.Closed Then ConexaoBanco.Open()

            ' The query text is built from the NF-e number filter, the raw text of both date
            ' pickers, the divergence flag, IndAtiv and the column name
            ' "DataEntradaSaidaApuracao". This handler only executes the returned SQL.
            oCommand.CommandText = Funcoes.PopulaGridValoresICMSST_DocumentosDeArrecadacao(sender.name, Me.Identificacao, Me.txtFiltroNumeroNFE.Text.Trim, Me.txtDe.Text.Trim, Me.txtAte.Text.Trim, somenteComDivergenciaNotaFiscalGNRE, "", IndAtiv, "DataEntradaSaidaApuracao")

            ' A CommandTimeout of 0 lets the fill wait without a time limit, so long period ranges
            ' are not cut off.
            oCommand.CommandTimeout = 0
            Dim oDataSet1 As New DataSet
            Dim oDataAdapter1 As New OleDbDataAdapter
            oDataAdapter1.SelectCommand = oCommand
            oDataAdapter1.Fill(oDataSet1, "Tabela")
            ' The grid binds to the DataSet through DataMember "Tabela", the same table name used
            ' in Fill just above.
            Me.DataGridView1.DataSource = oDataSet1
            Me.DataGridView1.DataMember = "Tabela"

            ' Null cells display as blank. Alternate rows get the light blue 216,228,248, and the
            ' grid is read-only with full-row selection.
            Me.DataGridView1.DefaultCellStyle.NullValue = ""
            Dim i As Integer
            For i = 0 To DataGridView1.ColumnCount - 1
                Me.DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Next
            Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            Me.DataGridView1.AllowUserToAddRows = False
            Me.DataGridView1.AllowUserToDeleteRows = False
            Me.DataGridView1.AllowUserToResizeColumns = True
            Me.DataGridView1.AllowUserToResizeRows = False
            Dim estiloLinhas1 As New DataGridViewCellStyle
            estiloLinhas1.BackColor = Color.FromArgb(216, 228, 248)
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = estiloLinhas1
            Me.DataGridView1.MultiSelect = True
            Me.DataGridView1.ReadOnly = True
            Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Me.DataGridView1.RowHeadersVisible = True

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' The connection is closed whether the fill succeeded or threw. Because errors are
            ' only shown in a message box, execution still reaches the button check below.
            If ConexaoBanco.State = ConnectionState.Open Then ConexaoBanco.Close()
        End Try

        ' The print button is enabled only when the grid has rows. AllowUserToAddRows is False, so
        ' the new-row placeholder does not count. If the query failed, the grid keeps its previous
        ' binding and the count reflects those rows.
        btnImprimirSubsExterna.Enabled = False
        If DataGridView1.RowCount > 0 Then
            btnImprimirSubsExterna.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' PROSOFT with model ECF removes all grid columns. TOTALCONTROL checks mnuStatus4 and unchecks
    ''' the not-validated filter. Any other combination changes nothing.
    ''' </summary>
    Private Sub cmbSistema_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSistema.SelectedIndexChanged


        If cmbSistema.Text = "PROSOFT" And (cmbModelo.Text = "ECF") Then
            Me.DataGridView1.Columns.Clear()
        ElseIf cmbSistema.Text = "TOTALCONTROL" Then
            mnuStatus4.Checked = True
            optFiltroNFENaoValidadas.Checked = False
        End If


    End Sub

    ''' <summary>
    ''' Prints the current grid contents under the fixed title "14 - Itens com ICMS ST e D.A. Não
    ''' Calculados na Validação". The rows come from the last Divergencias run.
    ''' </summary>
    Private Sub btnImprimirSubsExterna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirSubsExterna.Click

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Nenhuma linha encontrada na pesquisa.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' resp is True on No, which cancels printing.
        Dim resp As Boolean = MsgBox("Deseja imprimir o relatório de Substituição Externa?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No

        If resp Then
            Exit Sub
        End If

        Try
            Funcoes.RelatorioValoresICMSST_DocumentosDeArrecadacao(Me.DataGridView1, Me.txtDe.Text.Trim, Me.txtAte.Text.Trim, Me.Identificacao, Me.CaixaEntradaNome, "14 - Itens com ICMS ST e D.A. Não Calculados na Validação", "")

        Catch ex As Exception
            ' Any failure inside report generation is shown only as its raw message.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the GNRE report dialog configured for this form's Identificacao. The UF, name and
    ''' IndAtiv come from the CaixaEntrada record, and the form returns silently if SelectRegistro
    ''' fails.
    ''' </summary>
    Private Sub btnRelGnre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelGnre.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        Dim TORROREXMonitorRelGnre As New RFDMonitorRelGnre

        ' The dialog title gets " - (Identificacao)" appended so the user can see which record it
        ' belongs to.
        TORROREXMonitorRelGnre.Text = TORROREXMonitorRelGnre.Text & " - (" & Me.Identificacao & ")"
        TORROREXMonitorRelGnre.CaixaEntrada = Me.Identificacao
        TORROREXMonitorRelGnre.MySettingsConnectionStringCENTRALIZADOR = My.Settings.ConnectionStringDB

        ' CaixaEntrada is built with both connection strings, and its DB connection is then set to
        ' ConnectionStringDB before the lookup.
        Dim ocx As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        ocx.DB.ConnectionString = My.Settings.ConnectionStringDB
        ocx.Identificacao = TORROREXMonitorRelGnre.CaixaEntrada
        If Not ocx.SelectRegistro Then
            Exit Sub
        End If

        TORROREXMonitorRelGnre.UF = ocx.UF
        TORROREXMonitorRelGnre.NomeCaixaEntrada = ocx.Nome
        TORROREXMonitorRelGnre.IndAtiv = ocx.IndAtiv
        TORROREXMonitorRelGnre.NomeDatabaseSPED = NomeDatabaseSPED

        ' The wait cursor is set and DoEvents lets it repaint before the modal dialog opens. It is
        ' restored only after the dialog closes.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        TORROREXMonitorRelGnre.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Title is the button text plus " (Entrada)". The query receives the year and month of txtAte,
    ''' the text of both dates and CaixaEntradaUF.
    ''' </summary>
    Private Sub btnInterestaduaisUso3_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInterestaduaisUso3_4.Click

        Dim nome As String = sender.Text & " (Entrada)"
        Dim resultok As Boolean = MsgBox("Deseja Imprimir o relatório " & nome & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No
        If resultok Then Exit Sub

        Dim ConexaoBD As New OleDbConnection
        Dim mCommand As New OleDbCommand
        Try
            If ConexaoBD.State = ConnectionState.Open Then ConexaoBD.Close()
            ConexaoBD.ConnectionString = ConnectionStringSPED
            mCommand.Connection = ConexaoBD
            If ConexaoBD.State = ConnectionState.Closed Then ConexaoBD.Open()
            Dim mAno As String, mMes As String
            ' Month and year are zero-padded, so month 3 gives "03" and the year always has four
            ' digits.
            mMes = Format(txtAte.Value.Month, "00")
            mAno = Format(txtAte.Value.Year, "0000")

            mCommand.CommandText = Funcoes.PopulaGridInterestaduaisUso3_4(Me.Identificacao, mAno, mMes, txtDe.Text.Trim, txtAte.Text.Trim, Nothing, "", CaixaEntradaUF, Nothing, "N")

            mCommand.CommandTimeout = 0
            Dim oDataSet As New DataSet
            Dim oDataAdapter As New OleDbDataAdapter
            oDataAdapter.SelectCommand = mCommand
            oDataAdapter.Fill(oDataSet, "Tabela")
            Me.DataGridView1.DataSource = oDataSet
            Me.DataGridView1.DataMember = "Tabela"
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Sub inside Catch still runs Finally, so the connection is closed, but no report
            ' is printed after a failed query.
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If ConexaoBD.State = ConnectionState.Open Then ConexaoBD.Close()
        End Try

        ' The period is widened to whole months. Start is day 1 of txtDe's month, and end is day 1
        ' of txtAte's month plus one month minus one day. For February in a leap year this gives 1
        ' Feb to 1 Mar to 29 Feb. The string is built day first and parsed by CDate.
        Dim DataInic As Date = CDate("01/" & Format(txtDe.Value.Month, "00") & "/" & Format(txtDe.Value.Year, "0000"))
        Dim DataAte As Date = CDate("01/" & Format(txtAte.Value.Month, "00") & "/" & Format(txtAte.Value.Year, "0000"))
        DataAte = DataAte.AddMonths(1)
        DataAte = DataAte.AddDays(-1)

        Funcoes.RelatorioInterestaduaisUso3_4(Me.DataGridView1, DataInic, DataAte, Me.Identificacao, Me.CaixaEntradaNome, nome, "")

        ' DataSource must be set to Nothing before Rows.Clear, because a bound DataGridView
        ' rejects clearing its rows.
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.Rows.Clear()
        Me.DataGridView1.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Same flow as the interstate report, but with the own-ICMS analysis query and report. Note
    ''' that the argument order of PopulaGridAnaliseICMSProprio differs from
    ''' PopulaGridInterestaduaisUso3_4.
    ''' </summary>
    Private Sub btnAnaliseICMSProprio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnaliseICMSProprio.Click

        Dim nome As String = sender.Text & " (Entrada)"
        Dim resultok As Boolean = MsgBox("Deseja Imprimir o relatório " & nome & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No
        If resultok Then Exit Sub

        Dim ConexaoBD As New OleDbConnection
        Dim mCommand As New OleDbCommand
        Try
            If ConexaoBD.State = ConnectionState.Open Then ConexaoBD.Close()
            ConexaoBD.ConnectionString = ConnectionStringSPED
            mCommand.Connection = ConexaoBD
            If ConexaoBD.State = ConnectionState.Closed Then ConexaoBD.Open()
            Dim mAno As String, mMes As String
            mMes = Format(txtAte.Value.Month, "00")
            mAno = Format(txtAte.Value.Year, "0000")

            mCommand.CommandText = Funcoes.PopulaGridAnaliseICMSProprio(Me.Identificacao, mAno, mMes, txtDe.Text.Trim(), txtAte.Text.Trim(), Nothing, CaixaEntradaUF, Nothing, "", "")

            mCommand.CommandTimeout = 0
            Dim oDataSet1 As New DataSet
            Dim oDataAdapter1 As New OleDbDataAdapter
            oDataAdapter1.SelectCommand = mCommand
            oDataAdapter1.Fill(oDataSet1, "Tabela")
            Me.DataGridView1.DataSource = oDataSet1
            Me.DataGridView1.DataMember = "Tabela"
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If ConexaoBD.State = ConnectionState.Open Then ConexaoBD.Close()
        End Try

        Dim DataInic As Date = CDate("01/" & Format(txtDe.Value.Month, "00") & "/" & Format(txtDe.Value.Year, "0000"))
        Dim DataAte As Date = CDate("01/" & Format(txtAte.Value.Month, "00") & "/" & Format(txtAte.Value.Year, "0000"))
        DataAte = DataAte.AddMonths(1)
        DataAte = DataAte.AddDays(-1)

        Funcoes.RelatorioAnaliseICMSProprio(Me.DataGridView1, DataInic, DataAte, Me.Identificacao, Me.CaixaEntradaNome, nome, "")

        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.Rows.Clear()
        Me.DataGridView1.Columns.Clear()
    End Sub


    ''' <summary>
    ''' Clears only the five text filters. The dates, combos and option buttons are kept.
    ''' </summary>
    Private Sub btnLimparFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimparFiltros.Click
        Me.txtFiltroCNPJCPFEmitente.Text = ""
        Me.txtFiltroNumeroNFE.Text = ""
        Me.txtFiltroRazaoSocialEmitente.Text = ""
        Me.txtFiltroFinalPrestacaoCidade.Text = ""
        Me.txtFiltroCFOP.Text = ""
    End Sub


    ''' <summary>
    ''' Title includes the movement-type combo text. Only its first character, from Mid(...,1,1), is
    ''' passed to the query, and the dates are passed as Date values rather than text.
    ''' </summary>
    Private Sub btnDevolucaoChaveReferenciada_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDevolucaoChaveReferenciada.Click

        Dim nome As String = sender.Text & " (" & Me.cmbTipoMovimento.Text & ")"
        Dim resultok As Boolean = MsgBox("Deseja Imprimir o relatório " & nome & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No
        If resultok Then Exit Sub

        Dim ConexaoBD As New OleDbConnection
        Dim mCommand As New OleDbCommand
        Try
            If ConexaoBD.State = ConnectionState.Open Then ConexaoBD.Close()
            ConexaoBD.ConnectionString = ConnectionStringSPED
            mCommand.Connection = ConexaoBD
            If ConexaoBD.State = ConnectionState.Closed Then ConexaoBD.Open()

            mCommand.CommandText = Funcoes.PopulaGridDevolucaoNFEReferenciada(Me.Identificacao, Mid(Me.cmbTipoMovimento.Text, 1, 1), txtDe.Value, txtAte.Value)

            mCommand.CommandTimeout = 0
            Dim oDataSet1 As New DataSet
            Dim oDataAdapter1 As New OleDbDataAdapter
            oDataAdapter1.SelectCommand = mCommand
            oDataAdapter1.Fill(oDataSet1, "Tabela")

            ' Here the grid is reset before rebinding instead of after printing, so the results
            ' stay visible once the report is produced.
            Me.DataGridView1.DataSource = Nothing
            Me.DataGridView1.Rows.Clear()
            Me.DataGridView1.Columns.Clear()
            Me.DataGridView1.DataSource = oDataSet1
            Me.DataGridView1.DataMember = "Tabela"

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If ConexaoBD.State = ConnectionState.Open Then ConexaoBD.Close()
        End Try

        Dim DataInic As Date = CDate("01/" & Format(txtDe.Value.Month, "00") & "/" & Format(txtDe.Value.Year, "0000"))
        Dim DataAte As Date = CDate("01/" & Format(txtAte.Value.Month, "00") & "/" & Format(txtAte.Value.Year, "0000"))
        DataAte = DataAte.AddMonths(1)
        DataAte = DataAte.AddDays(-1)

        Funcoes.RelatorioDevolucaoNFEReferenciada(Me.DataGridView1, DataInic, DataAte, Me.Identificacao, Me.CaixaEntradaNome, nome)


    End Sub

    ''' <summary>
    ''' Builds the auxiliary SAT billing report. The Arquivos object first recalculates the period
    ''' and reports sequence breaks in mQuebra, which is then passed on to PopulaGridMapaSAT.
    ''' </summary>
    Private Sub btnRelAuxFaturamentoSAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelAuxFaturamentoSAT.Click


        Dim resultok As Boolean = MsgBox("Deseja Gerar o Relatório Auxiliar de Faturamento SAT ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No
        If resultok Then Exit Sub

        Try
            Dim ocx As New Arquivos
            Dim mQuebra As String = ""

            ocx.Identificacao = Me.Identificacao
            ocx.DataMovimento = Me.txtDe.Text
            ocx.DataMovimentoAte = Me.txtAte.Text

            Dim mRecalcularSAT As Boolean = False

            ' mQuebra starts empty; any text left in it after this call means sequence breaks were
            ' found in the period.
            mRecalcularSAT = ocx.RecalcularSATFaturamento(mQuebra)

            ' When breaks exist and the user declines to continue, the break list plus an
            ' explanation is shown in frmMsg and nothing is generated. Answering Yes proceeds with
            ' the breaks passed to the report.
            If mQuebra <> "" Then
                If MsgBox("Existem Quebra de Sequencial Nesse Período, Deseja Imprimir Mesmo Assim?", MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                    Dim frm As New TORROREXFuncoes.frmMsg
                    frm.TituloTela = "QUEBRAS DE SEQUENCIAL ENCONTRADAS"
                    mQuebra = mQuebra & "O cálculo nessas datas não pode ser executado. Escolha um período sem quebras de sequencial."
                    frm.Texto = mQuebra
                    frm.ShowDialog()
                    Exit Sub
                End If

            End If

            ' The wait cursor is restored below on success and in Catch on failure.
            Me.Cursor = Cursors.WaitCursor

            Dim RelMapa As New ArquivoSAT

            ' Receives the grid along with the entry's address, IE and name, and the break text.
            RelMapa.PopulaGridMapaSAT(Me.DataGridView1, Me.Identificacao, Me.txtDe.Text, Me.txtAte.Text, _
                                        Me.CaixaEntradaEndereco, Me.CaixaEntradaIE, Me.CaixaEntradaNome, mQuebra)

            Me.Cursor = Cursors.Default

            ' Columns are removed once PopulaGridMapaSAT returns, leaving the grid empty.
            Me.DataGridView1.Columns.Clear()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try

    End Sub


    ''' <summary>
    ''' Formats the grid for the SAT map. Both branches set the same auto-size mode. Programmatic
    ''' sort mode means header clicks do not sort automatically, and row headers are hidden, unlike
    ''' in Divergencias.
    ''' </summary>
    Private Sub FormataGridSatMapa()

        Dim i As Integer
        For i = 0 To DataGridView1.ColumnCount - 1
            If i <> DataGridView1.ColumnCount - 1 Then
                Me.DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                Me.DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
            Me.DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.Programmatic
        Next
        Me.DataGridView1.ScrollBars = ScrollBars.Both
        Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = True
        Me.DataGridView1.AllowUserToResizeRows = False
        Dim estiloLinhas1 As New DataGridViewCellStyle
        estiloLinhas1.BackColor = Color.FromArgb(216, 228, 248)
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = estiloLinhas1
        Me.DataGridView1.MultiSelect = True
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Keeps the three filter options consistent. Checking TudoCertoSPED forces Validadas on and
    ''' NaoValidadas off. Clicking either of the other two unchecks TudoCertoSPED. Clicking
    ''' TudoCertoSPED while it ends up unchecked leaves the others unchanged.
    ''' </summary>
    Private Sub optFiltroNFETudoCertoSPED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFiltroNFEValidadas.Click, optFiltroNFENaoValidadas.Click, optFiltroNFETudoCertoSPED.Click

        If sender.name = "optFiltroNFETudoCertoSPED" Then
            If optFiltroNFETudoCertoSPED.Checked Then
                optFiltroNFEValidadas.Checked = True
                optFiltroNFENaoValidadas.Checked = False
            End If
        Else
            optFiltroNFETudoCertoSPED.Checked = False
        End If

    End Sub

End Class
