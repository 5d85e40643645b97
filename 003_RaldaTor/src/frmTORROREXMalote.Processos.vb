' Loads and saves the per-document settings of the "P" group (codes USU, CAT, PRD, MFST, RPRD,
' SPK, EMLT, GCD and CIAP) for the inbox held in CaixaEntrada, using a TSPEDMalote object built
' from the two connection strings. RefreshProcessos fills each code's executor combo, origin combo
' and detail box, and the shared day-limit box. SalvarProcessos calls ConsistenciasProcessos,
' which sets the form's Salvar* flags and checks that each started code is complete. It then
' writes each flagged code through one connection, one command and one transaction, committing
' only after all of them.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO.File
Imports System.Web.UI.WebControls
Imports System.Web

Partial Public Class frmTORROREXMalote
    Inherits System.Windows.Forms.Form

#Region "Variaveis da classe"

    'Variaveis da classe

#End Region

#Region "Tabela Malote Malote"

    'Atualizar Registros
    Private Sub RefreshProcessos()

        'Cria o Objeto que contém as propriedades e metodos da Solicitação
        Dim tSPEDMalote As New TSPEDMalote(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)

        'Propriedades e Métodos
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "USU")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            ' One TSPEDMalote instance is reused for every code, and its properties are read right
            ' after each PopularTabelaMalote call, before the next call. The single
            ' txtDiaLimiteProcessos box is overwritten by every code that returns a nonblank day.
            ' For example, if USU gives "10", CAT gives "" and PRD gives "5", and the later codes
            ' give "", the box ends at 5.
            Me.txtDiaLimiteProcessos.Text = tSPEDMalote.DiaLimite
        End If


        ' Detalhamento is copied unconditionally, so a blank value from the store clears whatever
        ' the box held before.
        Me.txtDetalhamentoUSU.Text = tSPEDMalote.Detalhamento
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorUSU, "P", "USU", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoUSU, "P", "USU")

        ' FindString matches case-insensitively on the start of an item's text and returns -1 when
        ' nothing matches, which leaves no item selected. So a stored "Cli" would select an item
        ' "Cliente".
        Me.cmbExecutorUSU.SelectedIndex = Me.cmbExecutorUSU.FindString(tSPEDMalote.Executor)
        ' Removes an empty item from the origin list if one is there, so index 0 in the next step
        ' is the first real option.
        Me.cmbOrigemInformacaoUSU.Items.Remove("")


        'Aqui tem que realmente dar o VALOR que esta armazenado no BD atraves de sua propriedade.
        Me.cmbOrigemInformacaoUSU.SelectedIndex = 0

        ' These Text assignments come after the index assignments, so for USU the stored executor
        ' and origin are applied last, over the FindString result and the index-0 default.
        Me.cmbExecutorUSU.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoUSU.Text = tSPEDMalote.OrigemInformacao


        ' For CAT and the codes after it, the order is reversed: Text is set first and the
        ' FindString index afterwards, so the final selection is whatever FindString finds.
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "CAT")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            ' Overwrites any day shown by USU when CAT's own day is nonblank.
            Me.txtDiaLimiteProcessos.Text = tSPEDMalote.DiaLimite
        End If

        ' Each code has its own detail box, so unlike the day limit, these values do not overwrite
        ' one another.
        Me.txtDetalhamentoCAT.Text = tSPEDMalote.Detalhamento
        ' The executor combo is filled per code and also depends on TipoClienteGestaoEmalote, so
        ' the same stored executor can be offered for one client type and absent for another.
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorCAT, "P", "CAT", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoCAT, "P", "CAT")
        ' Sets the text before the lists are searched. If FindString below returns -1, the combo
        ' ends with no item selected.
        Me.cmbExecutorCAT.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoCAT.Text = tSPEDMalote.OrigemInformacao

        Me.cmbExecutorCAT.SelectedIndex = Me.cmbExecutorCAT.FindString(tSPEDMalote.Executor)
        Me.cmbOrigemInformacaoCAT.SelectedIndex = Me.cmbOrigemInformacaoCAT.FindString(tSPEDMalote.OrigemInformacao)

        ' PRD follows the same load-then-read sequence as CAT.
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "PRD")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            ' As above, a nonblank PRD day replaces the one shown so far.
            Me.txtDiaLimiteProcessos.Text = tSPEDMalote.DiaLimite
        End If

        Me.txtDetalhamentoPRD.Text = tSPEDMalote.Detalhamento
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorPRD, "P", "PRD", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoPRD, "P", "PRD")
        Me.cmbExecutorPRD.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoPRD.Text = tSPEDMalote.OrigemInformacao

        Me.cmbExecutorPRD.SelectedIndex = Me.cmbExecutorPRD.FindString(tSPEDMalote.Executor)
        Me.cmbOrigemInformacaoPRD.SelectedIndex = Me.cmbOrigemInformacaoPRD.FindString(tSPEDMalote.OrigemInformacao)

        ' MFST is loaded with the same steps as CAT.
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "MFST")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            Me.txtDiaLimiteProcessos.Text = tSPEDMalote.DiaLimite
        End If

        Me.txtDetalhamentoMFST.Text = tSPEDMalote.Detalhamento
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorMFST, "P", "MFST", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoMFST, "P", "MFST")
        Me.cmbExecutorMFST.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoMFST.Text = tSPEDMalote.OrigemInformacao

        Me.cmbExecutorMFST.SelectedIndex = Me.cmbExecutorMFST.FindString(tSPEDMalote.Executor)
        Me.cmbOrigemInformacaoMFST.SelectedIndex = Me.cmbOrigemInformacaoMFST.FindString(tSPEDMalote.OrigemInformacao)


        ' RPRD is loaded with the same steps as CAT.
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "RPRD")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            Me.txtDiaLimiteProcessos.Text = tSPEDMalote.DiaLimite
        End If

        Me.txtDetalhamentoRPRD.Text = tSPEDMalote.Detalhamento
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorRPRD, "P", "RPRD", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoRPRD, "P", "RPRD")
        Me.cmbExecutorRPRD.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoRPRD.Text = tSPEDMalote.OrigemInformacao

        Me.cmbExecutorRPRD.SelectedIndex = Me.cmbExecutorRPRD.FindString(tSPEDMalote.Executor)
        Me.cmbOrigemInformacaoRPRD.SelectedIndex = Me.cmbOrigemInformacaoRPRD.FindString(tSPEDMalote.OrigemInformacao)

        ' SPK is loaded with the same steps as CAT.
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "SPK")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            Me.txtDiaLimiteProcessos.Text = tSPEDMalote.DiaLimite
        End If

        Me.txtDetalhamentoSPK.Text = tSPEDMalote.Detalhamento
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorSPK, "P", "SPK", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoSPK, "P", "SPK")
        Me.cmbExecutorSPK.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoSPK.Text = tSPEDMalote.OrigemInformacao

        Me.cmbExecutorSPK.SelectedIndex = Me.cmbExecutorSPK.FindString(tSPEDMalote.Executor)
        Me.cmbOrigemInformacaoSPK.SelectedIndex = Me.cmbOrigemInformacaoSPK.FindString(tSPEDMalote.OrigemInformacao)

        ' EMLT follows the USU order instead: index by FindString, removal of the empty origin
        ' item, index 0, then the stored text last.
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "EMLT")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            Me.txtDiaLimiteProcessos.Text = tSPEDMalote.DiaLimite
        End If

        Me.txtDetalhamentoEMLT.Text = tSPEDMalote.Detalhamento
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorEMLT, "P", "EMLT", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoEMLT, "P", "EMLT")

        Me.cmbExecutorEMLT.SelectedIndex = Me.cmbExecutorEMLT.FindString(tSPEDMalote.Executor)
        ' Same removal as for USU, done before index 0 is chosen.
        Me.cmbOrigemInformacaoEMLT.Items.Remove("")

        'Aqui tem que realmente dar o VALOR que esta armazenado no BD atraves de sua propriedade.
        Me.cmbOrigemInformacaoEMLT.SelectedIndex = 0

        ' Applied after the index assignments, so the stored EMLT values are the last ones set.
        Me.cmbExecutorEMLT.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoEMLT.Text = tSPEDMalote.OrigemInformacao

        ' GCD is loaded with the same steps as CAT.
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "GCD")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            ' GCD is the last code that writes to txtDiaLimiteProcessos in this method.
            Me.txtDiaLimiteProcessos.Text = tSPEDMalote.DiaLimite
        End If

        Me.txtDetalhamentoGCD.Text = tSPEDMalote.Detalhamento
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorGCD, "P", "GCD", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoGCD, "P", "GCD")
        Me.cmbExecutorGCD.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoGCD.Text = tSPEDMalote.OrigemInformacao

        Me.cmbExecutorGCD.SelectedIndex = Me.cmbExecutorGCD.FindString(tSPEDMalote.Executor)
        Me.cmbOrigemInformacaoGCD.SelectedIndex = Me.cmbOrigemInformacaoGCD.FindString(tSPEDMalote.OrigemInformacao)

        ' CIAP is loaded last.
        tSPEDMalote.PopularTabelaMalote(CaixaEntrada, "P", "CIAP")

        'Dia Limite é Zero entao nao apresenta, caso seja retornado diferente de zero apresenta
        If tSPEDMalote.DiaLimite.Trim.Length > 0 Then
            ' CIAP's day goes to txtDiaLimiteEntregas rather than txtDiaLimiteProcessos, but the
            ' save below sends txtDiaLimiteProcessos for CIAP as well.
            Me.txtDiaLimiteEntregas.Text = tSPEDMalote.DiaLimite
        End If

        ' CIAP's remaining fields follow the CAT order: text first, then the FindString index.
        Me.txtDetalhamentoCIAP.Text = tSPEDMalote.Detalhamento
        tSPEDMalote.PopularComboExecutor(Me.cmbExecutorCIAP, "P", "CIAP", Me.TipoClienteGestaoEmalote)
        tSPEDMalote.PopularComboOrigemInformacao(Me.cmbOrigemInformacaoCIAP, "P", "CIAP")
        Me.cmbExecutorCIAP.Text = tSPEDMalote.Executor
        Me.cmbOrigemInformacaoCIAP.Text = tSPEDMalote.OrigemInformacao

        Me.cmbExecutorCIAP.SelectedIndex = Me.cmbExecutorCIAP.FindString(tSPEDMalote.Executor)
        Me.cmbOrigemInformacaoCIAP.SelectedIndex = Me.cmbOrigemInformacaoCIAP.FindString(tSPEDMalote.OrigemInformacao)

    End Sub

