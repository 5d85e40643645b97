' Handles menu and toolbar clicks on the main menu form. Each handler opens a modal dialog, and
' most of them scope it to the inbox picked in cmbCaixaEntrada. The fullest handlers run their
' checks in a fixed order: a permission check through Seguranca.TelaAutorizada keyed on the
' clicked control, then a guard that one specific inbox is chosen and not blocked, then loading
' that inbox's record with CaixaEntrada.SelectRegistro, and only then building the dialog. Values
' come from the loaded record, from form-level state such as CaixaEntradaSelecionada, TSPED and
' ConnectionStringSPED, and from My.Settings and Diversos. They are copied onto the dialog's
' properties before ShowDialog. Handlers that set the wait cursor do so just before the modal call
' and restore it only after the call returns.
Imports TORROREXFuncoes

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the CFOP x TipoItem dialog for outgoing entries without calling
    ''' Seguranca.TelaAutorizada. The inbox guards and the record load still run first, and only
    ''' IndAtiv is taken from the loaded record.
    ''' </summary>
    Private Sub mnuIntervencaoCFOPTipoItemSaida_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIntervencaoCFOPTipoItemSaida.Click
        ' Rejects both an empty selection (SelectedIndex -1) and the catch-all entry that stands
        ' for every permitted inbox, because the dialog needs exactly one inbox. Or evaluates both
        ' operands, which is harmless since both only read the combo box.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' CaixaEntradaSelecionada is checked separately from the combo box, so a blank or
        ' whitespace-only value stops the click even when a specific entry is shown.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the click with no message from this handler.
        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        ' If SelectRegistro returns False the handler returns without opening the dialog and
        ' without showing a message here.
        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.Identificacao = Me.CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim objfrmTORROREXIntervencaoCFOPTipoItemSaida As New TORROREXIntervencaoCFOPTipoItemSaida

        objfrmTORROREXIntervencaoCFOPTipoItemSaida.Text = "TORROREXIntervenção CFOP x TipoItem Cadastro (Saídas)"
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.CaixaEntrada = Me.CaixaEntradaSelecionada
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.MySettingsConnectionStringSPED = ConnectionStringSPED
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.IndAtiv = objCaixaEntrada.IndAtiv

        ' DoEvents lets the wait cursor repaint before the modal dialog blocks this form. The
        ' cursor goes back to Default only once ShowDialog returns.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        objfrmTORROREXIntervencaoCFOPTipoItemSaida.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the configuration dialog after the permission check alone. No inbox guard runs, so it
    ''' works even with the catch-all entry selected.
    ''' </summary>
    Private Sub mnuParametrosSN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuParametrosSN.Click
        ' The clicked item is passed as sender together with PerfilUsuario. A False result shows a
        ' warning and any exception shows its message; both abort, so the dialog opens only on an
        ' explicit True.
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try


        Dim frm As New frmConfigSimplesNacional

        frm.ShowDialog()
    End Sub






    ''' <summary>
    ''' Same flow as the outgoing variant above, but it creates TORROREXIntervencaoCFOPTipoItem and
    ''' does not set a caption. The local variable keeps the Saida suffix even though the type
    ''' differs.
    ''' </summary>
    Private Sub mnuIntervencaoCFOPTipoItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIntervencaoCFOPTipoItem.Click
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.Identificacao = Me.CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim objfrmTORROREXIntervencaoCFOPTipoItemSaida As New TORROREXIntervencaoCFOPTipoItem

        objfrmTORROREXIntervencaoCFOPTipoItemSaida.CaixaEntrada = Me.CaixaEntradaSelecionada
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.MySettingsConnectionStringSPED = ConnectionStringSPED
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.IndAtiv = objCaixaEntrada.IndAtiv

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        objfrmTORROREXIntervencaoCFOPTipoItemSaida.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the rural producer divergence screen. Besides the inbox record, it needs the contract
    ''' options and the list of the other inboxes in the combo box.
    ''' </summary>
    Private Sub MnuDivergenciasProdutorRuralNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuDivergenciasProdutorRuralNovo.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB

        objCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        ' TrazOpcoesContrato is called with Diversos.IDCentralizador and the selected inbox. A
        ' False result aborts before the inbox list is built or the dialog is created.
        If Not objCaixaEntrada.TrazOpcoesContrato(Diversos.IDCentralizador, CaixaEntradaSelecionada) Then
            Exit Sub
        End If

        ' Builds a pipe-separated list of every other inbox in the combo box, skipping the current
        ' text and the catch-all entry. For example, items "A", "B" and "C" with "B" selected give
        ' "A|C|" before the trailing pipe is cut.
        Dim ListaCaixasCentralizadores As String = ""

        For n As Integer = 0 To cmbCaixaEntrada.Items.Count - 1
            If cmbCaixaEntrada.Items.Item(n).ToString.Trim <> cmbCaixaEntrada.Text And cmbCaixaEntrada.Items.Item(n).ToString.Trim <> "<todas as caixas de entrada que tenho permissão>" Then
                ListaCaixasCentralizadores += cmbCaixaEntrada.Items.Item(n).ToString.Trim & "|"
            End If
        Next

        ' Drops the final pipe, so "A|C|" (length 4) becomes Mid(…, 1, 3) = "A|C". The list is
        ' empty when the selected inbox is the only specific one, and then Mid is skipped, since
        ' it would be called with length -1.
        If ListaCaixasCentralizadores.Trim.Length <> 0 Then
            ListaCaixasCentralizadores = Mid(ListaCaixasCentralizadores, 1, ListaCaixasCentralizadores.Trim.Length - 1)
        End If

        Dim objfrmDivergeciasProdutorRuralNovo As New frmDivergeciasProdutorRuralNovo

        ' The caption uses the combo box text, while the inbox passed to the dialog comes from
        ' CaixaEntradaSelecionada.
        objfrmDivergeciasProdutorRuralNovo.Text = "Divergências - Produtor Rural (" & cmbCaixaEntrada.Text.Trim & ") - A Partir 01/2021"
        objfrmDivergeciasProdutorRuralNovo.CaixaEntrada = Me.CaixaEntradaSelecionada
        objfrmDivergeciasProdutorRuralNovo.NomeCaixaEntrada = Me.NomeCaixaEntrada
        objfrmDivergeciasProdutorRuralNovo.TSPED = Me.TSPED
        objfrmDivergeciasProdutorRuralNovo.Origem = "T"
        objfrmDivergeciasProdutorRuralNovo.Centralizador = Diversos.IDCentralizador
        objfrmDivergeciasProdutorRuralNovo.GrupoEconomico = objCaixaEntrada.GrupoEconomico
        objfrmDivergeciasProdutorRuralNovo.CaixaEntradaBaseRelacionaProdu = objCaixaEntrada.CaixaEntradaBaseRelacionaProduto
        objfrmDivergeciasProdutorRuralNovo.UFCaixaEntrada = objCaixaEntrada.UF
        objfrmDivergeciasProdutorRuralNovo.ListaCaixasCentralizadores = ListaCaixasCentralizadores
        ' Unlike the ICMS report below, this dialog receives the record's own RegimeTributario and
        ' its regime flags unchanged.
        objfrmDivergeciasProdutorRuralNovo.RegimeTributario = objCaixaEntrada.RegimeTributario
        objfrmDivergeciasProdutorRuralNovo.RegimeEspecialICMS2 = objCaixaEntrada.RegimeEspecialICMS2
        objfrmDivergeciasProdutorRuralNovo.RegimeBenefEspICMS = objCaixaEntrada.RegimeBenefEspICMS
        objfrmDivergeciasProdutorRuralNovo.RegimeEspecialICMSDePara = objCaixaEntrada.RegimeEspecialICMSDePara
        objfrmDivergeciasProdutorRuralNovo.CaixaEntradaBaseRelacionaProdu = objCaixaEntrada.CaixaEntradaBaseRelacionaProduto
        objfrmDivergeciasProdutorRuralNovo.GCD = objCaixaEntrada.GCD
        objfrmDivergeciasProdutorRuralNovo.MySettingsPathNFeXML = My.Settings.PathNFeXML

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        objfrmDivergeciasProdutorRuralNovo.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the ICMS divergence dialog. On top of the common guards, it refuses inboxes flagged to
    ''' ignore Sefaz, and it refuses when PRD is "N".
    ''' </summary>
    Private Sub mnuRelatorioDiferencialSN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRelatorioDiferencialSN.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        ' The Sefaz flag is tested before the dialog is constructed or the record loaded, so a
        ' flagged inbox stops with a beep and a warning.
        If Me.VerificarSeIgnoraSefaz Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The constructor receives both connection strings, the SPED string and the inbox. Several
        ' of the same connection values are assigned again through properties below.
        Dim frm As New frmTORROREXDivergenciasICMS(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB, Me.ConnectionStringSPED, Me.CaixaEntradaSelecionada)
        frm.Text = "Divergências ICMS Cadastro versus XML -     (" & cmbCaixaEntrada.Text.Trim & ")"
        frm.TSPED = Me.TSPED
        frm.PRD = Me.PRD
        frm.INV = Me.INV
        frm.WSProducaoPRD = Me.WSProducaoPRD

        ' The PRD check runs after the dialog object is created and partly filled, but before
        ' anything is shown. With "N" the object is left unused and the click ends.
        If Me.PRD = "N" Then
            MsgBox("Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frm.NomeDatabaseSPED = Me.NomeDatabaseSPED
        frm.CaixaEntradaUF = Me.CaixaEntradaUF
        frm.NomeCaixaEntrada = Me.CaixaEntradaNome
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frm.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frm.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        ' The record is looked up by frm.CaixaEntrada rather than by this form's field, so the
        ' lookup relies on the dialog exposing the inbox it was constructed with.
        objCaixaEntrada.Identificacao = frm.CaixaEntrada

        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        frm.UF = objCaixaEntrada.UF
        ' Overwrites the name set from CaixaEntradaNome above with the loaded record's Nome.
        frm.NomeCaixaEntrada = objCaixaEntrada.Nome
        frm.IndAtiv = objCaixaEntrada.IndAtiv

        ' Codes 11 and 12 go to differently named properties, COD_AJ_APUR and COD_AJ_APUR_ENTRADA.
        ' The other codes keep their numeric suffix on both sides.
        frm.COD_AJ_APUR = objCaixaEntrada.COD_AJ_APUR_11
        frm.COD_AJ_APUR_ENTRADA = objCaixaEntrada.COD_AJ_APUR_12
        frm.COD_AJ_APUR_13 = objCaixaEntrada.COD_AJ_APUR_13
        frm.COD_AJ_APUR_16 = objCaixaEntrada.COD_AJ_APUR_16
        frm.COD_AJ_APUR_19 = objCaixaEntrada.COD_AJ_APUR_19
        frm.COD_AJ_APUR_15 = objCaixaEntrada.COD_AJ_APUR_15
        frm.COD_AJ_APUR_21 = objCaixaEntrada.COD_AJ_APUR_21
        frm.COD_AJ_APUR_22 = objCaixaEntrada.COD_AJ_APUR_22
        frm.COD_AJ_APUR_23 = objCaixaEntrada.COD_AJ_APUR_23
        frm.COD_AJ_APUR_24 = objCaixaEntrada.COD_AJ_APUR_24
        frm.COD_AJ_APUR_25 = objCaixaEntrada.COD_AJ_APUR_25
        frm.COD_AJ_APUR_26 = objCaixaEntrada.COD_AJ_APUR_26
        frm.COD_AJ_APUR_27 = objCaixaEntrada.COD_AJ_APUR_27
        frm.COD_AJ_APUR_28 = objCaixaEntrada.COD_AJ_APUR_28
        frm.COD_AJ_APUR_38 = objCaixaEntrada.COD_AJ_APUR_38
        frm.COD_AJ_APUR_39 = objCaixaEntrada.COD_AJ_APUR_39

        frm.VL_PADRAO_DIVERGENCIA = objCaixaEntrada.VL_PADRAO_DIVERGENCIA

        ' Boolean flags become "S"/"N" strings. IIf evaluates both branches, which does no harm
        ' here since both are literals.
        frm.RegimeEspecialICMS2 = IIf(objCaixaEntrada.RegimeEspecialICMS2, "S", "N")
        frm.CaixaEntradaIE = objCaixaEntrada.IE
        frm.CaixaEntradaEndereco = objCaixaEntrada.Endereco
        frm.LimiteCredito = IIf(objCaixaEntrada.LimiteCredito, "S", "N")

        ' RegimeTributario is fixed to "S" for this dialog, whatever the loaded record holds.
        frm.RegimeTributario = "S"

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frm.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the CIAP entries dialog behind the same guards as the ICMS report, including the Sefaz
    ''' flag, but without a PRD check.
    ''' </summary>
    Private Sub btnNovoCIAP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNovoCIAP.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        If Me.VerificarSeIgnoraSefaz Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB

        objCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim frm As New frmTORROREXGestaoCIAP

        frm.TSPED = Me.TSPED
        frm.INV = Me.INV
        frm.WSProducaoPRD = Me.WSProducaoPRD

        ' The caption combines the selected inbox id with the loaded record's Nome, so it can only
        ' be built after SelectRegistro succeeds.
        frm.Text = "Lançamentos do CIAP    -    (" & CaixaEntradaSelecionada.Trim & " - " & objCaixaEntrada.Nome & ")"

        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frm.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        ' lblCentralizador must read as "id - name", for example "12 - Matriz" gives "12" and
        ' "Matriz". Without a hyphen, index 1 throws. A name that contains a hyphen is kept whole,
        ' since only the first hyphen separates id and name.
        frm.MySettingsIDCentralizador = lblCentralizador.Text.Split("-")(0).ToString.Trim
        frm.MySettingsNomeCentralizador = lblCentralizador.Text.Split(New Char() {"-"c}, 2)(1).ToString.Trim
        frm.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frm.MySettingsValidaNCM = My.Settings.ValidaNCM
        frm.MySettingsPerfilUsuario = Diversos.PerfilUsuario
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico

        ' CriterioPeriodoCalculoBlocoG is taken from the loaded record, so changing the inbox
        ' record changes how the dialog picks its period.
        frm.CriterioPeriodoCalculoBlocoG = objCaixaEntrada.CriterioPeriodoCalculoBlocoG

        frm.CaixaEntradaNome = objCaixaEntrada.Nome
        ' CaixaEntradaIE comes from this form's state, while name, UF and city come from the
        ' freshly loaded record.
        frm.CaixaEntradaIE = CaixaEntradaIE
        frm.CaixaEntradaUF = objCaixaEntrada.UF
        frm.CaixaEntradaMunicipio = objCaixaEntrada.Cidade

        frm.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frm.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frm.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        frm.IndAtiv = objCaixaEntrada.IndAtiv

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frm.ShowDialog()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens R2055 after the permission and inbox guards. The record is loaded only for
    ''' GrupoEconomico, and no wait cursor is set around this dialog.
    ''' </summary>
    Private Sub mnuR2055_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuR2055.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        objCaixaEntrada.Identificacao = Me.CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim objfrmR2055 As New R2055

        objfrmR2055.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        objfrmR2055.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        objfrmR2055.CaixaEntrada = Me.CaixaEntradaSelecionada
        ' The login here comes from Diversos.UsuarioLogin, whereas the other dialogs in this file
        ' receive My.Settings.UsuarioLogin.
        objfrmR2055.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        objfrmR2055.GrupoEconomico = objCaixaEntrada.GrupoEconomico

        objfrmR2055.ShowDialog()
    End Sub
End Class
