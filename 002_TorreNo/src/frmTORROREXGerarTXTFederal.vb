' Collects the accountant's data, the competence month and the remittance options, checks
' documents, participants and product registrations, and then produces the federal text file in
' one of two ways. In local mode the grid holds one row per block, and each block is written in
' grid order through GeraLinhasBloco. In remote mode a PVA_FEDERAL request is inserted through
' GravarSolicitacao and listed in the same grid through btnRefreshTarefa_Click. The handlers share
' one connection, one command, one reader and one SQL string, and each handler sets the connection
' string and the parameters again before it uses them. Ano and Mes come from
' txtCompetencia_ValueChanged, and the caller must set CaixaEntrada, CaixaEntradaMatriz and TSPED
' before Load runs.
Imports System.Data.OleDb
Imports System.IO
Imports TORROREXFuncoes
Imports ValdaNo
''' <summary>
''' The caller sets the public fields before the form is shown: Load reads CaixaEntrada and
''' CaixaEntradaMatriz, and btnExecutar_Click reads TSPED to decide which extra checks run and
''' whether the outcome is recorded.
''' </summary>
Public Class frmTORROREXGerarTXTFederal


    Private Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' Four-digit year and two-digit month of the selected competence, kept in step by
    ''' txtCompetencia_ValueChanged; for a competence in March of a year they become that year and
    ''' "03", and they feed every query and generator call.
    ''' </summary>
    Private Ano As String = ""
    Private Mes As String = ""
    ''' <summary>
    ''' When "S", execution adds the pending-ticket check, updates the competence status, uses the
    ''' single register-versus-bookkeeping NCM check and records the result through TSPEDMalote; any
    ''' other value skips all of these.
    ''' </summary>
    Public TSPED As String = ""
    Public CaixaEntrada As String
    Public IndAtiv As String = ""
    Public CLAS_ESTAB_IND As String = ""
    ''' <summary>
    ''' Key of the main inbox: the full value filters the request queries, while its first 8
    ''' characters are the root passed to Fn_0150F and to the product coherence checks.
    ''' </summary>
    Public CaixaEntradaMatriz As String = ""
    ''' <summary>
    ''' Filled in Load from Diversos.ConnectionStringDB2 and used for the holiday count, the request
    ''' grid, the redo update and TSPEDMalote.
    ''' </summary>
    Private ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Never changed in this form; it is only forwarded to GravarSolicitacao.
    ''' </summary>
    Private CompetenciaAntiga As Boolean = False

    ''' <summary>
    ''' Shared by several handlers; because OleDbConnection rejects a new connection string while
    ''' open, handlers close it before switching databases.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private RS As OleDb.OleDbDataReader
    Private SQL As String

    ''' <summary>
    ''' Prepares the screen: the competence defaults to the first day of the current month, the
    ''' accountant list and the two option combos are filled, and the main inbox record is loaded.
    ''' If that record is not found, the method returns with the CNPJ, the processing mode and the
    ''' COD_CTA option at their designer defaults. If no CNPJ considered main comes back, the form
    ''' closes.
    ''' </summary>
    Private Sub frmTORROREXGerarTXTFederal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CaixaEntradaObj As TORROREXFuncoes.CaixaEntrada
        Dim CNPJConsideradoMatriz As String

        ConnectionStringMYGASGER = Diversos.ConnectionStringDB2

        ' The string is built day-first, so CDate relies on a day/month culture; a changed value
        ' raises ValueChanged, which sets Ano, Mes and txtCODVER.
        txtCompetencia.Value = CDate("01/" & Format(Now(), "MM/yyyy"))

        Dim User As New Usuarios(Diversos.UsuarioLogin)
        User.DB.ConnectionString = Diversos.ConnectionStringDB
        ' Fills cmbUsuario with the users available for this inbox; the selection then drives
        ' cmbUsuario_SelectedIndexChanged, which fills the accountant fields.
        User.SelectUsuariosPVA(CaixaEntrada, cmbUsuario, Nothing, True, True)

        'Para que o Usuário em Modo Teste Possa Visualiar o seu nome no Usuário Contabilista default
        If cmbUsuario.Items.Count = "2" Then cmbUsuario.SelectedIndex = 1

        ' Execution sends only the first character of the selected text ("0" original, "1"
        ' retification), so each item must keep its code in first position.
        cmbTipoRemessa.Items.Clear()
        cmbTipoRemessa.Items.Add("0 - Remessa Arquivo Original")
        cmbTipoRemessa.Items.Add("1 - Remessa Arquivo Retificador")
        cmbTipoRemessa.SelectedIndex = 0

        ' The empty first item means no special situation; Mid of an empty text returns an empty
        ' string, and that is what the generators then receive.
        cmbIndSitEsp.Items.Clear()
        cmbIndSitEsp.Items.Add("")
        cmbIndSitEsp.Items.Add("0 - Abertura")
        cmbIndSitEsp.Items.Add("1 - Cisão")
        cmbIndSitEsp.Items.Add("2 - Fusão")
        cmbIndSitEsp.Items.Add("3 - Incorporação")
        cmbIndSitEsp.Items.Add("4 - Encerramento")
        cmbIndSitEsp.SelectedIndex = 0

        CaixaEntradaObj = New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

        ' Points the object's own connection at Diversos.ConnectionStringDB before SelectRegistro
        ' and the later lookups run.
        CaixaEntradaObj.DB.ConnectionString = Diversos.ConnectionStringDB

        CaixaEntradaObj.Identificacao = CaixaEntradaMatriz

        If CaixaEntradaObj.SelectRegistro() = False Then
            Exit Sub
        End If

        CNPJConsideradoMatriz = CaixaEntradaObj.TrazerCNPJConsideradoMatriz(CaixaEntradaMatriz)

        ' A blank result closes the form, so generation can never start without a CNPJ considered
        ' main.
        If CNPJConsideradoMatriz.Trim.Length = 0 Then
            MsgBox("Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If

        txtCNPJConsideradoMatriz.Text = CNPJConsideradoMatriz

        ' CheckedChanged fires only when the value actually changes, so the handler is also called
        ' directly to make sure the local block grid is built.
        Me.chkProcessamentoLocal.Checked = True
        chkProcessamentoLocal_CheckedChanged(sender, e)

        ' The inbox's stored flag "S" ticks the box; any other value leaves it clear.
        chkLimparCOD_CTA.Checked = IIf(CaixaEntradaObj.LimparCod_CTA = "S", True, False)

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the local-mode grid, with one row per block in the order they are generated.
    ''' Execution takes the first character of each Bloco text as the block code for
    ''' GeraLinhasBloco; for example "M: Apuração..." gives "M". Editing a label or the row order
    ''' therefore changes what is generated.
    ''' </summary>
    Private Sub MontarGridProcessamentoLocal()

        dgv.Columns.Clear()

        Dim ds As DataSet
        Dim dr As DataRow
        Dim dt As DataTable = New DataTable("SPED")
        dt.Columns.Add("Bloco")
        dt.Columns.Add("Status")

        dr = dt.NewRow
        dr("Bloco") = "0: Abertura, Identificação e Referências"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Bloco") = "A: Documentos Fiscais - Serviços (ISS)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Bloco") = "C: Documentos Fiscais I – Mercadorias (ICMS/IPI)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Bloco") = "D: Documentos Fiscais II – Serviços (ICMS)"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Bloco") = "F: Demais Documentos e Operações"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Bloco") = "M: Apuração da Contribuição e Crédito de PIS/PASEP e da COFINS"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Bloco") = "P: Apuração da Contribuição Previdenciária s/ a Receita Bruta"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Bloco") = "1: Complemento da Escrituração e Outras Informações"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr("Bloco") = "9: Controle e Encerramento do Arquivo Digital"
        dt.Rows.Add(dr)

        ds = New DataSet
        ds.Tables.Add(dt)

        ' Binding through DataMember "SPED" creates the Bloco and Status columns, and execution
        ' reads and writes them by those names.
        dgv.DataSource = ds
        dgv.DataMember = "SPED"

        Dim i As Integer
        ' The last column (Status) fills the remaining width, and the earlier column sizes to its
        ' displayed text.
        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next i

        ' Status cells start as DBNull, so they show "Não Processado" until the run writes
        ' "Processando...", "Concluído" or "ERRO".
        dgv.DefaultCellStyle.NullValue = "Não Processado"

        '>> Quebra linha automática
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = False
        dgv.AllowUserToResizeRows = False

        '>> Zebrar Cor do GRID
        Dim CorIntercalada As New DataGridViewCellStyle
        CorIntercalada.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = CorIntercalada

        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        dgv.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Runs the whole generation in this order: field checks, a late-filing warning, document and
    ''' ticket checks (only when there is movement), participant checks, confirmation, competence
    ''' status update, product NCM checks, and then either a queued request or local writing. Every
    ''' blocking check shows its message and returns before any file or request is created.
    ''' </summary>
    Private Sub btnExecutar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecutar.Click
        Dim MsgErro As String
        Dim Retorno As String
        Dim objAppGerarTXTFederal As ValdaNo.ValdaNoGerarTXTFederal
        Dim QtdeTicketsNaoExecutados As String
        Dim NotasSemConsultaEventos As String = ""
        Dim lsRazaoSocialParticipante As String = ""
        Dim frm As frmMsg
        Dim cadProd As CadProd
        Dim FeriadosObj As Feriados
        Dim objAppSolicitacoes As ValdaNoSolicitacoes
        Dim qtdeXmls As Long
        Dim MsgAux As String = ""
        Dim linha As Integer
        Dim Bloco As String

        ' Val of empty or non-numeric text is 0, which rejects it; the second test is a text
        ' comparison that relies on txtCODVER being kept at three digits, so "001" is rejected and
        ' "003" passes.
        If Val(txtCODVER.Text) = 0 Or txtCODVER.Text < "002" Then

            MsgBox("Número da Versão do Layout para o PVA Não Informado ou Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        ' A retification needs the previous receipt number, exactly 41 characters after trimming.
        If cmbTipoRemessa.Text.Substring(0, 1) = "1" Then

            If txtNUM_REC_ANTERI.Text.Trim.Length = 0 Then
                MsgBox("Nr. Recibo Escrituração Anterior Não Informadao Para a Geração de Arquivo de Retificação", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            If txtNUM_REC_ANTERI.Text.Trim.Length <> 41 Then
                MsgBox("Nr. Recibo Escrituração Anterior Inválido", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

        End If

        If cmbTipoRemessa.Text.Trim.Length = 0 Then
            MsgBox("Selecione Um Tipo de Remessa para o Arquivo", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If cmbUsuario.Text.Trim.Length = 0 Then
            MsgBox("Selecione Um Usuário Contabilista Para o Arquivo", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If txtEmail.Text.Trim.Length = 0 Then
            MsgBox("Email do Usuário Contabilista É Obrigatório.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Local mode needs a target path, and remote mode needs the operator e-mail checked just
        ' below.
        If txtArquivo.Text.Trim.Length = 0 And chkProcessamentoLocal.Checked = True Then
            MsgBox("Selecione Uma Pasta/Arquivo Para Ser Gerado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If chkProcessamentoLocal.Checked = False Then
            If txtEmailOperador.Text.Length = 0 Then
                MsgBox("Campo EMAIL OPERADOR é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' The late count is the days from the competence's first day to now, minus 8, minus the
        ' holidays that Feriados counts for that competence. For example, 90 days with 2 holidays
        ' gives 90 - 8 - 2 = 80, which is above 70, so the warning appears. The warning never
        ' stops the run.
        FeriadosObj = New Feriados(ConnectionStringMYGASGER, Diversos.ConnectionStringDB)
        If DateDiff(DateInterval.Day, CDate(txtCompetencia.Text), Now()) - 8 - FeriadosObj.ContaFeriadosPeriodo(CDate(txtCompetencia.Text)) > 70 Then
            MsgBox("Este arquivo está sendo gerado em atraso! De acordo com a Legislação o Registro 0900 será gerado devido a obrigatoriedade de apresentação deste Registro em arquivos após o Prazo regular de entrega.", MsgBoxStyle.OkOnly)
        End If

        ' The checks on documents, unsaved loss adjustments, event queries and tickets are skipped
        ' for no-movement files.
        If chkSemMovimento.Checked = False Then

            ' A non-blank result lists non-conforming documents in a dialog and stops the run.
            MsgErro = Funcoes.TrazInfoDocumentosNaoConformidade(True, True, "F", CaixaEntradaMatriz, Ano, Mes, TSPED, Diversos.ConnectionStringDB)

            If MsgErro.Trim.Length <> 0 Then

                frm = New frmMsg
                frm.TituloTela = "NÃO CONFORMIDADE DOS DOCUMENTOS PARA O PROCESSAMENTO"
                frm.Texto = MsgErro
                frm.ShowDialog()

                MsgBox("Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")

                Exit Sub

            End If

            ' Loss-adjustment documents that have not been saved block generation, and the
            ' returned text names them.
            Dim objDados As New Dados(Ano, Mes, CaixaEntrada)

            Retorno = objDados.TrazQtdeAjustePerdaSemSalvar("F", CaixaEntradaMatriz, Ano, Mes, Diversos.ConnectionStringDB)
            If Retorno.Trim.Length <> 0 Then
                MsgBox("Existem Documentos de Ajustes de Perda sem Estarem Salvos que Impedem a Geração do PVA:" & vbCrLf & vbCrLf & Retorno & vbCrLf & vbCrLf & "Processamento Não Permitido!", MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            End If

            ' NF-e documents that never had an event query also block generation; the returned
            ' list is shown with a heading line.
            NotasSemConsultaEventos = Funcoes.TrazQuaisDocumentosAindaSemConsultaEventos("F", CaixaEntradaMatriz, Ano, Mes, Diversos.ConnectionStringDB)
            If NotasSemConsultaEventos.Trim.Length <> 0 Then

                frm = New frmMsg
                frm.TituloTela = "NOTAS SEM CONSULTA DE EVENTOS"
                NotasSemConsultaEventos = "Existem NFEs Sem Nenhuma Consulta de Eventos ..." & vbCrLf & NotasSemConsultaEventos
                frm.Texto = NotasSemConsultaEventos
                frm.ShowDialog()

                MsgBox("O Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")

                Exit Sub

            End If

            If TSPED = "S" Then

                QtdeTicketsNaoExecutados = ""

                Dim tspedObj As New TORROREXFuncoes.TSPED

                ' Pending tickets for this centralizer, inbox, year and month block generation;
                ' the text returned is shown as it comes.
                QtdeTicketsNaoExecutados = tspedObj.TrazQtdeTicketsNaoExecutados("F", Diversos.IDCentralizador, CaixaEntradaMatriz, Ano, Mes, Diversos.ConnectionStringDB2)

                If QtdeTicketsNaoExecutados.Trim.Length <> 0 Then
                    MsgBox("Existem Tickets Não Executados que Impedem a Geração do PVA:" & vbCrLf & vbCrLf & QtdeTicketsNaoExecutados & vbCrLf & vbCrLf & "Processamento Não Permitido!", MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If

            End If

        End If

        Dim CaixaEntradaCod_CTA As String

        ' Turns the checkbox into the "S"/"N" flag that both the remote request and the local
        ' block writer receive.
        CaixaEntradaCod_CTA = "N"
        If chkLimparCOD_CTA.Checked Then CaixaEntradaCod_CTA = "S"

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        'Validando Dados Cadastrais do Participante
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim lsMunicipioErrado As String = ""
        Dim lsPaisErrado As String = ""

        ' Participant check: reads the participants referenced in this competence and builds three
        ' lists of missing city code, name and country.
        Try

        DB.ConnectionString = Diversos.ConnectionStringDB

        ' Uses the first connection string; Finally closes the reader and the connection even if
        ' the read fails partway.
        If DB.State = ConnectionState.Closed Then DB.Open()

        ' Selects participants whose cnpjcpf is longer than 11 characters and that appear in
        ' Fn_0150F for the inbox root, year and month. OleDb binds the three ? markers by
        ' position, so the parameters must be added root, Ano, Mes.
        SQL = "select Distinct COD_PART" & vbTab & "= p.cnpjcpf,"
        SQL &= vbTab & vbTab & "NOME" & vbTab & vbTab & "= p.razaosocial,"
        SQL &= vbTab & vbTab & "COD_MUN" & vbTab & vbTab & "= p.CodigoCidade,"
        SQL &= vbTab & vbTab & "COD_PAIS" & vbTab & "= p.CodigoPais"
        SQL &= " from Participante p"
        SQL &= " where exists (select 1 from Fn_0150F (?,?,?)  f"
        SQL &= " where p.cnpjcpf = f.COD_PART"
        SQL &= " AND len(p.cnpjcpf) > 11)"

        cmd.Connection = DB
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("?", Mid(CaixaEntradaMatriz, 1, 8))
        cmd.Parameters.AddWithValue("?", Ano)
        cmd.Parameters.AddWithValue("?", Mes)
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader()

        ' Each participant lands in at most one list: a missing city code wins over a missing
        ' name, and a missing name wins over a missing country. For example, a row lacking both
        ' city and country appears only under city.
        While RS.Read()

            If RS("COD_MUN").ToString().Trim.Length = 0 Then

                lsMunicipioErrado = lsMunicipioErrado & vbCrLf & RS("COD_PART").ToString().Trim + " - " + RS("NOME").ToString().Trim

            ElseIf RS("NOME").ToString().Trim.Length = 0 Then

                lsRazaoSocialParticipante = lsRazaoSocialParticipante + vbCrLf + RS("COD_PART").ToString().Trim

            ElseIf RS("COD_PAIS").ToString().Trim.Length = 0 Then

                lsPaisErrado = lsPaisErrado & vbCrLf & RS("COD_PART").ToString().Trim + " - " + RS("NOME").ToString().Trim

            End If

        End While

        RS.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' Leaves the shared connection pointed at the second connection string.
        DB.ConnectionString = Diversos.ConnectionStringDB2

        ' Any non-empty list produces one combined report and stops the run.
        If lsMunicipioErrado.Trim() <> "" Or lsRazaoSocialParticipante.Trim() <> "" Or lsPaisErrado.Trim() <> "" Then

            frm = New frmMsg
            frm.TituloTela = "INCONSISTÊNCIA NO CADASTRO DE PARTICIPANTES"

            Dim lsCorpo As String = ""

            If lsMunicipioErrado.Trim() <> "" Then

                lsMunicipioErrado = "Código de Município do Participante não está preenchido no cadastro: " + lsMunicipioErrado + vbCrLf
                lsCorpo = lsCorpo & lsMunicipioErrado + vbCrLf

            End If

            If lsPaisErrado.Trim() <> "" Then

                lsPaisErrado = "Código de Pais do Participante não está preenchido no cadastro: " + lsPaisErrado + vbCrLf
                lsCorpo = lsCorpo & vbCrLf & lsPaisErrado + vbCrLf

            End If

            If lsRazaoSocialParticipante.Trim() <> "" Then

                lsRazaoSocialParticipante = "Razão Social do Participante não está preenchido no cadastro: " + lsRazaoSocialParticipante + vbCrLf
                lsCorpo = lsCorpo & lsRazaoSocialParticipante + vbCrLf

            End If

            frm.Texto = lsCorpo
            frm.ShowDialog()

            MsgBox("O Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")

            Exit Sub

        End If


        '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim msgPergunta As String = ""
        '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

        If chkSomenteBlocoP.Checked = True Then

            ' Block P only takes precedence over no movement, and no movement takes precedence
            ' over the full-file question.
            msgPergunta = "Deseja Gerar o Arquivo PVA Somente Com o Bloco 'P' ?"

        Else

            If chkSemMovimento.Checked = True Then
                msgPergunta = "Deseja Gerar o Arquivo PVA com Movimento Zero ?"
            Else
                msgPergunta = "Deseja Gerar o Arquivo PVA relativo ao SPED Contribuicoes?"
            End If

        End If

        If txtArquivo.Text.Trim.Length = 0 And chkProcessamentoLocal.Checked = True Then
            MsgBox("Selecione Uma Pasta/Arquivo Para Ser Gerado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Answering No stops the run before any competence status or product check is touched.
        If MsgBox(msgPergunta, MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        ' ---------------------------------------------------------------
        ' Mudando o Parâmetro para SIM, INICIALIZA ATUALIZAÇAO DE CONTROLE DE COMPETENCIA
        ' ---------------------------------------------------------------
        If TSPED = "S" Then

            ' The competence status is updated before the product checks, so it is recorded even
            ' when a later check stops the run.
            Dim objTSPEDCompetencia As New TSPEDCompetencia(Diversos.ConnectionStringDB)

            objTSPEDCompetencia.AtualizaStatusAcaoCompetencia(CaixaEntrada, Ano, Mes, Diversos.UsuarioLogin, False, False, "")

        End If


        '-----------------------------------------------------------------------------------------
        ' Validação de Cadastro - Coerência
        '
        '                                          Validacao Entre Filiais NCM "B"
        '-----------------------------------------------------------------------------------------
        If TSPED <> "S" Then

            ' Without TSPED, two product checks run for files with movement: NCM coherence in the
            ' register, then NCM differing between branches. Either non-blank result is shown
            ' under its column header and stops the run.
            If chkSemMovimento.Checked = False And chkSomenteBlocoP.Checked = False Then

                cadProd = New CadProd

                Dim Ret As String = cadProd.ProcessaCoerenciaCadastro(Ano, Mes,
                                                                      Mid(CaixaEntradaMatriz, 1, 8), "", "F")

                If Ret.Trim.Length <> 0 Then

                    Dim frmRet As New frmMsg
                    frmRet.TituloTela = "INCOERÊNCIA DOS ITENS PARA O CADASTRO"

                    Dim CorpoEmail As String = ""

                    CorpoEmail &= vbCrLf & "COD_MOD - E/S   Caixa Entrada  - Produto"
                    CorpoEmail &= vbCrLf & "-------   ---   --------------   -------------------------"

                    Ret = "Produtos com NCM Divergentes ..." & vbCrLf & CorpoEmail & Ret

                    frmRet.Texto = Ret
                    frmRet.ShowDialog()

                    MsgBox("O Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")

                    Exit Sub

                End If


                '-----------------------------------------------------------------------------------------
                ' Validação de Cadastro - Coerência
                '
                '                                          Validacao Entre Filiais NCM "C"
                '-----------------------------------------------------------------------------------------

                Ret = cadProd.ProcessaCoerenciaCadastroNCM(Ano, Mes,
                                                           Mid(CaixaEntradaMatriz, 1, 8), "", "F")

                If Ret.Trim.Length <> 0 Then

                    Dim frmRet As New frmMsg
                    frmRet.TituloTela = "INCOERÊNCIA DOS ITENS DO CADASTRO ENTRE FILIAIS"

                    Dim CorpoEmail As String = ""

                    CorpoEmail &= vbCrLf & "CaixaEntrdada - Produto          - NCM "
                    CorpoEmail &= vbCrLf & "-------------   --------------   --------"

                    Ret = "Produtos com NCM Divergentes ENTRE AS FILIAIS..." & vbCrLf & CorpoEmail & Ret

                    frmRet.Texto = Ret
                    frmRet.ShowDialog()

                    MsgBox("O Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")

                    Exit Sub

                End If

            End If

        Else

            ' With TSPED, one check compares the register NCM against the bookkeeping. RetNCM goes
            ' into the call and is then passed to ExportSQL2XLS if the user accepts the Excel
            ' export.
            If chkSemMovimento.Checked = False And chkSomenteBlocoP.Checked = False Then

                cadProd = New CadProd

                Dim Ret As String = ""

                Dim CentroDistFiscal1 As String = Mid(CaixaEntradaMatriz, 1, 8)

                Dim RetNCM As String = ""
                Ret = cadProd.ProcessaOcorrenciaNCMDivergenteCadastro(Ano, Mes, CentroDistFiscal1, "", "F", RetNCM)

                If Ret.Trim.Length <> 0 Then

                    Dim frmRet As New frmMsg
                    frmRet.TituloTela = "INCOERÊNCIA DOS ITENS - CADASTRO vs ESCRITURAÇÃO"

                    Dim CorpoEmail As String = ""

                    CorpoEmail &= vbCrLf & "CaixaEntrada" & vbTab & "COD_ITEM" & vbTab & "COD_NCM" & vbTab & "    NCM_CADPROD" & vbTab & "  IND_OPER" & "  COD_MOD" & "   CFOP"
                    CorpoEmail &= vbCrLf & "-------------------------------------------------------------------------------------"

                    Ret = "Produtos com NCM Divergentes ..." & vbCrLf & CorpoEmail & Ret

                    frmRet.Texto = Ret
                    frmRet.ShowDialog()

                    Dim msgExport As String
                    msgExport = MsgBox("Deseja Exportar as Inconsistências para Excel ?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM")

                    If msgExport = MsgBoxResult.Yes Then

                        Funcoes.ExportSQL2XLS(Nothing, Diversos.ConnectionStringDB, "", RetNCM, False)

                    End If

                    ' Users whose AdminUser is not "2" stop here; for "2" the divergences are only
                    ' reported and generation continues.
                    If Diversos.AdminUser <> "2" Then

                        MsgBox("O Processamento Concluido!", MsgBoxStyle.Exclamation, "MENSAGEM")

                        Exit Sub

                    End If

                End If

            End If


        End If
        '-----------------------------------------------------------------------------------------
        ' Fim Validação de Cadastro - Coerência
        '-----------------------------------------------------------------------------------------

        If chkProcessamentoLocal.Checked = False Then

            ' Remote mode builds no file: it checks the open requests and inserts a PVA_FEDERAL
            ' request for another process to run.
            Try

                DB.ConnectionString = Diversos.ConnectionStringDB2

                If DB.State = ConnectionState.Closed Then DB.Open()

                Dim qtdeTarefasPendentes As Integer
                Dim qtdeTarefasPendentesGeral As Integer

                qtdeTarefasPendentes = 0
                qtdeTarefasPendentesGeral = 0

                ' Counts the open requests (Status 1 or 2) per task for this centralizer and
                ' inbox.
                SQL = "SELECT Tarefa, qtde = COUNT(*) FROM ValdaNoSolicitacoes (NOLOCK)"
                SQL &= " WHERE Status IN('1','2')"
                SQL &= " AND Centralizador=?"
                SQL &= " AND CaixaEntrada=?"
                SQL &= " GROUP BY Tarefa"

                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", Diversos.IDCentralizador)
                cmd.Parameters.AddWithValue("?", CaixaEntradaMatriz)
                cmd.CommandText = SQL
                RS = cmd.ExecuteReader()

                While RS.Read

                    ' PVA_FEDERAL rows add to the per-task count, and every row adds to the
                    ' overall count.
                    If RS("Tarefa").ToString().Trim = "PVA_FEDERAL" Then
                        qtdeTarefasPendentes += RS("qtde")
                    End If

                    qtdeTarefasPendentesGeral += RS("qtde")

                End While

                RS.Close()

                '----------------------------
                'Por Tarefa 
                '----------------------------
                If qtdeTarefasPendentes >= 1 Then
                    ' Any open PVA_FEDERAL request for this inbox blocks a second one.
                    MsgBox("PVA Federal deste Centralizador/Caixa de Entrada encontra-se em Processamento", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If

                '----------------------------
                'Por Geral 
                '----------------------------
                If qtdeTarefasPendentesGeral > 2 Then
                    ' More than 2 open requests of any task also block the run; for example, 3
                    ' open requests stop it and 2 do not.
                    MsgBox("Ja Existem " & qtdeTarefasPendentesGeral & " abertas para Este Centralizador/Caixa de Entrada", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If

                objAppSolicitacoes = New ValdaNoSolicitacoes

                ' The request carries the remittance code, the special-situation code, the
                ' receipt, the accountant data (CEP with the hyphen removed), the competence, the
                ' layout version and the COD_CTA flag. The origin "RFDGADGET" is what
                ' btnRefreshTarefa_Click filters on.
                objAppSolicitacoes.GravarSolicitacao("PVA_FEDERAL", "RFDGADGET", Diversos.IDCentralizador,
                                                     CaixaEntradaMatriz, "1", "", "", Mid(cmbIndSitEsp.Text, 1, 1),
                                                     txtNUM_REC_ANTERI.Text.Trim(),
                                                     txtNome.Text.ToUpper, txtCPF.Text, txtCRC.Text, txtCNPJ.Text, txtCEP.Text.Replace("-", ""), txtEndereco.Text.ToUpper, txtNro.Text, txtComplemento.Text, txtBairro.Text.ToUpper, txtTelefone.Text, txtFAX.Text, txtEmail.Text.ToLower, txtCodigoCidade.Text, "N", "", Diversos.ConnectionStringDB,
                                                     Ano, Mes, cmbTipoRemessa.Text.Substring(0, 1), txtCODVER.Text, CaixaEntradaCod_CTA, txtEmailOperador.Text.ToLower, Diversos.UsuarioLogin.ToUpper, "", "", ConnectionStringMYGASGER, Diversos.ServidorLocalRemoto, CompetenciaAntiga)

                ' Refreshes the grid so the new request shows, and saves the operator e-mail that
                ' remote mode restores on its next switch.
                btnRefreshTarefa_Click(sender, e)

                My.Settings.UltimoEmailOperador = txtEmailOperador.Text
                My.Settings.Save()

                Exit Sub

            Catch ex As OleDbException
                MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                If DB.State = ConnectionState.Open Then DB.Close()
            End Try

        Else

            'Verificando se o Arquivo Existe Para Poder Excluir
            Try

                ' An existing target file is deleted first; if the delete fails, for example
                ' because the file is open elsewhere, the run stops.
                If File.Exists(txtArquivo.Text.Trim) = True Then
                    File.Delete(txtArquivo.Text.Trim())
                End If

            Catch ex As Exception
                MsgBox("Erro ao Excluir o Arquivo " & txtArquivo.Text.Trim & " Existente! Verifique se o mesmo não se encontra Aberto Por Outro Programa", MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            End Try

            '--------------
            ' Processsamento
            '--------------
            lblStatusGeral.Text = "Status: Processando a Coerência de Cadastro ..."
            Application.DoEvents()

            lblStatusGeral.Text = "Status: Data/Hora Inicio: " & Format(Now(), "dd/MM/yyyy HH:mm:ss")
            Application.DoEvents()

            ' This branch only runs in local mode, so the generator always receives True here.
            objAppGerarTXTFederal = New ValdaNo.ValdaNoGerarTXTFederal(chkProcessamentoLocal.Checked)

            Dim Processou As Boolean = False

            ' No-movement and block-P-only files are written by a single call, and the block grid
            ' is left untouched.
            If chkSemMovimento.Checked = True Or chkSomenteBlocoP.Checked = True Then

                Processou = objAppGerarTXTFederal.MontaArquivoSemMovimento(Diversos.ConnectionStringDB,
                                                                           txtArquivo.Text.Trim(),
                                                                           CaixaEntradaMatriz,
                                                                           Ano,
                                                                           Mes,
                                                                           cmbTipoRemessa.Text.Substring(0, 1),
                                                                           Mid(cmbIndSitEsp.Text, 1, 1),
                                                                           txtNUM_REC_ANTERI.Text,
                                                                           txtCODVER.Text,
                                                                           txtNome.Text,
                                                                           txtCPF.Text,
                                                                           txtCRC.Text,
                                                                           txtCNPJ.Text,
                                                                           txtCEP.Text.Replace("-", ""),
                                                                           txtEndereco.Text,
                                                                           txtNro.Text,
                                                                           txtComplemento.Text,
                                                                           txtBairro.Text,
                                                                           txtTelefone.Text,
                                                                           txtFAX.Text,
                                                                           txtEmail.Text,
                                                                           txtCodigoCidade.Text,
                                                                           chkSomenteBlocoP.Checked,
                                                                           "TORROREXGadget")
            Else

                ' Full file: the blocks are written in grid order, and each row is marked bold
                ' blue while it runs; DoEvents repaints the grid between the long calls.
                For linha = 0 To dgv.Rows.Count - 1

                    dgv.Rows(linha).DefaultCellStyle.Font = New Font(dgv.Font, FontStyle.Bold)
                    dgv.Rows(linha).DefaultCellStyle.ForeColor = Color.Blue
                    dgv.Rows(linha).Cells("Status").Value = "Processando..."
                    ' Takes the block code from the first character of the label built by
                    ' MontarGridProcessamentoLocal.
                    Bloco = dgv.Rows(linha).Cells("Bloco").Value.ToString.Substring(0, 1)
                    Application.DoEvents()

                    ' Reset for each block, then read after the call as that block's record count
                    ' and error text.
                    qtdeXmls = 0
                    MsgAux = ""
                    Processou = objAppGerarTXTFederal.GeraLinhasBloco(Diversos.ServidorLocalRemoto,
                                                                      Diversos.ConnectionStringDB,
                                                                      txtArquivo.Text.Trim(),
                                                                      CaixaEntradaMatriz,
                                                                      Ano,
                                                                      Mes,
                                                                      Bloco,
                                                                      qtdeXmls,
                                                                      MsgAux, cmbTipoRemessa.Text.Substring(0, 1),
                                                                      Mid(cmbIndSitEsp.Text, 1, 1),
                                                                      txtNUM_REC_ANTERI.Text,
                                                                      txtCODVER.Text,
                                                                      txtNome.Text,
                                                                      txtCPF.Text,
                                                                      txtCRC.Text,
                                                                      txtCNPJ.Text,
                                                                      txtCEP.Text.Replace("-", ""),
                                                                      txtEndereco.Text,
                                                                      txtNro.Text,
                                                                      txtComplemento.Text,
                                                                      txtBairro.Text,
                                                                      txtTelefone.Text, txtFAX.Text, txtEmail.Text, CaixaEntradaCod_CTA, txtCodigoCidade.Text, chkProcessamentoLocal.Checked)

                    ' A failed block leaves the later blocks unprocessed; with TSPED, its error
                    ' text is stored through ProcessarMaloteEntrega.
                    If Processou = False Then

                        dgv.Rows(linha).Cells("Status").Value = "ERRO: "

                        MsgBox(MsgAux, MsgBoxStyle.Critical, "MENSAGEM")

                        '-----------------------------------------------------------------
                        ' Registra o Erro na Tabela Para Poder Reproduzir a Tarefa
                        '-----------------------------------------------------------------
                        If TSPED = "S" Then

                            Dim MaloteObj As New TSPEDMalote(ConnectionStringMYGASGER, "")

                            MaloteObj.ProcessarMaloteEntrega(CaixaEntradaMatriz, Ano, Mes, "EFDC", MsgAux, My.Settings.UsuarioLogin)

                        End If

                        Exit Sub

                    End If

                    dgv.Rows(linha).DefaultCellStyle.Font = New Font(dgv.Font, FontStyle.Regular)
                    ' For example, a block that returns 120 shows "Concluído -> 120 reg.".
                    dgv.Rows(linha).Cells("Status").Value = "Concluído -> " & qtdeXmls & " reg."

                Next

            End If

            ' Block-P-only runs get the generic message, because chkSomenteBlocoP keeps
            ' chkSemMovimento cleared.
            If chkSemMovimento.Checked = True Then
                MsgBox("Arquivo Sem Movimento Gerado Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Else

                MsgBox("Arquivo Gerado Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

            End If

            '------------------------------------------------------
            ' Processando o Controle de Solicitação de Divergência
            '------------------------------------------------------
            If TSPED = "S" Then

                ' With TSPED, the delivery is recorded after the message with an empty error text.
                Dim MaloteObj As New TSPEDMalote(ConnectionStringMYGASGER, "")

                MaloteObj.ProcessarMaloteEntrega(CaixaEntradaMatriz, Ano, Mes, "EFDC", "", My.Settings.UsuarioLogin)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Picks the target .TXT path; cancelling clears txtArquivo and shows a warning, so the
    ''' empty-path check in execution will stop a later run.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Dim Arquivo As String = ""

        sfd.DefaultExt = "TXT"
        sfd.Filter = "(texto)|*.TXT"

        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then

            Arquivo = sfd.FileName

        Else

            Arquivo = ""

        End If

        If Arquivo.Trim.Length = 0 Then
            MsgBox("Nenhuma Pasta/Arquivo Para Geração do Arquivo EFD do SPED Fiscal Foi Informado!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        txtArquivo.Text = Arquivo

    End Sub

    ''' <summary>
    ''' Fills the accountant fields from the selected user, first found by name and then loaded in
    ''' full; if either lookup fails, the fields keep their earlier values.
    ''' </summary>
    Private Sub cmbUsuario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUsuario.SelectedIndexChanged

        If cmbUsuario.Text.Trim.Length = 0 Then Exit Sub

        Dim Usuario As New Usuarios(Diversos.UsuarioLogin)

        Usuario.DB.ConnectionString = Diversos.ConnectionStringDB

        Usuario.Nome = cmbUsuario.Text

        If Usuario.SelectRegistroNome() = False Then Exit Sub

        If Usuario.SelectRegistro() = False Then Exit Sub

        txtNome.Text = Usuario.Nome

        txtEmail.Text = Usuario.Email

        txtEndereco.Text = Usuario.Endereco
        txtBairro.Text = Usuario.Bairro
        txtComplemento.Text = Usuario.Complemento
        txtNro.Text = Usuario.Nro
        txtCEP.Text = Usuario.CEP

        txtCRC.Text = Usuario.CRC
        txtCPF.Text = Usuario.CPF

        txtCodigoCidade.Text = Usuario.CodigoCidade
        txtCidade.Text = Usuario.Cidade
        txtCodigoCidade.Text = Usuario.CodigoCidade
        txtCidade.Text = Usuario.Cidade

        txtUF.Text = Usuario.UF

        txtCNPJ.Text = Usuario.CNPJContabilista
        txtTelefone.Text = Usuario.TelefoneContabilista
        txtFAX.Text = Usuario.FAXContabilista

    End Sub

    ''' <summary>
    ''' Sets Ano, Mes and the layout version from the competence. The fixed-width yyyyMM text
    ''' compares correctly as a string, and later thresholds overwrite earlier ones: below "201207"
    ''' gives 002, then 003, from "201806" 004, from "201901" 005, and from "202001" 006.
    ''' </summary>
    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged

        Mes = Format(txtCompetencia.Value.Month, "00")

        Ano = Format(txtCompetencia.Value.Year, "0000")

        txtCODVER.Text = "002"

        Dim Competencia As String = Format(Me.txtCompetencia.Value, "yyyyMM")

        If Competencia >= "201207" Then

            txtCODVER.Text = "003"

            If Competencia >= "201806" Then
                txtCODVER.Text = "004"
            End If

            If Competencia >= "201901" Then
                txtCODVER.Text = "005"
            End If

            If Competencia >= "202001" Then
                txtCODVER.Text = "006"
            End If

        End If

    End Sub

    Private Sub txtCODVER_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCODVER.TextChanged
        ' Keeps the version at three digits: "3" becomes "003", and "12abc" becomes "012" because
        ' Val stops at the first non-digit.
        txtCODVER.Text = Format(Val(txtCODVER.Text), "000")
    End Sub

    ''' <summary>
    ''' Block P only excludes no movement and forces local mode, which also rebuilds the block grid.
    ''' </summary>
    Private Sub chkSomenteBlocoP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSomenteBlocoP.CheckedChanged
        If chkSomenteBlocoP.Checked = True Then
            chkSemMovimento.Checked = False
            chkProcessamentoLocal.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' No movement forces local mode and locks the local checkbox until no movement is cleared
    ''' again.
    ''' </summary>
    Private Sub chkSemMovimento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSemMovimento.CheckedChanged
        If chkSemMovimento.Checked = True Then
            chkSomenteBlocoP.Checked = False
            chkProcessamentoLocal.Checked = True
            chkProcessamentoLocal.Enabled = False
        Else
            chkProcessamentoLocal.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both modes reuse dgv. Local mode builds the block grid, shows the status label and clears
    ''' the operator e-mail. Remote mode loads the request grid, shows the refresh, redo and history
    ''' controls, clears block P only and restores the last operator e-mail.
    ''' </summary>
    Private Sub chkProcessamentoLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProcessamentoLocal.CheckedChanged

        If chkProcessamentoLocal.Checked = True Then

            lblStatusGeral.Visible = True
            btnRefreshTarefa.Visible = False
            chkHistTarefa.Visible = False

            btnRefazerTarefa.Visible = False

            MontarGridProcessamentoLocal()

            txtEmailOperador.Enabled = False

            txtEmailOperador.Text = ""

        Else

            lblStatusGeral.Visible = False
            btnRefreshTarefa.Visible = True

            btnRefazerTarefa.Visible = True
            btnRefazerTarefa.Enabled = False

            chkHistTarefa.Visible = True
            chkHistTarefa.Checked = False

            btnRefreshTarefa_Click(sender, e)

            txtEmailOperador.Enabled = True

            chkSomenteBlocoP.Checked = False

            txtEmailOperador.Text = My.Settings.UltimoEmailOperador.Trim

        End If

    End Sub

    ''' <summary>
    ''' Formats the request grid; it indexes columns by name, so callers run it only after binding
    ''' has produced columns.
    ''' </summary>
    Private Sub FormataDataGridView()

        With dgv
            .Columns("IDSolicitacao").HeaderText = "IDSolicitacao"
            .Columns("DataHora").HeaderText = "Data Hora"
            .Columns("Tarefa").HeaderText = "Tarefa"
            .Columns("Status").HeaderText = "Status"
            .Columns("DataHoraStatus").HeaderText = "Data Hora Status"
            .Columns("Mensagem").HeaderText = "Mensagem"
        End With

        dgv.DefaultCellStyle.NullValue = ""

        Dim i As Integer
        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next i

        '>> Quebra linha automática
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        '>> Zebrar Cor do GRID
        Dim CorIntercalada As New DataGridViewCellStyle
        CorIntercalada.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = CorIntercalada

        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        dgv.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Lists PVA_FEDERAL requests with origin RFDGADGET for this centralizer and inbox, oldest
    ''' first, with the status text added, for example "3-Com Erro". Without history only open
    ''' requests (1 and 2) appear; with history, every request of the current Ano and Mes appears.
    ''' </summary>
    Private Sub btnRefreshTarefa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshTarefa.Click

        Dim ds As DataSet
        Dim da As OleDbDataAdapter

        Try

            dgv.Columns.Clear()

            ' The connection is closed before the string changes, since an open OleDbConnection
            ' rejects a new connection string.
            If DB.State = ConnectionState.Open Then DB.Close()

            cmd.Connection = DB

            DB.ConnectionString = ConnectionStringMYGASGER

            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.Parameters.Clear()

            SQL = "SELECT"
            SQL &= " IDSolicitacao,"
            SQL &= " DataHora,"
            SQL &= " Tarefa,"
            SQL &= " Status         =   Status + CASE"
            SQL &= "                        WHEN Status=1 THEN '-Solicitado'"
            SQL &= "                        WHEN Status=2 THEN '-Em Andamento'"
            SQL &= "                        WHEN Status=3 THEN '-Com Erro'"
            SQL &= "                        WHEN Status=4 THEN '-Sucesso'"
            SQL &= "                        WHEN Status=8 THEN '-Abortado'"
            SQL &= "                        WHEN Status=9 THEN '-Cancelado'"
            SQL &= "                    END,"
            SQL &= " DataHoraStatus,"
            SQL &= " Mensagem = isnull(MsgErro,'')"

            SQL &= " FROM ValdaNoSolicitacoes (NOLOCK)"

            SQL &= " WHERE OrigemSolicitacao='RFDGADGET'"
            SQL &= " and Tarefa = 'PVA_FEDERAL'"

            If chkHistTarefa.Checked = False Then

                SQL &= " and Status IN('1','2')"

            Else

                ' Parameters are added in the same order as their ? markers are appended, as
                ' positional binding requires.
                SQL &= " and Ano = ?"
                cmd.Parameters.AddWithValue("?", Ano)
                SQL &= " and Mes = ?"
                cmd.Parameters.AddWithValue("?", Mes)

            End If

            SQL &= " AND Centralizador=?"
            cmd.Parameters.AddWithValue("?", Diversos.IDCentralizador)
            SQL &= " AND CaixaEntrada=?"
            cmd.Parameters.AddWithValue("?", CaixaEntradaMatriz)

            SQL &= " ORDER BY DataHora"

            cmd.CommandText = SQL
            ds = New DataSet

            da = New OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            dgv.DataSource = ds
            dgv.DataMember = "Tabela"

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        ' A failed query leaves no columns, and the formatting is skipped in that case.
        If dgv.Columns.Count > 0 Then
            FormataDataGridView()
        End If

    End Sub

    ''' <summary>
    ''' Puts the selected request back to status 1 with its error cleared, so it is queued again;
    ''' dgv_CellContentClick enables this button only for rows whose status starts with "3".
    ''' </summary>
    Private Sub btnRefazerTarefa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefazerTarefa.Click

        If MsgBox("Deseja alterar o(s) status(s) do(s) registro(s) para 1-Solicitado?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Try

            If DB.State = ConnectionState.Open Then DB.Close()

            cmd.Connection = DB

            DB.ConnectionString = ConnectionStringMYGASGER
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim idSolicitacao As String

            ' Relies on the single full-row selection to give exactly one chosen row.
            idSolicitacao = dgv.SelectedRows(0).Cells("IDSolicitacao").Value.ToString.Trim()

            SQL = "UPDATE ValdaNoSolicitacoes SET"
            SQL &= " Status='1',"
            SQL &= " MsgErro = '',"
            SQL &= " DataHoraStatus= GETDATE()"
            SQL &= " WHERE IDSolicitacao=?"

            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("?", idSolicitacao)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        If dgv.Columns.Count > 0 Then
            FormataDataGridView()
        End If

    End Sub

    ''' <summary>
    ''' Turning history off disables redo and reloads only the open requests; turning it on waits
    ''' for the refresh button.
    ''' </summary>
    Private Sub chkHistTarefa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHistTarefa.CheckedChanged

        If chkHistTarefa.Checked = False Then
            btnRefazerTarefa.Enabled = False
            btnRefreshTarefa_Click(sender, e)
        End If

    End Sub


    ''' <summary>
    ''' Any click first disables redo; header clicks (row -1) end there, and only rows whose status
    ''' starts with "3" (error) enable it again.
    ''' </summary>
    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

        btnRefazerTarefa.Enabled = False

        If e.RowIndex < 0 Then Exit Sub

        If Mid(dgv.Rows(e.RowIndex).Cells("Status").Value.ToString.Trim(), 1, 1) = "3" Then
            btnRefazerTarefa.Enabled = True
        End If

    End Sub


End Class