#End Region

#Region "Salvar e Consistencias da Tabela Malote"

    ''' <summary>
    ''' Saves every code that ConsistenciasProcessos flagged, each with the same day value, inside
    ''' one database transaction on Me.DB using the DB2 connection string.
    ''' </summary>
    Private Sub SalvarProcessos()

        'Proteção Formulário está no Servidor Histórico
        If Me.MySettingsEstaServidorHistorico = "S" Then
            ' The form refuses to write when it is connected to the historical database; no
            ' connection or transaction is opened in that case.
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        'Cria o Objeto que contém as propriedades e metodos da Solicitação
        Dim tSPEDMalote As New TSPEDMalote(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)

        'Popular propriedades da classe
        Me.DB.ConnectionString = MySettingsConnectionStringDB2
        ' The shared command gets the connection here and the transaction below. Every
        ' SalvarTabelaMalote call receives DB and cmd, so all writes run inside objTran.
        Me.cmd.Connection = DB

        ' The connection opens only when it is closed, so an already-open DB is reused.
        Try
            'Abrir Conexão
            If Me.DB.State = ConnectionState.Closed Then Me.DB.Open()

            'Iniciar Transação
            Me.objTran = DB.BeginTransaction()

            'Atribuir Transação ao Objeto Command(cmd)
            cmd.Transaction = Me.objTran

            'Consistencia Dia Limite Executor e Origem da Informação
            If Not ConsistenciasProcessos() Then Exit Sub

            ' Val and CInt read the day text differently. Text that is not numeric, such as "5x",
            ' is rejected by the check before any save. "15.5" passes as 15.5 and is
            ' stored as 16, because CInt rounds halves to even.
            If Me.SalvarCAT Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "CAT", _
                                                  Me.cmbExecutorCAT.Text, _
                                                  Me.cmbOrigemInformacaoCAT.Text, _
                                                  Me.txtDetalhamentoCAT.Text, _
                                                  CInt(Me.txtDiaLimiteProcessos.Text), _
                                                  Me.MySettingsUsuarioLogin)

            ' Each code is saved only if its Salvar flag was set by the check. With all combos
            ' empty and a valid day, no save runs, yet the commit and the success message below
            ' still happen.
            If Me.SalvarPRD Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "PRD", _
                                                  Me.cmbExecutorPRD.Text, _
                                                  Me.cmbOrigemInformacaoPRD.Text, _
                                                  Me.txtDetalhamentoPRD.Text, _
                                                  CInt(Me.txtDiaLimiteProcessos.Text), _
                                                  Me.MySettingsUsuarioLogin)

            ' The save order differs from the load order above. Only the set of flagged codes
            ' matters, since a single commit covers them all.
            If Me.SalvarUSU Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "USU", _
                                                  Me.cmbExecutorUSU.Text, _
                                                  Me.cmbOrigemInformacaoUSU.Text, _
                                                  Me.txtDetalhamentoUSU.Text, _
                                                  CInt(Me.txtDiaLimiteProcessos.Text), _
                                                  Me.MySettingsUsuarioLogin)

            ' Every code passes the same CInt of txtDiaLimiteProcessos, so one day limit applies
            ' to all codes saved together.
            If Me.SalvarMFST Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "MFST", _
                                                   Me.cmbExecutorMFST.Text, _
                                                   Me.cmbOrigemInformacaoMFST.Text, _
                                                   Me.txtDetalhamentoMFST.Text, _
                                                   CInt(Me.txtDiaLimiteProcessos.Text), _
                                                   Me.MySettingsUsuarioLogin)

            ' RPRD is saved with the same parameters as the others.
            If Me.SalvarRPRD Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "RPRD", _
                                                    Me.cmbExecutorRPRD.Text, _
                                                    Me.cmbOrigemInformacaoRPRD.Text, _
                                                    Me.txtDetalhamentoRPRD.Text, _
                                                    CInt(Me.txtDiaLimiteProcessos.Text), _
                                                    Me.MySettingsUsuarioLogin)

            ' SPK is saved with the same parameters as the others.
            If Me.SalvarSPK Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "SPK", _
                                                    Me.cmbExecutorSPK.Text, _
                                                    Me.cmbOrigemInformacaoSPK.Text, _
                                                    Me.txtDetalhamentoSPK.Text, _
                                                    CInt(Me.txtDiaLimiteProcessos.Text), _
                                                    Me.MySettingsUsuarioLogin)

            ' EMLT is saved with the same parameters as the others.
            If Me.SalvarEMLT Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "EMLT", _
                                                    Me.cmbExecutorEMLT.Text, _
                                                    Me.cmbOrigemInformacaoEMLT.Text, _
                                                    Me.txtDetalhamentoEMLT.Text, _
                                                    CInt(Me.txtDiaLimiteProcessos.Text), _
                                                    Me.MySettingsUsuarioLogin)

            ' GCD is saved with the same parameters as the others.
            If Me.SalvarGCD Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "GCD", _
                                                    Me.cmbExecutorGCD.Text, _
                                                    Me.cmbOrigemInformacaoGCD.Text, _
                                                    Me.txtDetalhamentoGCD.Text, _
                                                    CInt(Me.txtDiaLimiteProcessos.Text), _
                                                    Me.MySettingsUsuarioLogin)

            'CIAP = Controle_de_Crédito_de_ICMS_do_Ativo_Permanente
            If Me.SalvarCIAP Then tSPEDMalote.SalvarTabelaMalote(Me.DB, cmd, Me.CaixaEntrada, "P", "CIAP", _
                                                        Me.cmbExecutorCIAP.Text, _
                                                        Me.cmbOrigemInformacaoCIAP.Text, _
                                                        Me.txtDetalhamentoCIAP.Text, _
                                                        CInt(Me.txtDiaLimiteProcessos.Text), _
                                                        Me.MySettingsUsuarioLogin)
            'Commit Transação
            Me.objTran.Commit()

            ' Shown only after Commit returns, so the message means every flagged code was written
            ' in the one transaction.
            MsgBox("Registros Salvos Com Sucesso!", vbInformation, "MENSAGEM")

        Catch ex As OleDbException

            'Se Der Erro Rollback
            If Me.DB.State = ConnectionState.Open Then
                ' On a database error, the writes already sent are undone together, so a failure
                ' in a later code also discards the earlier codes of the same save.
                Me.objTran.Rollback()
                Me.DB.Close()
            End If

            ' Database errors are reported with the "Aviso do Banco de Dados" prefix, which tells
            ' them apart from other errors.
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")


        Catch ex As Exception

            ' Other exceptions only show the message here; the connection is closed in Finally.
            MsgBox("Erro: " & ex.Message, vbCritical, "MENSAGEM")

        Finally

            ' Runs on every path, including Exit Sub and both catches, so the form never leaves DB
            ' open after a save attempt.
            If Me.DB.State = ConnectionState.Open Then Me.DB.Close()


        End Try

    End Sub

    'Aqui é onde o serviço faz as consistências do PROCESSOS
    Private Function ConsistenciasProcessos() As Boolean

        ' The function returns False only from the message branch below; every other path ends
        ' with this True.
        Dim Retorno As Boolean = True

        'Limpar Retorno 
        Me.SalvarCAT = False
        Me.SalvarPRD = False
        Me.SalvarUSU = False
        Me.SalvarMFST = False
        Me.SalvarRPRD = False
        Me.SalvarSPK = False
        Me.SalvarEMLT = False
        Me.SalvarGCD = False
        Me.SalvarCIAP = False

        ' Problems are collected into one text, so the user sees every incomplete code in a single
        ' message rather than one at a time.
        Dim mensagemErro As String = ""

        'Consistencia Dia Limite
        If (Val(Me.txtDiaLimiteProcessos.Text) < 1) Or (Val(Me.txtDiaLimiteProcessos.Text) > 31) Or Not IsNumeric(Me.txtDiaLimiteProcessos.Text) Then
            ' The day error is reported once, not once per code, because one box serves all codes.
            mensagemErro &= "  Dia Limite preenchido Inválido." & vbNewLine
        End If

        'Consistencia Dia Limite Executor e Origem da Informação CAT
        If (Me.cmbExecutorCAT.Text <> "") Or (Me.cmbOrigemInformacaoCAT.Text <> "") Then
            Me.SalvarCAT = True
            If (Me.cmbExecutorCAT.Text = "") Or (Me.cmbOrigemInformacaoCAT.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblCAT.Text & vbNewLine
            End If
        End If


        'Consistencia Dia Limite Executor e Origem da Informação PRD
        If (Me.cmbExecutorPRD.Text <> "") Or (Me.cmbOrigemInformacaoPRD.Text <> "") Then
            ' PRD is checked by the same rule as CAT.
            Me.SalvarPRD = True
            If (Me.cmbExecutorPRD.Text = "") Or (Me.cmbOrigemInformacaoPRD.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblPRD.Text & vbNewLine
            End If
        End If


        'Sistema Origem Executor USUARIO
        If (Me.cmbExecutorUSU.Text <> "") Or (Me.cmbOrigemInformacaoUSU.Text <> "") Then
            ' USU is checked by the same rule as CAT.
            Me.SalvarUSU = True
            If (Me.cmbExecutorUSU.Text = "") Or (Me.cmbOrigemInformacaoUSU.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblUSU.Text & vbNewLine
            End If
        End If


        'Consistencia Dia Limite Executor e Origem da Informação MFST
        If (Me.cmbExecutorMFST.Text <> "") Or (Me.cmbOrigemInformacaoMFST.Text <> "") Then
            ' MFST is checked by the same rule as CAT.
            Me.SalvarMFST = True
            If (Me.cmbExecutorMFST.Text = "") Or (Me.cmbOrigemInformacaoMFST.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblMFST.Text & vbNewLine
            End If
        End If

        'Sistema Origem Executor MFST
        If Not Me.SalvarMFST AndAlso ((Me.cmbExecutorMFST.Text <> "") Or (Me.cmbOrigemInformacaoMFST.Text <> "")) Then
            Me.SalvarMFST = True
            If (Me.cmbExecutorMFST.Text = "") Or (Me.cmbOrigemInformacaoMFST.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblMFST.Text & vbNewLine
            End If
        End If

        'Consistencia Dia Limite Executor e Origem da Informação SPK
        If (Me.cmbExecutorSPK.Text <> "") Or (Me.cmbOrigemInformacaoSPK.Text <> "") Then
            ' SPK is checked by the same rule as CAT.
            Me.SalvarSPK = True
            If (Me.cmbExecutorSPK.Text = "") Or (Me.cmbOrigemInformacaoSPK.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblSPK.Text & vbNewLine
            End If
        End If

        'Consistencia Dia Limite Executor e Origem da Informação EMLT
        If (Me.cmbExecutorEMLT.Text <> "") Or (Me.cmbOrigemInformacaoEMLT.Text <> "") Then
            ' EMLT is checked by the same rule as CAT.
            Me.SalvarEMLT = True
            If (Me.cmbExecutorEMLT.Text = "") Or (Me.cmbOrigemInformacaoEMLT.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblEMLT.Text & vbNewLine
            End If
        End If

        'Consistencia Dia Limite Executor e Origem da Informação GCD
        If (Me.cmbExecutorGCD.Text <> "") Or (Me.cmbOrigemInformacaoGCD.Text <> "") Then
            ' GCD is checked by the same rule as CAT.
            Me.SalvarGCD = True
            If (Me.cmbExecutorGCD.Text = "") Or (Me.cmbOrigemInformacaoGCD.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblGCD.Text & vbNewLine
            End If
        End If

        'Consistencia Dia Limite Executor e Origem da Informação CIAP
        If (Me.cmbExecutorCIAP.Text <> "") Or (Me.cmbOrigemInformacaoCIAP.Text <> "") Then
            ' CIAP is also checked against txtDiaLimiteProcessos, the box used for its save, not
            ' txtDiaLimiteEntregas.
            Me.SalvarCIAP = True
            If (Me.cmbExecutorCIAP.Text = "") Or (Me.cmbOrigemInformacaoCIAP.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblCIAP.Text & vbNewLine
            End If
        End If

        'Consistencia Dia Limite Executor e Origem da Informação RPRD
        If (Me.cmbExecutorRPRD.Text <> "") Or (Me.cmbOrigemInformacaoRPRD.Text <> "") Then
            ' RPRD is checked by the same rule as CAT.
            Me.SalvarRPRD = True
            If (Me.cmbExecutorRPRD.Text = "") Or (Me.cmbOrigemInformacaoRPRD.Text = "") Or (Me.txtDiaLimiteProcessos.Text = "") Then
                mensagemErro &= Me.lblRPRD.Text & vbNewLine
            End If
        End If


        'Verifica se a Variavel mensagemErro contém alguma coisa  
        If mensagemErro.Trim.Length <> 0 Then

            ' The flags set above stay True even when this returns False, but SalvarProcessos
            ' exits before it reads them.
            MsgBox("Para Salvar os Processos é Obrigatório o preenchimento do Executor, Origem Informação e o Dia Limite!" & (vbNewLine) & _
                   "Inconsistências nos Documentos abaixo:!" & (vbNewLine) & mensagemErro, vbExclamation, "MENSAGEM")
            Return False

        End If


        Return Retorno

    End Function


#End Region

End Class
