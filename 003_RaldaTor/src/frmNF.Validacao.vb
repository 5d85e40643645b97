' Adds handlers to frmNF that work on the notes listed in DataGridView1 and on the note shown in
' the form's fields. One handler turns every grid row into a typed report table and shows it in a
' Crystal report viewer. The others check permissions or the EstaServidorHistorico setting first,
' and stop when it is "S". The validation handler copies form fields, settings and the loaded
' CaixaEntrada record into frmRFDMonitorValidacaoNova before showing it modally. The two
' database-writing handlers open an OleDbConnection per click and close it in Finally.
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmNF
    Inherits System.Windows.Forms.Form

#Region "Variaveis Globais"


#End Region

    ''' <summary>
    ''' Both report buttons run this same code. It reads every row of the grid, not only the
    ''' selected ones, so the report mirrors whatever the current filter has listed.
    ''' </summary>
    Private Sub btnRelatorioGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelatorioGrid.Click, btnRelatorioGrid2.Click

        If DataGridView1.Rows.Count() = 0 Then
            MsgBox("Não Existem Registros a Serem Impressos!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Gerar Relatório a Partir do Contéudo das Notas Listadas Na GRID?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ' The cursor is set before the copy loop, but only the Finally block further down restores
        ' it, so it applies only once that Try is reached.
        Me.Cursor = Cursors.WaitCursor

        Dim rowRelNF As ZALSALIX_Relatorios.ZALSALIX_RelNFRow

        Dim zalsalixRelatoriosDT As New ZALSALIX_Relatorios.ZALSALIX_RelNFDataTable
        zalsalixRelatoriosDT.Namespace = "Relatorio"

        ' Each cell goes through Value.ToString, so a cell whose Value is Nothing throws here,
        ' before the Try.
        For i As Integer = 0 To DataGridView1.Rows.Count() - 1

            rowRelNF = zalsalixRelatoriosDT.NewRow
            rowRelNF.TipoEntradaSaida = DataGridView1.Rows.Item(i).Cells("EntradaSaida").Value.ToString.Trim
            ' Several grid columns land in report fields with other names: Status goes to
            ' infAdProd, NumeroNFE to NumeroVolume, DataHoraRecibo to ObsFisco and ProtocoloSefaz
            ' to ObsContribuinte. The report layout shows these columns through those fields.
            rowRelNF.infAdProd = DataGridView1.Rows.Item(i).Cells("Status").Value.ToString.Trim
            rowRelNF.Serie = DataGridView1.Rows.Item(i).Cells("Serie").Value.ToString.Trim
            rowRelNF.NumeroVolume = DataGridView1.Rows.Item(i).Cells("NumeroNFE").Value.ToString.Trim
            ' The date text is parsed with CDate under the current culture and reprinted as
            ' dd/MM/yyyy. A blank cell leaves the date empty; other text that does not parse
            ' throws here, outside the Try, so the wait cursor stays set.
            If DataGridView1.Rows.Item(i).Cells("DataEmissao").Value.ToString.Trim <> "" Then
                rowRelNF.DataEmissao = Format(CDate(DataGridView1.Rows.Item(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
            End If
            rowRelNF.CnpjCpf = DataGridView1.Rows.Item(i).Cells("CNPJCPF").Value.ToString.Trim
            rowRelNF.RazaoSocial = DataGridView1.Rows.Item(i).Cells("RazaoSocial").Value.ToString.Trim
            rowRelNF.ValorTotal = DataGridView1.Rows.Item(i).Cells("ValorTotal").Value.ToString.Trim
            rowRelNF.ChaveAcessoNFE = DataGridView1.Rows.Item(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
            rowRelNF.ObsFisco = DataGridView1.Rows.Item(i).Cells("DataHoraRecibo").Value.ToString.Trim
            rowRelNF.ObsContribuinte = DataGridView1.Rows.Item(i).Cells("ProtocoloSefaz").Value.ToString.Trim
            zalsalixRelatoriosDT.Rows.Add(rowRelNF)
        Next

        Try

            Dim dt3 As New DataTable("Tabela")
            dt3 = zalsalixRelatoriosDT

            Dim rpt As New rptAusencias
            ' The report is bound to the typed table filled above, because dt3 was just pointed at
            ' it.
            rpt.SetDataSource(dt3)

            Dim textoTitulo As String = ""

            ' The title is chosen by exact comparison with the combo's text. Any other text,
            ' including an edited item caption, falls to the status branch.
            If cmbFiltroValidacoes.Text = "Filtrar Ainda Não Validados" Then
                ' Crystal formula text must be a string literal, so each value is wrapped in
                ' single quotes. A quote inside the period text would end the literal early; one
                ' inside NomeIdentificacao is doubled.
                rpt.DataDefinition.FormulaFields.Item("Titulo").Text = "'Relação dos XMLs de Entradas Não Validados'"
                textoTitulo = "Favor Providenciar as Validações dos XMLs Abaixo Relacionados"
            ElseIf cmbFiltroValidacoes.Text = "Filtrar os Invalidados" Then
                rpt.DataDefinition.FormulaFields.Item("Titulo").Text = "'Relação dos XMLs Invalidados'"
                textoTitulo = "Favor Providenciar as Validações dos XMLs Abaixo Relacionados"
            Else
                rpt.DataDefinition.FormulaFields.Item("Titulo").Text = "'Relação dos XMLs por Status'"
                textoTitulo = "Segue abaixo as NFEs " & IIf(cmbTipoMovimento.Text = "<todos>", "", " de " & cmbTipoMovimento.Text)
            End If

            rpt.DataDefinition.FormulaFields.Item("Periodo").Text = ("'Período de " & txtDe.Text & " Até " & txtAte.Text & "'")
            rpt.DataDefinition.FormulaFields.Item("Empresa").Text = "'" & Replace(NomeIdentificacao, "'", "''") & "'"
            rpt.DataDefinition.FormulaFields.Item("Texto").Text = "'" & textoTitulo & "'"


            Dim rptExibir As New TorreNo.rptViewer

            ' The viewer runs modally, so the report is closed and disposed only after the user
            ' closes the dialog.
            rptExibir.rptDocument = rpt
            rptExibir.ShowDialog()
            rptExibir.Dispose()
            rpt.Close()
            rpt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Runs whether the report opened or failed, so the wait cursor never outlives the Try.
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Shared by two buttons. sender is passed to TelaAutorizada so that permission is checked for
    ''' the button actually clicked. Later, sender.name, a late-bound call on Object, decides
    ''' whether GNRE calculation mode is switched on.
    ''' </summary>
    Private Sub btnValidarAutenticar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidarAutenticar.Click, btnCalcularGNRE.Click
        Try
            ' Any exception from the permission check is shown and ends the handler, just as a
            ' refusal does.
            Dim PermissaoSeguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not PermissaoSeguranca.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Exactly one selected row is required, because the code below reads its values through
        ' SelectedRows.Item(0).
        If Me.DataGridView1.SelectedRows.Count() = 0 Then
            MsgBox("Selecione uma Nota Fiscal para validação", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        ElseIf Me.DataGridView1.SelectedRows.Count > 1 Then
            MsgBox("Selecione Para Visualização Uma Única Nota Fiscal Por Vez!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Every property is set before ShowDialog, so the dialog sees only values assigned in this
        ' handler.
        Dim NovoValida As New frmRFDMonitorValidacaoNova

        NovoValida.ObrigatorioProdutoValidacao = ObrigatorioProdutoValidacao
        NovoValida.FlagCod9999 = FlagCod9999
        NovoValida.ObrigatorioDigitarDataApuracao = ObrigatorioDigitarDataApuracao
        NovoValida.IndAtiv = IndAtiv

        NovoValida.MySettingsIDCentralizador = My.Settings.IDCentralizador
        NovoValida.NomeCentralizador = My.Settings.NomeCentralizador


        NovoValida.NomeCaixaEntrada = NomeIdentificacao
        NovoValida.UFCaixaEntrada = vUF
        ' Val then CStr reduces the text to its leading number. "15 dias" becomes "15", while ""
        ' or "abc" becomes "0".
        NovoValida.LimiteDiasManifestValidEstadual = CStr(Val(LimiteDiasManifestValidEstadual))
        NovoValida.LimiteDiasManifestValidInterEstadual = CStr(Val(LimiteDiasManifestValidInterEstadual))
        NovoValida.INV = INV
        NovoValida.SPK = SPK
        NovoValida.MinhaCaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto

        NovoValida.ConnectionStringDBCentralizador = My.Settings.ConnectionStringDB
        NovoValida.ConnectionStringDB2 = My.Settings.ConnectionStringDB2

        NovoValida.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico

        NovoValida.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        NovoValida.MySettingsValidaNCM = My.Settings.ValidaNCM
        NovoValida.MySettingsTicketCompetenciaFechada = My.Settings.TicketCompetenciaFechada

        NovoValida.NomeComputador = NomeComputador
        NovoValida.OrigemChamada = "VisualizacaoNF"
        ' This same Identificacao is also used to look up the CaixaEntrada record further down.
        NovoValida.Identificacao = Me.Identificacao
        NovoValida.Text = "(ConsultaNFE) - Validar & Autenticar DANFE Recebida"
        NovoValida.TipoDOCOperacao = "NFE"
        NovoValida.MySettingsINTE = INTE
        NovoValida.MySettingsPRD = PRD
        NovoValida.MySettingsTSPED = TSPED
        NovoValida.WSProducaoPRD = WSProducaoPRD
        NovoValida.AssumirZerosPLU = AssumirZerosPLU
        NovoValida.MySettingsConnectionStringSPED = ConnectionStringSPED
        NovoValida.NomeDatabaseSPED = NomeDatabaseSPED
        NovoValida.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        NovoValida.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        NovoValida.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        NovoValida.MySettingsNotaFiscalSQL = My.Settings.NotaFiscalSQL

        ' Read from the label on frmMenu's default instance, trimmed and upper-cased.
        NovoValida.WorkStation = frmMenu.lblWorkstation.Text.Trim.ToUpper

        NovoValida.MySettingsNotaFiscalSQL = My.Settings.NotaFiscalSQL


        NovoValida.MySettingsPathNFeWSDL = My.Settings.PathNFeWSDL
        NovoValida.MySettingsCertificadoSerial = My.Settings.CertificadoSerial

        ' The layout version comes from the selected row's VersaoNFE cell, not from a setting, so
        ' each note is queried with its own version.
        NovoValida.MySettingsleiauteConsSitNFe = Me.DataGridView1.SelectedRows.Item(0).Cells("VersaoNFE").Value.ToString.Trim
        NovoValida.MySettingsleiauteConsultaCadastro = My.Settings.leiauteConsultaCadastro

        NovoValida.MySettingsPathNFeXML = My.Settings.PathNFeXML

        NovoValida.MySettingsBloqueioAplicacao = My.Settings.BloqueioAplicacao
        NovoValida.MySettingsCfopBloqueio = My.Settings.CfopBloqueio

        NovoValida.ModoSilenciosoChaveAcessoNFE = Me.DataGridView1.SelectedRows.Item(0).Cells("ChaveAcessoNFE").Value.ToString.Trim

        ' The emitter CNPJ from the form is passed only when ProcEmi is "1". Otherwise the
        ' property keeps its default.
        If ProcEmi = "1" Then NovoValida.ModoSilenciosoCNPJEmitente = Me.txtCNPJCPFEmitente.Text

        Dim CaixaEntrada As New CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        CaixaEntrada.Identificacao = NovoValida.Identificacao

        ' When SelectRegistro returns False, this handler ends without a message of its own and
        ' the dialog is never shown.
        If Not CaixaEntrada.SelectRegistro() Then Exit Sub


        NovoValida.VinculaManifestacaoValidacao = CaixaEntrada.VinculaManifestacaoValidacao
        NovoValida.ObrigatorioValidarDuplicata = CaixaEntrada.ObrigatorioValidarDuplicata
        NovoValida.IE = CaixaEntrada.IE

        NovoValida.BloqueiaSemGNRE = CaixaEntrada.BloqueiaSemGNRE
        NovoValida.BloqueiaProdutorRural = CaixaEntrada.BloqueiaProdutorRural
        NovoValida.BloqueiaSemReferenciada = CaixaEntrada.BloqueiaSemReferenciada

        ' Values "S" and "M" tie manifestation to validation. The user then needs a
        ' ManifestacaoDestinatario setting that is neither "N" nor blank after trimming.
        If CaixaEntrada.VinculaManifestacaoValidacao = "S" Or CaixaEntrada.VinculaManifestacaoValidacao = "M" Then
            If My.Settings.ManifestacaoDestinatario.Trim = "N" Or My.Settings.ManifestacaoDestinatario.Trim = "" Then
                MsgBox("Manifestação Vinculada a Validação e Usuário não Possui Permissão." & vbNewLine & "Não é Possível validar.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        End If

        NovoValida.MySettingsINTE = INTE
        NovoValida.MySettingsPRD = PRD
        NovoValida.MySettingsTSPED = TSPED
        NovoValida.MySettingsConnectionStringSPED = ConnectionStringSPED
        ' This replaces the form-level AssumirZerosPLU assigned earlier, so the dialog receives
        ' the CaixaEntrada record's value.
        NovoValida.AssumirZerosPLU = CaixaEntrada.AssumirZerosPLU

        NovoValida.VinculaManifestacaoValidacao = CaixaEntrada.VinculaManifestacaoValidacao


        NovoValida.GCD = GCD


        ' The Boolean flag is handed over as the text "S" or "N".
        NovoValida.Manifestacao = IIf(CaixaEntrada.Manifestacao = True, "S", "N")

        NovoValida.RelacionarProdutosNaoCadastrados = RelacionarProdutosNaoCadastrados
        NovoValida.ImportarNotasBarradasProxDiaUtil = ImportarNotasBarradasProxDiaUtil

        NovoValida.RevalidarNotasJaImportadasTSPED = RevalidarNotasJaImportadasTSPED

        NovoValida.UFEmitente = Me.DataGridView1.SelectedRows.Item(0).Cells("UFEmitente").Value.ToString.Trim


        ' Only the GNRE button sets this flag. For the validate button it keeps the dialog's
        ' default.
        If sender.name = "btnCalcularGNRE" Then NovoValida.ModoCalculoGNRE = True

        NovoValida.ShowDialog()

    End Sub

    ''' <summary>
    ''' Updates one RFDNota1 row. The row is identified by the form's CaixaEntrada identification,
    ''' emitter CNPJ, number and series, not by the grid selection.
    ''' </summary>
    Private Sub btnSalvarDataEntradaApuracao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarDataEntradaApuracao.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim MensagemPergunta As String = "RISCO DE INTEGRIDADE! ATENÇÃO:"

        MensagemPergunta &= vbNewLine & vbNewLine & "Se esta NFE ja tiver sido importada para o SPED, alterar esta data pode implicar em que a mesma seja importada para uma outra data de competencia (a que esta sendo informada), produzindo 'duplo' lançamento."
        MensagemPergunta &= vbNewLine & vbNewLine & "Tennha certeza de que a NFE não esteja lançada no SPED ou se estiver, exclu-a antes de efetuar esta alteração."
        MensagemPergunta &= vbNewLine & vbNewLine & "Deseja Alterar a Data de Entrada para a Apuração ?"

        If MsgBox(MensagemPergunta, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        If Not IsDate(txtDataEntradaSaidaApuracao.Text) Then
            MsgBox("Data de Entrada Para Apuração Inválida!", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Format(CDate(txtDataEntradaSaidaApuracao.Text), "yyyy/MM/dd") < Format(txtDataEmissao.Value, "yyyy/MM/dd") Then
            MsgBox("Data de Entrada Não Pode Ser Inferior a Data de Emissão da NF.", MsgBoxStyle.Information, "MENSAGEM")

        Else
            Dim Con As New OleDb.OleDbConnection()
            Dim Cmd As New OleDb.OleDbCommand()
            Con.ConnectionString = My.Settings.ConnectionStringDB
            Cmd.Connection = Con
            Dim x As String

            Try


                ' The connection was just created, so this check always finds it closed and opens
                ' it.
                If Con.State = ConnectionState.Closed Then
                    Con.Open()
                End If

                x = "update RFDNota1 set "

                x = x & "DataEntradaSaidaApuracao = ?"
                x = x & " where CaixaEntrada = ?"
                x = x & " and CNPJCPFEmitente = ?"
                ' The number is not a parameter but is inlined through Val, which keeps it
                ' numeric. For example, "00123" becomes 123, "12a" becomes 12 and "" becomes 0.
                x = x & " and Numero  = " & CStr(Val(Me.txtNumero.Text))
                x = x & " and Serie = ?"


                ' OleDb binds "?" placeholders by position and ignores parameter names, so the Add
                ' calls below must stay in the order date, CaixaEntrada, CNPJ, Serie.
                Cmd.CommandText = x
                ' The date is sent as "yyyy/MM/dd" text, not as a Date value.
                Cmd.Parameters.AddWithValue("DataEntradaSaidaApuracao", Format(CDate(txtDataEntradaSaidaApuracao.Text), "yyyy/MM/dd"))
                ' A Nothing Identificacao is sent as an empty string.
                Cmd.Parameters.AddWithValue("CaixaEntrada", If(Identificacao, ""))
                Cmd.Parameters.AddWithValue("CNPJCPFEmitente", Me.txtCNPJCPFEmitente.Text)
                ' The series goes through Val as well, so "001" is sent as "1".
                Cmd.Parameters.AddWithValue("Serie", CStr(Val(Me.txtSerie.Text)))
                Cmd.ExecuteNonQuery()
                ' CurrentRow receives the text exactly as typed, not the reformatted date. This
                ' assumes the current grid row is the note being edited.
                Me.DataGridView1.CurrentRow.Cells("DataEntradaSaidaApuracao").Value = Me.txtDataEntradaSaidaApuracao.Text
                MsgBox("Data de Entrada Assumida Apuração Salva Com Sucesso", MsgBoxStyle.Information, "MENSAGEM")

            Catch ex As OleDb.OleDbException
                MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            Finally
                ' Every path, success or either Catch, ends here, so the connection opened above
                ' is always released.
                If Con.State = ConnectionState.Open Then
                    Con.Close()
                End If

            End Try
        End If
    End Sub

    ''' <summary>
    ''' One button both sends selected notes to status 'X' and returns them to their original
    ''' status. The direction is taken from the button's caption.
    ''' </summary>
    Private Sub btnStatusX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStatusX.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Only the exact setting value "S" grants this action.
        If My.Settings.TrocarStatusNFE <> "S" Then
            MsgBox("Seu Usuário Deve Ter Permissão de 'Trocar Status da NFE' para Executar Esta Funcionalidade", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Fiscal Selecionada Para Ser Marcada Para Re-Importação pelo SPED", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If


        Dim enviarStatusX As Boolean
        Dim ObsReativacaoSPED As String = ""

        ' The caption decides the direction. Any caption other than this exact text means "return
        ' to origin".
        If btnStatusX.Text = "Enviar Notas Selecionadas Para o Status 'X'" Then
            enviarStatusX = True
            ' InputBox returns an empty string on Cancel, so cancelling goes on with an empty
            ' reason. The limit is checked on the trimmed text: 101 characters is rejected, 100
            ' passes.
            ObsReativacaoSPED = InputBox("Entre com o Motivo (max. 100 caracteres)", "MOTIVO")
            If ObsReativacaoSPED.Trim.Length > 100 Then
                MsgBox("Motivo tem " & CStr(ObsReativacaoSPED.Trim.Length) & " e não pode ultrapassar a 100 caracteres", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Else
            enviarStatusX = False
        End If

        Dim Mensagem As String = ""
        Dim MensagemSucesso As String = ""

        If enviarStatusX Then
            MensagemSucesso = "Registros Foram Enviados Com Sucesso!"
            Mensagem = "Deseja Marcar as Notas Fiscais Selecionadas para Serem Movidas para o Status 'X-Impedidas para o SPED' ?"
            Mensagem &= vbNewLine & vbNewLine & "IMPORTANTE: Estas Notas serão movidas impedindo que as mesmas sejam Enviadas para o SPED ou marcadas para Importação."
            Mensagem &= vbNewLine & "Se a nota ja estiver importada no SPED, voce deverá ir no SPED e efetuar a respectiva Exclusão!"
        Else
            MensagemSucesso = "Registros Foram Retornados Com Sucesso!"
            Mensagem = "Deseja Retornar as Notas Fiscais Selecionadas para o Status de Origem (4-Processadas ou 7-Canceladas) ?"
        End If

        Mensagem &= vbNewLine & vbNewLine & "Confirma?"

        If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ' One connection and one command are opened once and shared by every call to
        ' EnviarRemoverStatusX in the loop.
        Dim Con As New OleDb.OleDbConnection()
        Dim Cmd As New OleDb.OleDbCommand()
        Con.ConnectionString = My.Settings.ConnectionStringDB
        Cmd.Connection = Con

        Try

            If Con.State = ConnectionState.Closed Then
                Con.Open()
            End If

            Dim msgRemoverSPED2 As String = ""

            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1

                ' Notes with an empty DataHoraImpSPED are processed. Notes that already have an
                ' SPED import timestamp are skipped and only listed by number in the final
                ' message.
                If DataGridView1.SelectedRows.Item(i).Cells("DataHoraImpSPED").Value.ToString.Trim = "" Then
                    ' A False result throws and jumps to Catch. Rows handled before it stay
                    ' changed, later rows are not reached, and the grid is not refreshed.
                    If Not Funcoes.EnviarRemoverStatusX(Con, Cmd, My.Settings.ConnectionStringDB2, enviarStatusX, "V", Identificacao, DataGridView1.SelectedRows.Item(i).Cells("CNPJCPFEmitente").Value.ToString.Trim, DataGridView1.SelectedRows.Item(i).Cells("Serie").Value.ToString.Trim, DataGridView1.SelectedRows.Item(i).Cells("Numero").Value.ToString.Trim, DataGridView1.SelectedRows.Item(i).Cells("ChaveAcessoNFE").Value.ToString.Trim, My.Settings.UsuarioLogin, ObsReativacaoSPED) Then Throw New Exception("Impossivel concluir o processo!Entrar em contato com o adiministrador do sistema!")
                Else
                    msgRemoverSPED2 &= "- " & DataGridView1.SelectedRows.Item(i).Cells("Numero").Value.ToString.Trim & ";" & vbNewLine
                End If

            Next

            ' The skipped numbers are added to the success text, one "- number;" line each.
            If msgRemoverSPED2.Trim <> "" Then MensagemSucesso = MensagemSucesso & vbNewLine & vbNewLine & "ATENÇÃO!:" & vbNewLine & "As Notas Abaixo Encontram-se Importadas para o SPED: " & vbNewLine & vbNewLine & msgRemoverSPED2

            MsgBox(MensagemSucesso, MsgBoxStyle.Information, "MENSAGEM")

            ' The grid is reloaded through the refresh button's handler, passing along the same
            ' sender and e.
            Me.btnRefresh_Click(sender, e)

        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If Con.State = ConnectionState.Open Then
                Con.Close()
            End If

        End Try

    End Sub

End Class
