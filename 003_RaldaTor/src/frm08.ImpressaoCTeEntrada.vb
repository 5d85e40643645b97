' Builds Crystal Reports for the CT-e entries shown on the form and runs two database reads. One
' click handler, shared by two buttons, copies the rows now in DataGridView1 into an in-memory
' RelNFe table. It picks the full or simple report by the sender's name, fills the report's
' formula fields from the period, status menus and checkbox, and opens it in a modal viewer. A
' second routine builds a query over TORROREXNota1 and RFDNFE with OLE DB positional parameters
' and fills a DataSet passed in by the caller. The third handler loads the CaixaEntrada record,
' runs PrRFDNFCMapa for the txtDe–txtAte period and passes the result to MapaResumoNFC.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient


Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both print buttons share this handler; the sender's Name chooses the layout further down.
    ''' The report shows only the rows already in DataGridView1 and does not query the database
    ''' again.
    ''' </summary>
    Private Sub btnImprimirCTe_Entr_Val_Simpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirCTe_Entr_Val_Simpl.Click, btnImprimirCTe_Entr_Val_Compl.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros Relacionados para a Impressão", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The general extraction mode is rejected before the user is asked anything, so no empty
        ' or mixed report is ever built.
        If mnuExtracaoGeral.Checked = True Then
            MsgBox("Impressão Não é Valida Para a Opção 'Extração Geral'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim msg2 As String
        msg2 = "Deseja imprimir a relação das CTe(s) de Entrada validadas?"
        If MsgBox(msg2, vbYesNo + vbQuestion, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim rowRelNFe As TorreNo.Relatorio.RelNFeRow
        Dim tabelaDados As TorreNo.Relatorio.RelNFeDataTable
        tabelaDados = New TorreNo.Relatorio.RelNFeDataTable()
        tabelaDados.Namespace = "RelNFe"

        ' The rows are built before the Try. A conversion error in this loop, such as CDate or
        ' CDec failing on a cell, is not caught by the Catch below.
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            rowRelNFe = tabelaDados.NewRow()
            rowRelNFe.Serie = DataGridView1.Rows(i).Cells("Serie").Value.ToString
            rowRelNFe.Numero = DataGridView1.Rows(i).Cells("Numero").Value.ToString
            ' DataEmissao is filled from the DataHoraRecibo column and formatted with seconds.
            ' CDate must be able to parse the cell text.
            rowRelNFe.DataEmissao = Format(CDate(DataGridView1.Rows(i).Cells("DataHoraRecibo").Value.ToString), "dd/MM/yyyy HH:mm:ss")

            ' The IsDate check skips blank or non-date cells, which leaves DataHoraEnvio unset for
            ' those rows.
            If IsDate(DataGridView1.Rows(i).Cells("DataHoraConsultaEventoRobo").Value.ToString) Then
                rowRelNFe.DataHoraEnvio = Format(CDate(DataGridView1.Rows(i).Cells("DataHoraConsultaEventoRobo").Value.ToString), "dd/MM/yyyy HH:mm:ss")
            End If

            rowRelNFe.CnpjCpf = DataGridView1.Rows(i).Cells("CNPJCPFDestinatario").Value.ToString
            ' Mid(..., 1, 25) keeps at most the first 25 characters, and shorter names pass
            ' through unchanged. "Transportes Exemplo Limitada" becomes "TRANSPORTES EXEMPLO
            ' LIMIT".
            rowRelNFe.RazaoSocial = Mid(DataGridView1.Rows(i).Cells("RazaoSocialDestinatario").Value.ToString, 1, 25).ToUpper
            rowRelNFe.ValorTotal = CDec(DataGridView1.Rows(i).Cells("ValorReceber").Value.ToString)
            rowRelNFe.NumeroNFe = DataGridView1.Rows(i).Cells("NumeroCTE").Value.ToString
            rowRelNFe.ChaveAcessoNFe = DataGridView1.Rows(i).Cells("ChaveAcessoCTE").Value.ToString
            rowRelNFe.SeqRecepcao = DataGridView1.Rows(i).Cells("SeqRecepcao").Value.ToString
            ' Only the first three letters are kept, in upper case. "Produção" becomes "PRO" and
            ' "Homologação" becomes "HOM".
            rowRelNFe.AmbienteSubmetido = Mid(DataGridView1.Rows(i).Cells("AmbienteSubmetido").Value.ToString, 1, 3).ToUpper
            rowRelNFe.UF = DataGridView1.Rows(i).Cells("FinalPrestacaoUF").Value.ToString
            rowRelNFe.CodigoResposta = DataGridView1.Rows(i).Cells("CodigoResposta").Value.ToString
            rowRelNFe.MensagemResposta = DataGridView1.Rows(i).Cells("MensagemResposta").Value.ToString.ToLower
            rowRelNFe.DataHoraRecibo = DataGridView1.Rows(i).Cells("DataHoraRecibo").Value.ToString
            rowRelNFe.ProtocoloSefaz = DataGridView1.Rows(i).Cells("ProtocoloSefaz").Value.ToString
            rowRelNFe.CNPJCPFEmitente = DataGridView1.Rows(i).Cells("CNPJCPFEmitente").Value.ToString
            rowRelNFe.RazaoSocialEmitente = Mid(DataGridView1.Rows(i).Cells("RazaoSocialEmitente").Value.ToString, 1, 25).ToUpper
            rowRelNFe.StatusConsultaNFe = DataGridView1.Rows(i).Cells("StatusConsultaNFe").Value.ToString
            ' When the grid has a CodigoResposta column, the response code and message are copied
            ' a second time into the event fields.
            If DataGridView1.Columns.Contains("CodigoResposta") Then
                rowRelNFe.CodigoDoEvento = DataGridView1.Rows(i).Cells("CodigoResposta").Value.ToString
                rowRelNFe.DescricaoEvento = DataGridView1.Rows(i).Cells("MensagemResposta").Value.ToString
            End If
            ' A blank apuração date leaves DataHoraConsultaNFe unset. When it is filled, the date
            ' is shown without time.
            If DataGridView1.Rows(i).Cells("DataEntradaSaidaApuracao").Value.ToString.Trim.Length <> 0 Then
                rowRelNFe.DataHoraConsultaNFe = Format(DataGridView1.Rows(i).Cells("DataEntradaSaidaApuracao").Value, "dd/MM/yyyy")
            End If
            rowRelNFe.ModeloDocumento = DataGridView1.Rows(i).Cells("ModeloCT").Value.ToString

            tabelaDados.Rows.Add(rowRelNFe)
        Next

        Try
            Dim ds As DataSet = New DataSet

            ds.Tables.Add(tabelaDados)

            Dim report As ReportClass = New ReportClass

            Dim rpt As rptNFe_Entr_Val = New rptNFe_Entr_Val
            Dim rptSimpl As rptNFe_Entr_Val_Simpl = New rptNFe_Entr_Val_Simpl
            Dim TituloDoRelatorio As String = "6 - Relação das CTEs de Entrada Validadas (Completa)"
            ' The full layout keeps the default title, with its "6 - " prefix. The simple layout
            ' replaces the title with one that has no number.
            If (sender.name = "btnImprimirCTe_Entr_Val_Compl") Then
                report = rpt
            ElseIf (sender.name = "btnImprimirCTe_Entr_Val_Simpl") Then
                report = rptSimpl
                TituloDoRelatorio = "Relação das CTEs de Entrada Validadas (Simples)"
            End If

            report.SetDataSource(ds)

            Dim textoStatus As String = ""
            ' The status caption joins the names of the checked status menus with " / ". For
            ' example, mnuStatus4 and mnuStatus7 checked give "Processadas / Canceladas".
            If mnuStatus4.Checked = True Then
                textoStatus = "Processadas"
            End If

            If mnuStatusW.Checked = True Then
                If textoStatus.Trim.Length <> 0 Then
                    textoStatus = textoStatus & " / "
                End If
                textoStatus = textoStatus & "Imp Portal Sefaz"
            End If

            ' Either mnuStatus7 or mnuStatusE adds "Canceladas", and it is added only once when
            ' both are checked.
            If mnuStatus7.Checked = True Or mnuStatusE.Checked = True Then
                If textoStatus.Trim.Length <> 0 Then
                    textoStatus = textoStatus & " / "
                End If
                textoStatus = textoStatus & "Canceladas"
            End If

            ' Crystal formula text must be a quoted string literal, so each value is wrapped in
            ' single quotes.
            report.DataDefinition.FormulaFields("Title").Text = "'" & TituloDoRelatorio & "'"
            ' Apostrophes in the mailbox name are doubled so they stay inside the literal. D'Ávila
            ' becomes 'D''Ávila'.
            report.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & Me.Identificacao & " ) - " & Replace(CaixaEntradaNome, "'", "''") & "'"
            report.DataDefinition.FormulaFields("Filtro").Text = "'Entrada Assumida Apuração: " & txtDe.Text & " até " & txtAte.Text & " - (" & textoStatus & ")'"
            ' Filtro2 shows the validation dates in both cases. Only the wording changes,
            ' depending on whether the validation-date filter checkbox is checked.
            If Me.chkAplicarFiltroDataValidados.Checked = True Then
                report.DataDefinition.FormulaFields("Filtro2").Text = "'Validadas Entre " & txtFiltroDeDataValidacao.Text & " até " & txtFiltroAteDataValidacao.Text & "'"
            Else
                report.DataDefinition.FormulaFields("Filtro2").Text = "'(Sem Período Específico de Validação) - " & txtFiltroDeDataValidacao.Text & " até " & txtFiltroAteDataValidacao.Text & "'"
            End If

            Dim rptViewer As New TorreNo.rptViewer
            rptViewer.rptDocument = report
            ' ShowDialog is modal, so the handler waits here until the viewer is closed.
            rptViewer.ShowDialog()

        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    ''' <summary>
    ''' Fills the caller's DataSet with a table named "Tabela". The date range comes from txtDe and
    ''' txtAte, and CaixaEntrada is bound twice as a positional parameter. On an existing "Tabela",
    ''' Fill adds rows to that table.
    ''' </summary>
    Private Sub MontaSelect_Incluir_Todos_Mod_Rel_NFe_Validadas(ByRef ds As DataSet, Ano As String, Mes As String, CaixaEntrada As String)

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim Select_1 As String = ""

        Try
            cmd.Connection = conn
            conn.ConnectionString = My.Settings.ConnectionStringDB

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            Select_1 = " SELECT "
            Select_1 = Select_1 & " isnull(n.Serie,e.Serie) Serie,"
            ' Rows with no model stored default to model '55'.
            Select_1 = Select_1 & " isnull(n.modeloDocumento,'55') ModeloDocumento,"
            Select_1 = Select_1 & " isnull(n.numero,e.Numero) Numero,"
            Select_1 = Select_1 & " isnull(n.DataEmissao,e.DataEmissao) DataEmissao,"
            Select_1 = Select_1 & " isnull(n.CnpjCpf,e.CnpjCpf) CnpjCpf,"
            Select_1 = Select_1 & " isnull(n.RazaoSocial,e.RazaoSocial) RazaoSocial,"
            Select_1 = Select_1 & " Isnull(n.ValorTotal, e.ValorTotal) ValorTotal,"
            Select_1 = Select_1 & " Isnull(n.NumeroNFE, e.NumeroNFE) NumeroNFE,"
            Select_1 = Select_1 & " Isnull(n.ChaveAcessoNFE, e.ChaveAcessoNFE) ChaveAcessoNFE,"
            Select_1 = Select_1 & " e.SeqRecepcao,"
            ' Any model other than '55' is labelled Produção. For model '55', only
            ' AmbienteSubmetido 1 or 3 counts as Produção, and everything else, including a
            ' missing RFDNFE row, is Homologação.
            Select_1 = Select_1 & " AmbienteSubmetido = CASE WHEN ModeloDocumento <> '55' THEN 'Produção'"
            Select_1 = Select_1 & " WHEN e.AmbienteSubmetido IN ('1','3') THEN 'Produção' ELSE 'Homologação' END,"
            ' Takes the latest send time among the events that match both the note and the RFDNFE
            ' row. When no RFDNFE row is joined, the comparisons fail and the value is NULL.
            Select_1 = Select_1 & " DataHoraEnvio=(SELECT MAX(v.DataHoraEnvio) FROM RFDNFEEVE v WHERE v.CaixaEntrada=n.CaixaEntrada and v.ChaveAcessoNFE=n.ChaveAcessoNFE and v.CaixaEntrada=e.CaixaEntrada and v.ChaveAcessoNFE=e.ChaveAcessoNFE),"
            Select_1 = Select_1 & " isnull(n.UF,'') UF,"

            Select_1 = Select_1 & " isnull(n.Faturas,'') Faturas,"

            ' The e-mail lookup holds the first ? in the statement, so it takes the first
            ' parameter added below.
            Select_1 = Select_1 & " Email = ISNULL((SELECT Email FROM TORROREXDestinatarios (NOLOCK) "
            Select_1 += " WHERE CaixaEntrada = ? AND CnpjCpf = n.CnpjCpf),''),"

            Select_1 = Select_1 & " isnull(e.CodigoResposta,'') CodigoResposta,"
            Select_1 = Select_1 & " isnull(e.MensagemResposta,'') MensagemResposta,"
            Select_1 = Select_1 & " isnull(e.ReciboSefaz,'') ReciboSefaz,"
            Select_1 = Select_1 & " isnull(e.DataHoraRecibo,'') DataHoraRecibo,"
            Select_1 = Select_1 & " isnull(e.ProtocoloSefaz,'') ProtocoloSefaz,"
            Select_1 = Select_1 & " isnull(n.CNPJCPFEmitente,'') CNPJCPFEmitente,"
            Select_1 = Select_1 & " isnull(e.RazaoSocialEmitente,'') RazaoSocialEmitente,"
            Select_1 = Select_1 & " isnull(e.CodMsgSefaz,'') CodMsgSefaz,"
            Select_1 = Select_1 & " isnull(e.MsgSefaz,'') MsgSefaz,"
            Select_1 = Select_1 & " StatusConsultaNFe = ISNULL(e.StatusConsultaNFe,'N'),"
            Select_1 = Select_1 & " isnull(e.DataHoraGravacao,'') DataHoraGravacao,"
            Select_1 = Select_1 & " isnull(e.DataHoraConsultaNFe,'') DataHoraConsultaNFe,"
            Select_1 = Select_1 & " n.DataEntradaSaidaApuracao,"
            Select_1 = Select_1 & " n.DataHoraImpSPED,"
            Select_1 = Select_1 & " n.TudoCertoParaSPED,"
            Select_1 = Select_1 & " n.UsuarioImpSPED,"
            ' Counts the events for the joined RFDNFE row. When there are no matches, COUNT(*)
            ' gives 0.
            Select_1 = Select_1 & " QtdeEventos               = (SELECT COUNT(*) FROM RFDNFEEVE v (NOLOCK) WHERE v.CaixaEntrada=e.CaixaEntrada AND v.ChaveAcessoNFE=e.ChaveAcessoNFE),"
            Select_1 = Select_1 & " LogObs = ISNULL(e.LogObs,'') "

            Select_1 = Select_1 & " FROM TORROREXNota1 n (NOLOCK)"
            ' The LEFT JOIN keeps every TORROREXNota1 row. A blank or NULL access key counts as
            ' equal on both sides.
            Select_1 = Select_1 & " left join RFDNFE e (NOLOCK) on (e.CaixaEntrada = n.CaixaEntrada"
            Select_1 = Select_1 & " AND e.Serie = n.Serie "
            Select_1 = Select_1 & " AND e.Numero = n.Numero "
            Select_1 = Select_1 & " AND e.CNPJCPFEmitente     = n.CNPJCPFEmitente"
            Select_1 = Select_1 & " AND e.NumeroNFE           = n.NumeroNFE "
            Select_1 = Select_1 & " AND  isnull(e.ChaveAcessoNFE,'') = isnull(n.ChaveAcessoNFE,''))"
            Select_1 = Select_1 & " left Join Participante p (NOLOCK) on (n.CNPJCPFEmitente =  p.cnpjcpf)"

            ' The second ? filters on the mailbox and takes the second parameter added below.
            Select_1 = Select_1 & " WHERE  n.CaixaEntrada = ?"
            Select_1 = Select_1 & " AND n.TipoEntrada = 'X'"

            ' The period is inclusive at both ends. It uses DataEntradaSaida, or DataEmissao when
            ' that is NULL, and the dates are placed in the text as literals from Funcoes.SQLDate.
            Select_1 = Select_1 & " and Isnull(n.DataEntradaSaida,n.DataEmissao) >= " & Funcoes.SQLDate(CStr(txtDe.Value), "S", "date")
            Select_1 = Select_1 & " and Isnull(n.DataEntradaSaida,n.DataEmissao) <= " & Funcoes.SQLDate(CStr(txtAte.Value), "S", "date")
            ' Keeps only notes whose joined access key is NULL or blank. This includes notes that
            ' have no RFDNFE row at all.
            Select_1 = Select_1 & " AND isnull(e.ChaveAcessoNFE,'') = '' "

            ' SQL Server sorts NULLs first in ascending order, so rows with no joined RFDNFE row
            ' come first.
            Select_1 = Select_1 & " ORDER BY e.numeroNFE"

            cmd.CommandText = Select_1
            ' The OLE DB provider binds parameters by position and ignores their names, so these
            ' two must stay in the same order as the ? markers. A Nothing mailbox is sent as an
            ' empty string.
            cmd.Parameters.AddWithValue("@CaixaEntradaEmail", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))

            Dim dt As New DataSet
            Dim da As New OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

        Catch ex As Exception

            ' The error is shown but not rethrown, so the caller gets ds without the new rows.
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            ' The connection is closed whether the fill worked or failed.
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation, loads the mailbox record, runs the NFC-e summary procedure for the
    ''' period, hands the result to MapaResumoNFC and then clears the grid columns.
    ''' </summary>
    Private Sub btnRelAuxFaturamentoNFCe_Click(sender As Object, e As EventArgs) Handles btnRelAuxFaturamentoNFCe.Click

        If MsgBox("Deseja Gerar o Relatório Auxiliar de Faturamento NFC-e ?", vbYesNo + vbQuestion, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim conn As New OleDbConnection
        Try
            Dim _CaixaEntrada As New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
            _CaixaEntrada.DB.ConnectionString = My.Settings.ConnectionStringDB
            _CaixaEntrada.Identificacao = Me.Identificacao
            ' If the mailbox record cannot be loaded, the handler exits quietly. This happens
            ' before the wait cursor is set or the connection is opened.
            If Not _CaixaEntrada.SelectRegistro() Then
                Exit Sub
            End If

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim cmd As New OleDbCommand
            Dim da As New OleDbDataAdapter
            Dim sql As String = ""
            Dim somacampos As String = ""
            Dim ds As DataSet
            Dim ano As String
            Dim mes As String

            ' Year and month of txtDe: the start of the period and the month of the summary.
            ano = Format(txtDe.Value.Year, "0000")
            mes = Format(txtDe.Value.Month, "00")

            conn.ConnectionString = My.Settings.ConnectionStringDB
            cmd.Connection = conn

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            sql = "exec  PrRFDNFCMapa "
            sql = sql & " @Funcao = 'C',"
            sql = sql & " @CaixaEntrada = ?,"
            ' Val reads the leading digits of the text, which drops zero padding. Year 2024, mes
            ' "03" and a text starting "05/" give "2024-3-5" before Funcoes.aspas.
            sql = sql & " @DataInicial = " & Funcoes.aspas(Val(ano) & "-" & Val(mes) & "-" & Val(txtDe.Text.Trim)) & ","
            ' The end of the period takes txtAte's own year and month.
            sql = sql & " @DataFinal = " & Funcoes.aspas(txtAte.Value.Year & "-" & txtAte.Value.Month & "-" & Val(txtAte.Text.Trim)) & ","
            ' The two ? markers take @CaixaEntrada and then @UsuarioLogin, in the order they are
            ' added below.
            sql = sql & " @UsuarioLogin = ?"

            ' A timeout of 0 means no time limit, so a long-running procedure is not cut off.
            cmd.CommandTimeout = 0
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(Identificacao, ""))
            cmd.Parameters.AddWithValue("@UsuarioLogin", If(My.Settings.UsuarioLogin, ""))

            ds = New DataSet()
            da.SelectCommand = cmd
            da.Fill(ds)

            ' The summary gets the year and month of txtDe, together with the mailbox name, IE,
            ' address and the special ICMS regime from the loaded record.
            MapaResumoNFC(ds, ano, mes, Me.Identificacao, _CaixaEntrada.Nome, CaixaEntradaIE, CaixaEntradaEndereco, CStr(_CaixaEntrada.RegimeEspecialICMS2))

            If conn.State = ConnectionState.Open Then conn.Close()

            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' The grid columns are cleared after the summary, so the grid shows nothing until it
            ' is loaded again.
            DataGridView1.Columns.Clear()

        Catch ex As Exception

            ' On error the connection is closed and the cursor restored, matching the success path
            ' above.
            If conn.State = ConnectionState.Open Then conn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try

    End Sub

End Class
