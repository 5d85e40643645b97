' Provides the grid actions of the CT-e form: opening the validation dialog for a typed access
' key, asking SEFAZ for events on the selected CT-e rows, filtering the grid by number or by
' emitter name, and moving selected records into or out of status 'X'. The handlers share
' form-level state such as Identificacao, the filter fields NumeroEspecifico and
' FiltroRazaoSocial, and DataGridView1's current selection. Each filter is set, btnRefresh_Click
' is called, and the filter is cleared again, so it affects only that one refresh. The validation,
' event-search and status handlers refuse to run when EstaServidorHistorico is "S".
Imports System.Xml
Imports System.Drawing.Printing

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Microsoft.VisualBasic.FileIO
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Schema
Imports System.Data.Odbc
Imports TORROREXFuncoes


Partial Public Class frmCTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows the validation dialog for the key typed in txtChaveAcessoCTE. Settings and
    ''' form fields are copied in first, then the mailbox record is loaded through CaixaEntrada and
    ''' its attributes are copied in, and only then is the dialog shown modally.
    ''' </summary>
    Private Sub btnValidarCTE_Click(sender As System.Object, e As System.EventArgs) Handles btnValidarCTE.Click

        Dim Objeto As TORROREXFuncoes.CaixaEntrada

        ' The historical database connection blocks this action before any object is created.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The dialog is created before the permission and mailbox checks, so each early exit after
        ' this point disposes it explicitly.
        Dim FormRFDMonitorValidacaoNova As New frmRFDMonitorValidacaoNova
        FormRFDMonitorValidacaoNova.ConnectionStringDBCentralizador = My.Settings.ConnectionStringDB
        FormRFDMonitorValidacaoNova.ConnectionStringDB2 = My.Settings.ConnectionStringDB2
        FormRFDMonitorValidacaoNova.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico
        FormRFDMonitorValidacaoNova.OrigemChamada = "Valida-CTE"
        FormRFDMonitorValidacaoNova.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        FormRFDMonitorValidacaoNova.Identificacao = Identificacao
        FormRFDMonitorValidacaoNova.VinculaManifestacaoValidacao = False
        FormRFDMonitorValidacaoNova.GCD = GCD
        FormRFDMonitorValidacaoNova.TSPED = TSPED
        FormRFDMonitorValidacaoNova.INV = INV
        FormRFDMonitorValidacaoNova.WSProducaoPRD = WSProducaoPRD
        ' SPK and Manifestacao are empty, and VinculaManifestacaoValidacao is False, so the dialog
        ' runs unlinked to any manifestation.
        FormRFDMonitorValidacaoNova.SPK = ""
        FormRFDMonitorValidacaoNova.Manifestacao = ""
        FormRFDMonitorValidacaoNova.MySettingsTicketCompetenciaFechada = My.Settings.TicketCompetenciaFechada
        FormRFDMonitorValidacaoNova.MySettingsValidaNCM = My.Settings.ValidaNCM
        ' The key typed on this form is handed over through this property, while ModoSilencioso
        ' stays False so the dialog is shown interactively.
        FormRFDMonitorValidacaoNova.ModoSilenciosoChaveAcessoNFE = txtChaveAcessoCTE.Text
        FormRFDMonitorValidacaoNova.ModoSilencioso = False
        FormRFDMonitorValidacaoNova.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        FormRFDMonitorValidacaoNova.MySettingsBloqueioAplicacao = My.Settings.BloqueioAplicacao
        FormRFDMonitorValidacaoNova.MySettingsCfopBloqueio = My.Settings.CfopBloqueio
        FormRFDMonitorValidacaoNova.Text = "(ConsultaCTE) - Validar & Autenticar DACTE Recebida"
        FormRFDMonitorValidacaoNova.SomenteConsulta = False
        FormRFDMonitorValidacaoNova.TipoDOCOperacao = "CTE"

        ' A BAK value of "N" means the mailbox has no contract for inbound XML operations, and the
        ' action stops here.
        If BAK = "N" Then
            MsgBox("Esta Caixa de Entrada Não Possui Permissão/Contrato para Executar Operações ou Funcionalidades com XML de Entrada!", vbCritical, "MENSAGEM")
            FormRFDMonitorValidacaoNova.Dispose()
            Exit Sub
        End If

        ' The mailbox lookup receives both connection strings, DB2 first, and is keyed by the same
        ' Identificacao given to the dialog.
        Objeto = New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        Objeto.Identificacao = FormRFDMonitorValidacaoNova.Identificacao

        ' When SelectRegistro returns False the handler disposes the dialog and leaves without a
        ' message of its own.
        Dim ObtevoCaixaEntrada As Boolean = Objeto.SelectRegistro

        If ObtevoCaixaEntrada = False Then
            FormRFDMonitorValidacaoNova.Dispose()
            Exit Sub
        End If

        FormRFDMonitorValidacaoNova.ObrigatorioProdutoValidacao = Objeto.ObrigatorioProdutoValidacao
        FormRFDMonitorValidacaoNova.ObrigatorioDigitarDataApuracao = Objeto.ObrigatorioDigitarDataApuracao
        FormRFDMonitorValidacaoNova.FlagCod9999 = Objeto.FlagCod9999
        FormRFDMonitorValidacaoNova.IndAtiv = Objeto.IndAtiv
        FormRFDMonitorValidacaoNova.NomeCaixaEntrada = Objeto.Nome
        FormRFDMonitorValidacaoNova.NomeCentralizador = My.Settings.NomeCentralizador
        FormRFDMonitorValidacaoNova.MySettingsIDCentralizador = My.Settings.IDCentralizador
        FormRFDMonitorValidacaoNova.UFCaixaEntrada = Objeto.UF
        ' Val reads only the leading number, so "30 dias" becomes 30 and non-numeric text such as
        ' "abc" becomes 0.
        FormRFDMonitorValidacaoNova.LimiteDiasManifestValidEstadual = Val(Objeto.LimiteDiasManifestValidEstadual)
        FormRFDMonitorValidacaoNova.LimiteDiasManifestValidInterEstadual = Val(Objeto.LimiteDiasManifestValidInterEstadual)
        FormRFDMonitorValidacaoNova.MinhaCaixaEntradaBaseRelacionaProduto = Objeto.CaixaEntradaBaseRelacionaProduto
        FormRFDMonitorValidacaoNova.ObrigatorioValidarDuplicata = Objeto.ObrigatorioValidarDuplicata
        FormRFDMonitorValidacaoNova.IE = Objeto.IE
        FormRFDMonitorValidacaoNova.BloqueiaSemGNRE = Objeto.BloqueiaSemGNRE
        FormRFDMonitorValidacaoNova.BloqueiaProdutorRural = Objeto.BloqueiaProdutorRural
        FormRFDMonitorValidacaoNova.BloqueiaSemReferenciada = Objeto.BloqueiaSemReferenciada
        FormRFDMonitorValidacaoNova.RevalidarNotasJaImportadasTSPED = Objeto.RevalidarNotasJaImportadasTSPED
        FormRFDMonitorValidacaoNova.MySettingsINTE = INTE
        FormRFDMonitorValidacaoNova.MySettingsPRD = PRD
        FormRFDMonitorValidacaoNova.MySettingsTSPED = TSPED
        FormRFDMonitorValidacaoNova.MySettingsConnectionStringSPED = ConnectionStringSPED
        FormRFDMonitorValidacaoNova.NomeDatabaseSPED = NomeDatabaseSPED
        FormRFDMonitorValidacaoNova.AssumirZerosPLU = Objeto.AssumirZerosPLU
        FormRFDMonitorValidacaoNova.MySettingsNotaFiscalSQL = My.Settings.NotaFiscalSQL
        FormRFDMonitorValidacaoNova.MySettingsPathNFeWSDL = My.Settings.PathNFeWSDL
        FormRFDMonitorValidacaoNova.MySettingsCertificadoSerial = My.Settings.CertificadoSerial
        FormRFDMonitorValidacaoNova.MySettingsleiauteConsSitNFe = My.Settings.leiauteConsSitNFe
        FormRFDMonitorValidacaoNova.MySettingsleiauteConsultaCadastro = My.Settings.leiauteConsultaCadastro
        FormRFDMonitorValidacaoNova.MySettingsPathNFeXML = My.Settings.PathNFeXML
        FormRFDMonitorValidacaoNova.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        FormRFDMonitorValidacaoNova.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        FormRFDMonitorValidacaoNova.RelacionarProdutosNaoCadastrados = RelacionarProdutosNaoCadastrados
        FormRFDMonitorValidacaoNova.ImportarNotasBarradasProxDiaUtil = ImportarNotasBarradasProxDiaUtil

        ' DoEvents lets the wait cursor paint before the modal dialog takes over. The cursor is
        ' restored only after the dialog closes.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        FormRFDMonitorValidacaoNova.ShowDialog()
        Me.Cursor = Cursors.Default
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is disposed
        ' here.
        FormRFDMonitorValidacaoNova.Dispose()

    End Sub


    ''' <summary>
    ''' Queries SEFAZ for events on every selected CT-e row through CTEEVE. One certificate is
    ''' obtained before the loop and used for all rows. A row counts toward the summary only when
    ''' its query returns a nonzero value.
    ''' </summary>
    Private Sub btnBuscarEventosSefaz_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarEventosSefaz.Click

        Dim cmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection
        Dim SQLCamposWhere As String
        Dim Certificado As X509Certificate2
        Dim CNPJCertificado As String
        Dim IdentificacaoCTE As String
        Dim Retorno As Integer
        Dim NumeroCTE, CNPJEmitente, SerieCTE, DataEmissaoCTE, StatusCTE As String

        Dim CTEEVE As TORROREXFuncoes.CTEEVE

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma CTE Selecionado!", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Buscar Eventos/Ocorrencias para os CTEs(s) Selecionados? ", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Certificado = New System.Security.Cryptography.X509Certificates.X509Certificate2

        ' When GCD is "S", the public-certificate option is forced to "N" in My.Settings. This
        ' also changes what later handlers in the same session read, including the value passed to
        ' the validation dialog.
        If GCD = "S" Then
            My.Settings.OpcaoCertificadoPublico = "N"
        End If

        Certificado = Nothing

        If My.Settings.OpcaoCertificadoPublico = "S" Then
            Funcoes.RecuperaCertificadoPublicoTelveza(Certificado, "", My.Settings.ConnectionStringDB2)
        Else
            Try
                ' The own-certificate lookup uses the first eight characters of Identificacao, so
                ' "12345678000190" gives "12345678".
                CNPJCertificado = Mid$(Identificacao, 1, 8)
                Funcoes.RecuperaCertificadoProprioNoServidor(GCD, Certificado, My.Settings.IDCentralizador, CNPJCertificado, "", My.Settings.ConnectionStringDB2, Identificacao)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        cn = New OleDb.OleDbConnection
        cmd = New OleDb.OleDbCommand
        SQLCamposWhere = ""

        cn.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = cn

        ' The Finally block below restores the cursor, closes the connection and hides the
        ' progress bar on every exit, including the interrupted one.
        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' The maximum equals the selection count, and the value is set to i + 1, so the bar is
            ' full on the last row.
            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count
            lblStatusProgressBar.Visible = True

            Dim cont As Integer = 0
            Retorno = 0

            For i = 0 To DataGridView1.SelectedRows.Count - 1

                lblStatusProgressBar.Value = i + 1
                Application.DoEvents()

                IdentificacaoCTE = DataGridView1.SelectedRows(i).Cells("ChaveAcessoCTE").Value.ToString.Trim
                CNPJEmitente = DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                SerieCTE = DataGridView1.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                NumeroCTE = DataGridView1.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                ' The emission date is parsed with CDate under the current culture and then
                ' re-formatted as dd/MM/yyyy before it is passed on.
                DataEmissaoCTE = Format(CDate(DataGridView1.SelectedRows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                StatusCTE = ""

                ' The status comes from the cmbStatus filter, not from the row, so every row gets
                ' the same value. The codes 100, 101, 150 and 151 keep three characters; any other
                ' entry keeps only its first character. For example, "150 - ..." gives "150" and
                ' "4-Processadas" gives "4".
                If Mid$(cmbStatus.Text, 1, 3) = "100" Or Mid$(cmbStatus.Text, 1, 3) = "101" Or Mid$(cmbStatus.Text, 1, 3) = "150" Or Mid$(cmbStatus.Text, 1, 3) = "151" Then
                    StatusCTE = Mid$(cmbStatus.Text, 1, 3)
                Else
                    StatusCTE = Mid$(cmbStatus.Text, 1, 1)
                End If

                Try
                    ' A new CTEEVE is built for each row, using the main connection string,
                    ' NotaFiscalSQL and the mailbox Identificacao.
                    CTEEVE = New TORROREXFuncoes.CTEEVE(My.Settings.ConnectionStringDB, My.Settings.NotaFiscalSQL, Identificacao)
                    Retorno = CTEEVE.NovaConsultarEventosXML(Certificado, My.Settings.OpcaoCertificadoPublico, TSPED, My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, CNPJEmitente, SerieCTE, NumeroCTE, IdentificacaoCTE, DataEmissaoCTE, StatusCTE, My.Settings.PathNFeWSDL, My.Settings.CertificadoSerial, My.Settings.PathNFeXML)

                    ' A zero return, or an exception, leaves the row out of the count shown in the
                    ' summary.
                    If Retorno <> 0 Then cont += 1

                Catch ex As Exception
                    ' Answering No raises "Processo Interrompido". The outer Catch shows that
                    ' message and skips the summary, while rows already processed keep their
                    ' results.
                    If MsgBox(ex.Message.Trim & vbNewLine & vbNewLine & "Deseja Continuar/Prosseguir ?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
                        Throw New System.Exception("Processo Interrompido")
                    End If
                End Try

            Next

            Dim msgmsg As String = ""

            ' A count of zero gets its own wording; otherwise the message reports how many rows
            ' returned events.
            If cont = 0 Then
                msgmsg = "Processamento Concluído! Nenhum dos CTEs Selecionados Tiveram Eventos/Ocorrencias Registrados SEFAZ"
            Else
                msgmsg = "Processamento Concluído! Dos CTEs Selecionados " & CStr(cont) & " Tiveram Eventos/Ocorrencias Buscadas na SEFAZ"
            End If

            MsgBox(msgmsg, vbExclamation, "MENSAGEM")

        Catch eeee As Exception
            MsgBox(eeee.Message, vbCritical, "MENSAGEM")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            If cn.State = ConnectionState.Open Then cn.Close()
            lblStatusProgressBar.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Filters the grid by a single CT-e number entered by the user. The number is placed in
    ''' NumeroEspecifico for one refresh only.
    ''' </summary>
    Private Sub btnNumero_Click(sender As System.Object, e As System.EventArgs) Handles btnNumero.Click

        ' Both filters are cleared first, so a leftover name pattern is never combined with the
        ' number search.
        FiltroRazaoSocial = ""
        NumeroEspecifico = ""

        NumeroEspecifico = InputBox("Entre Com o Número da CTE para Pesquisar:", "Filtrar Número CTE", "", -1, -1)

        ' Val returns 0 for cancelled, empty, non-numeric or "0" input, and all of these are
        ' rejected. Text such as "12a" gives 12 and is accepted, and NumeroEspecifico keeps the
        ' raw text "12a".
        If (Val(NumeroEspecifico) = 0) Then
            NumeroEspecifico = ""
            MsgBox("Número Inválido Ou Não Informado", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        btnRefresh_Click(sender, e)
        NumeroEspecifico = ""

        ' The cursor is reset and the form repainted before the message, in case the refresh left
        ' the wait cursor showing.
        If DataGridView1.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Application.DoEvents()
            MsgBox("Não Há Registros para o Número Informado Nesta Faixa de Data e Tipo de Movimento Específicados !", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Filters the grid by a wildcard pattern on the emitter's company name. The pattern is placed
    ''' in FiltroRazaoSocial for one refresh and cleared afterwards.
    ''' </summary>
    Private Sub btnFiltroRazao_Click(sender As System.Object, e As System.EventArgs) Handles btnFiltroRazao.Click

        FiltroRazaoSocial = ""
        NumeroEspecifico = ""
        Dim TextoPesquisa As String = ""
        Dim TituloPesquisa As String = ""

        TituloPesquisa = "Filtrar Emitente da CTE"
        TextoPesquisa = "Entre Com a Razão Social do Emitente da CTE para Pesquisar:" & vbNewLine & vbNewLine & "(utilize asterisco (*) como caracter 'coringa')"

        If TituloPesquisa.Trim.Length = 0 Then
            MsgBox("Selecione o Tipo dos Documentos Entre Entrada ou Sáida Especificamente", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        FiltroRazaoSocial = InputBox(TextoPesquisa, TituloPesquisa, "", -1, -1)

        If FiltroRazaoSocial.Trim.Length = 0 Then
            FiltroRazaoSocial = ""
            MsgBox("Nome Inválido Ou Não Informado", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' Trimmed input must be at least three characters long, so "*AB" passes and "A*" is
        ' rejected.
        If FiltroRazaoSocial.Trim.Length <= 2 Then
            FiltroRazaoSocial = ""
            MsgBox("Informe Pelo menos 2 caracteres além do caracter '*' (coringa)", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' The input must contain at least one '*'. Plain text without a wildcard is refused even
        ' if it is long enough.
        If FiltroRazaoSocial.IndexOf("*") < 0 Then
            FiltroRazaoSocial = ""
            MsgBox("Caracter '*' (coringa) Não Utilizado. Utilize o caracter '*' (coringa) na posição desejada no nome!", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        btnRefresh_Click(sender, e)
        FiltroRazaoSocial = ""

        If DataGridView1.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Application.DoEvents()
            MsgBox("Não Há Registros para a Parte da Razão Social Informada Nesta Faixa de Data e Tipo de Movimento Específicados !", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected records to status 'X' or returns them to '100'. The direction is chosen
    ''' by the button's caption, and the user needs the TrocarStatusNFE permission.
    ''' </summary>
    Private Sub btnStatusX_Click(sender As System.Object, e As System.EventArgs) Handles btnStatusX.Click

        Dim cmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection
        Dim marcado As Boolean
        Dim TX, Msg1, Msg2 As String
        Dim LogObs As String
        Dim Ct As Integer

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If My.Settings.TrocarStatusNFE <> "S" Then
            MsgBox("Seu Usuário Deve Ter Permissão de 'Trocar Status da NFE' para Executar Esta Funcionalidade", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Fiscal Selecionada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        TX = ""

        ' Only this exact caption selects the move to 'X'; any other caption selects the return. A
        ' cancelled InputBox returns an empty string, which passes the length check, so the move
        ' can go ahead with an empty reason.
        If btnStatusX.Text = "Enviar Notas Selecionadas Para o Status 'X'" Then
            marcado = True
            TX = InputBox("Entre com o Motivo (max. 100 caracteres)", "MOTIVO", "", -1, -1)
            ' The limit is checked on the trimmed text, but the untrimmed TX is what goes into
            ' LogObs.
            If TX.Trim.Length > 100 Then
                MsgBox("Motivo tem " & CStr(TX.Trim.Length) & " e não pode ultrapassar a 100 caracteres", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Else
            marcado = False
        End If

        Msg1 = ""
        Msg2 = ""

        If marcado Then
            Msg2 = "Registros Foram Enviados Com Sucesso!"
            Msg1 = "Deseja Marcar as Notas Fiscais Selecionadas para Serem Movidas para o Status 'X-Impedidas para o SPED' ?"
            Msg1 = Msg1 & vbNewLine & vbNewLine & "IMPORTANTE: Estas Notas serão movidas impedindo que as mesmas sejam Enviadas para o SPED ou marcadas para Importação."
            Msg1 = Msg1 & vbNewLine & "Se a nota ja estiver importada no SPED, voce deverá ir no SPED e efetuar a respectiva Exclusão!"
        Else
            Msg2 = "Registros Foram Retornados Com Sucesso!"
            Msg1 = "Deseja Retornar as Notas Fiscais Selecionadas para o Status de Origem (4-Processadas ou 7-Canceladas) ?"
        End If

        If MsgBox(Msg1 & vbNewLine & vbNewLine & "Confirma?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        cn = New OleDb.OleDbConnection
        cmd = New OleDb.OleDbCommand

        cn.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = cn

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Runs one UPDATE per selected row on a single reused command, clearing its parameters
            ' on each pass. The parameters bind to the '?' placeholders by position, not by name.
            ' They must therefore be added in the order LogObs, CaixaEntrada, CNPJCPFEmitente,
            ' ChaveAcessoCTE.
            For Ct = 0 To DataGridView1.SelectedRows.Count - 1

                Msg1 = "update RFDCTE set "

                If marcado Then
                    Msg1 = Msg1 & "CodigoResposta = 'X', "
                    Msg1 = Msg1 & "LogObs = ?"
                    ' The log records the source status from the first character of
                    ' cmbTipoMovimento, the user, the time and the reason. For example,
                    ' "4-Processadas" is logged as "[4]".
                    LogObs = "Movido do Status [" & Mid$(cmbTipoMovimento.Text, 1, 1) & "] p/ [X] - " & My.Settings.UsuarioLogin.Trim & " - " & Format(Now, "dd/MM/yyyy HH:mm") & " (" & TX & ")"
                Else
                    ' The return path writes CodigoResposta '100' for every selected row.
                    Msg1 = Msg1 & "CodigoResposta = '100',"
                    Msg1 = Msg1 & "LogObs = ?"
                    LogObs = "Movido do Status [X] - " & My.Settings.UsuarioLogin.Trim & " - " & Format(Now, "dd/MM/yyyy HH:mm")
                End If

                ' A row is matched by mailbox, emitter document and access key together.
                Msg1 = Msg1 & " where CaixaEntrada = ?"
                Msg1 = Msg1 & " and CNPJCPFEmitente = ?"
                Msg1 = Msg1 & " and ChaveAcessoCTE = ?"
                cmd.CommandText = Msg1
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@LogObs", LogObs)
                cmd.Parameters.AddWithValue("@CaixaEntrada", Identificacao)
                cmd.Parameters.AddWithValue("@CNPJCPFEmitente", DataGridView1.SelectedRows(Ct).Cells("CNPJCPFEmitente").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@ChaveAcessoCTE", DataGridView1.SelectedRows(Ct).Cells("ChaveAcessoCTE").Value.ToString.Trim)
                ' Each UPDATE takes effect on its own. If one fails, rows already updated stay
                ' changed and the remaining rows are skipped.
                cmd.ExecuteNonQuery()

            Next

            MsgBox(Msg2, vbInformation, "MENSAGEM")
            ' The grid is refreshed only after every update has succeeded.
            btnRefresh_Click(sender, e)

        Catch ddd As Data.OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ddd.Message, vbCritical, "MENSAGEM")
            Exit Sub
        Catch exx As Exception
            MsgBox(exx.Message, vbCritical, "MENSAGEM")
            Exit Sub
        Finally
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try

    End Sub

End Class
