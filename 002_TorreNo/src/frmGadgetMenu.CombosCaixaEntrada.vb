' Drives the inbox selection combos on the main menu form and the three actions that need a
' selected inbox. Choosing a group repopulates the inbox combo, and the "<filtrar>" entry narrows
' that list with a regular expression the user types. Choosing an inbox resets the cached
' per-inbox fields, checks whether the inbox is blocked, copies its record into form fields and
' resolves its SPED connection string. The import, PVA and PIS/COFINS handlers read those cached
' fields, so they depend on the inbox handler having run first. Each of them stops while
' CaixaEntradaBloqueada is True or CaixaEntradaSelecionada is empty.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.Strings
Imports System.Text.RegularExpressions

Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO.Path
Imports TORROREXFuncoes


Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Rebuilds the inbox list for the chosen group. If Val(AdminUser) is zero,
    ''' PopulaComboCaixaEntrada is used; otherwise PopulaComboCaixaEntrada2 is used. Val returns 0
    ''' for non-numeric text, so "" or "abc" takes the first path.
    ''' </summary>
    Private Sub cmbGrupoEconomico_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGrupoEconomico.SelectedIndexChanged
        ' Resetting first marks the inbox as blocked and clears its cached fields, so no inbox
        ' counts as selected while the list is rebuilt.
        LimpaParametrosCaixaEntrada()
        Dim cxe As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        cxe.DB.ConnectionString = Diversos.ConnectionStringDB
        If Val(Diversos.AdminUser) = 0 Then
            cxe.PopulaComboCaixaEntrada(cmbCaixaEntrada, cmbGrupoEconomico.Text, Diversos.UsuarioLogin, False, Diversos.AdminUser, Diversos.CaixasEntradasRestritas, My.Settings.EstaServidorHistorico)
        Else
            cxe.PopulaComboCaixaEntrada2(cmbCaixaEntrada, cmbGrupoEconomico.Text, Diversos.UsuarioLogin, False, Diversos.AdminUser, Diversos.CaixasEntradasRestritas, My.Settings.EstaServidorHistorico)
        End If
        ' Leaves nothing chosen, so the user must pick an inbox explicitly. The single-item case
        ' at the end of this handler is the only automatic choice.
        cmbCaixaEntrada.SelectedIndex = -1
        cmbCaixaEntrada.Text = ""
        ' The "<filtrar>" group is a pseudo-entry: after the list is populated, it asks for a
        ' pattern and keeps only the matching items.
        If cmbGrupoEconomico.Text = "<filtrar>" Then
            Dim Str As String = InputBox("Digite Texto:", "FILTRAR CAIXAS DE ENTRADA")
            ' A cancelled InputBox returns an empty string, so cancelling or typing blanks keeps
            ' the full list. This exit also skips the single-item auto-select below.
            If Str.Trim.Length = 0 Then
                Exit Sub
            End If

            Dim TextColor As Regex = Nothing
            Try
                ' The typed text is treated as a case-insensitive regular expression. An invalid
                ' pattern such as "(" throws ArgumentException, which is shown, and the list is
                ' left unfiltered.
                TextColor = New Regex(Str, RegexOptions.IgnoreCase)
            Catch ex As ArgumentException
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            End Try
            Dim Matched As Match
            Dim Map As List(Of String) = New List(Of String)

            ' The full list is read from the combo's Tag, not from Items, because Items is cleared
            ' next. Tag must therefore hold a List(Of String) filled by the populate call, which
            ' lets a later filter start again from every item.
            Map = cmbCaixaEntrada.Tag

            cmbCaixaEntrada.Items.Clear()

            For Each ITEM As String In Map
                Matched = TextColor.Match(ITEM)
                ' An item is kept only when the first match is non-empty. Example: the pattern
                ' "x*" against "ax" first matches the empty string at position 0, so "ax" is
                ' dropped even though it contains x.
                If Matched.Value <> "" Then
                    cmbCaixaEntrada.Items.Add(ITEM)
                End If
            Next
        End If
        ' When exactly one item remains, it is selected automatically. This fires
        ' cmbCaixaEntrada_SelectedIndexChanged, which loads that inbox.
        If cmbCaixaEntrada.Items.Count = 1 Then
            cmbCaixaEntrada.SelectedIndex = 0
        End If
    End Sub




    ''' <summary>
    ''' Loads the chosen inbox into form-level fields that the action handlers read later. A blocked
    ''' inbox jumps straight to the menu-permission step and leaves those fields cleared.
    ''' </summary>
    Private Sub cmbCaixaEntrada_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        LimpaParametrosCaixaEntrada()

        ' Empty text leaves the state reset, blocked and without a selection.
        If cmbCaixaEntrada.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        ' The "all inboxes" entry is unblocked but sets no CaixaEntradaSelecionada and skips
        ' AjustaMenuPermissoes. The action handlers reject this entry by its text.
        If cmbCaixaEntrada.Text.Trim = "<todas as caixas de entrada que tenho permissão>" Then
            Me.Cursor = Cursors.Default
            CaixaEntradaBloqueada = False
            Exit Sub
        End If

        Dim xxxx() As String
        ' The identifier is whatever follows the last "-", so names that contain dashes still
        ' work. Example: "FILIAL SUL-0001" gives "0001". Text with no "-" is used whole.
        xxxx = cmbCaixaEntrada.Text.Trim.Split("-")
        CaixaEntradaSelecionada = xxxx(xxxx.Length - 1)

        ' The flag fields passed here were just emptied by LimpaParametrosCaixaEntrada. A True
        ' result unblocks the inbox and resets the window title, adding the history-base suffix
        ' when EstaServidorHistorico is "S".
        If Funcoes.VerificaBloqueioPermissoes(Diversos.ConnectionStringDB2, Diversos.IDCentralizador, CaixaEntradaSelecionada, True, BAK, PRD, INTE, GCD, SPK, OrigemCliente, TSPED, WSProducaoPRD, INTENativ, NFCSAT, INV, TipoClienteGestaoEmalote, DataInicioEnvioXML, DataInicioEnvioECF, DataInicioEnvioNFCSAT, My.Settings.EstaServidorHistorico, "") = True Then
            CaixaEntradaBloqueada = False
            Me.Text = "(TORROREXMonitor - TurboSPED ) - Menu Principal"
            If My.Settings.EstaServidorHistorico = "S" Then
                Me.Text = Me.Text & "    (BASE HISTÓRICA: " & Diversos.ExercicioEscolhido & ")"
            End If
        Else
            ' When the inbox is blocked, the label is shown, the selection is cleared and control
            ' jumps to Proximo. This skips the record load and the connection lookup, so the
            ' action handlers stop on the empty CaixaEntradaSelecionada.
            Me.lblMensagemCaixaBloqueada.Visible = True
            CaixaEntradaSelecionada = ""
            GoTo Proximo
        End If

        Dim cxeProd As New CadProd

        ' If the record cannot be read, the handler returns with CaixaEntradaBloqueada already
        ' False. It also returns before AjustaMenuPermissoes runs.
        If cxeProd.SelectRegistro(CaixaEntradaSelecionada) = False Then
            Exit Sub
        End If
        ' Copies the record into the fields the action handlers check. Several are trimmed, so the
        ' later Length = 0 tests treat whitespace-only values as unconfigured.
        IndAtivSPEDFederal = cxeProd.IndAtivSPEDFederal.Trim
        IndAtiv = cxeProd.IndAtiv.Trim
        UFCaixaEntrada = cxeProd.UFCaixaEntrada.Trim
        NomeCaixaEntrada = cxeProd.NomeCaixaEntrada
        RegimeTributario = cxeProd.RegimeTributario.Trim
        DefaulUsoNFEntrada = cxeProd.DefaulUsoNFEntrada.Trim
        OptanteSimplesNacional = cxeProd.OptanteSimplesNacional
        NomeRegraConversaoICMS = cxeProd.NomeRegraConversaoICMS.Trim
        NomeRegraConversaoIPI = cxeProd.NomeRegraConversaoIPI.Trim
        CodContribuicao = cxeProd.CodContribuicao
        InscricaoMunicipal = cxeProd.InscricaoMunicipal.Trim
        CodigoCidadeCaixaEntrada = cxeProd.CodigoCidadeCaixaEntrada.Trim
        MinhaCaixaEntradaBaseRelacionaProduto = cxeProd.CaixaEntradaBaseRelacionaProduto.Trim
        VerificarSeIgnoraSefaz = cxeProd.IgnorarSPEDSefaz
        CodigoGenericoNFServico = cxeProd.CodigoGenerioNFServico

        COD_AJ_APUR = cxeProd.COD_AJ_APUR
        COD_AJ_APUR_ENTRADA = cxeProd.COD_AJ_APUR_ENTRADA
        COD_AJ_APUR_13 = cxeProd.COD_AJ_APUR_13

        BlocoP = cxeProd.BlocoP
        CodIncTrib = cxeProd.CodIncTrib
        IndAproCred = cxeProd.IndAproCred
        CodTipoCont = cxeProd.CodTipoCont

        COD_AJ_APUR = cxeProd.COD_AJ_APUR
        COD_AJ_APUR_ENTRADA = cxeProd.COD_AJ_APUR_ENTRADA
        COD_AJ_APUR_13 = cxeProd.COD_AJ_APUR_13

        PRD = cxeProd.PRD
        INTE = cxeProd.INTE.Trim
        GCD = cxeProd.GCD
        TSPED = cxeProd.TSPED
        INTENativ = cxeProd.INTENativ
        CaixaEntradaNome = cxeProd.Nome.ToUpper
        CaixaEntradaEndereco = cxeProd.Endereco.ToUpper
        CaixaEntradaNumero = cxeProd.Nro
        CaixaEntradaBairro = cxeProd.Bairro
        CaixaEntradaCidade = cxeProd.Cidade.ToUpper
        CaixaEntradaCodigoCidade = cxeProd.CodigoCidadeCaixaEntrada
        CaixaEntradaUF = cxeProd.UF
        CaixaEntradaIE = cxeProd.IE
        CaixaEntradaCNPJ = cxeProd.Identificacao
        CaixaEntradaSegmento = cxeProd.IndAtiv
        CaixaEntradaCNAE = cxeProd.CNAE

        Dim uf As String = ""
        Dim cidade As String = ""
        Dim AmbienteHomologacao As Boolean = False

        ' The homologation environment is chosen only when both TSPED and PRD are "N". Any other
        ' combination, including empty values, is treated as production.
        If TSPED = "N" And PRD = "N" Then
            AmbienteHomologacao = True
        End If

        ' The result becomes the SPED connection used by the action handlers. mnuPISCOFINS_Click
        ' falls back to the central connection when this value is empty.
        ConnectionStringSPED = Funcoes.DescobreConexaoSPEDCaixaEntrada(Diversos.ConnectionStringDB2, Diversos.UsuarioLogin, IPServidorSPED, NomeDatabaseSPED, CaixaEntradaSelecionada, Diversos.IDCentralizador, AmbienteHomologacao, Diversos.IPServerHist, Diversos.ExercicioEscolhido)
Proximo:
        ' Reached both after a normal load and from the blocked branch, so menu permissions are
        ' recomputed in both cases.
        Call AjustaMenuPermissoes()

        ' The FEEF button is shown only when the loaded inbox's UF is "RJ".
        If CaixaEntradaUF = "RJ" Then
            btnCalculoFEEF.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Puts the per-inbox state back to blocked and empty; both combo handlers call it first.
    ''' Fields not listed here, such as CaixaEntradaUF, CodIncTrib or NomeCaixaEntrada, change only
    ''' when a record loads.
    ''' </summary>
    Private Sub LimpaParametrosCaixaEntrada()
        CaixaEntradaBloqueada = True
        Me.lblMensagemCaixaBloqueada.Visible = False
        ConnectionStringSPED = ""
        IPServidorSPED = ""
        NomeDatabaseSPED = ""
        BAK = ""
        PRD = ""
        INTE = ""
        GCD = ""
        SPK = ""
        OrigemCliente = ""
        TSPED = ""
        WSProducaoPRD = ""
        INTENativ = ""
        NFCSAT = ""
        INV = ""
        TipoClienteGestaoEmalote = ""
        DataInicioEnvioXML = ""
        DataInicioEnvioECF = ""
        DataInicioEnvioNFCSAT = ""
        IndAtivSPEDFederal = ""
        IndAtiv = ""
        RegimeTributario = ""
        DefaulUsoNFEntrada = ""
        CaixaEntradaSelecionada = ""
    End Sub


    ''' <summary>
    ''' Opens the document-import dialog. Checks run in this order: screen permission, a specific
    ''' unblocked inbox, an optional "ignore Sefaz" confirmation, required regime and activity
    ''' indicator, then a fresh read of the inbox record. The dialog opens only when TSPED is "S".
    ''' </summary>
    Private Sub btnGFEDImpDOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGFEDImpDOC.Click
        ' Any exception from the permission check is shown and aborts the click.
        Try

            Dim ClasseSeguranca As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If ClasseSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End Try

        ' SelectedIndex -1 means no item is chosen, and the "all inboxes" entry has no single
        ' identifier, so both are rejected here.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox aborts silently, because the blocked label is already visible.
        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim Msg As String = ""

        If VerificarSeIgnoraSefaz = True Then
            Beep()
            Msg = "ALERTA:" & vbNewLine
            Msg = Msg & vbNewLine & "Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbNewLine
            Msg = Msg & vbNewLine & "Se esta Importação é feita também para atender a obrigação do EFD/ICMS, importar com esta condição implica que NÃO SERÃO FEITAS verificações que Ajudam Garantir a integridade do processamento para o PVA."
            Msg = Msg & vbNewLine & "Deseja Prosseguir ?"
            ' vbDefaultButton2 makes "No" the default, so pressing Enter cancels the import.
            If MsgBox(Msg, vbQuestion + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then
                Exit Sub
            End If
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' A fresh read of the inbox record supplies values not cached on the form: the block G
        ' criterion, adjustment codes 11, 12, 13, 19, 36 and 37, and AssumirCNPJPLU. If the read
        ' fails, the handler returns without a message.
        Dim cxe As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        cxe.DB.ConnectionString = Diversos.ConnectionStringDB
        cxe.Identificacao = CaixaEntradaSelecionada
        If cxe.SelectRegistro = False Then
            Exit Sub
        End If

        ' For any TSPED value other than "S", nothing opens.
        If TSPED = "S" Then
            Dim frmTurboSped As New frmTurboSpedImpMovDOC

            frmTurboSped.WorkStation = lblWorkstation.Text
            frmTurboSped.DefaulUsoNFEntrada = DefaulUsoNFEntrada
            frmTurboSped.IndAtivSPEDFederal = IndAtivSPEDFederal
            frmTurboSped.OptanteSimplesNacional = OptanteSimplesNacional
            frmTurboSped.RegimeTributario = RegimeTributario
            frmTurboSped.CaixaEntrada = CaixaEntradaSelecionada
            ' The dialog receives the whole combo text, not only the identifier after the last
            ' "-".
            frmTurboSped.NomeCaixaEntrada = cmbCaixaEntrada.Text.Trim
            frmTurboSped.NomeRegraConversaoICMS = NomeRegraConversaoICMS
            frmTurboSped.NomeRegraConversaoIPI = NomeRegraConversaoIPI
            frmTurboSped.CodContribuicaoDefault = CodContribuicao
            frmTurboSped.MinhaCaixaEntradaBaseRelacionaProduto = MinhaCaixaEntradaBaseRelacionaProduto
            frmTurboSped.MySettingsUsuarioLogin = Diversos.UsuarioLogin
            frmTurboSped.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
            frmTurboSped.ConnectionStringSPED = ConnectionStringSPED
            frmTurboSped.TSPED = TSPED
            frmTurboSped.INV = INV
            frmTurboSped.WSProducaoPRD = WSProducaoPRD
            frmTurboSped.GCD = GCD
            frmTurboSped.CriterioPeriodoCalculoBlocoG = cxe.CriterioPeriodoCalculoBlocoG
            frmTurboSped.COD_AJ_APUR = cxe.COD_AJ_APUR_11
            frmTurboSped.COD_AJ_APUR_ENTRADA = cxe.COD_AJ_APUR_12
            frmTurboSped.COD_AJ_APUR_13 = cxe.COD_AJ_APUR_13
            frmTurboSped.IndAtiv = cxe.IndAtiv
            frmTurboSped.UF = cxe.UF
            frmTurboSped.COD_AJ_APUR_19 = cxe.COD_AJ_APUR_19
            frmTurboSped.COD_AJ_APUR_36 = cxe.COD_AJ_APUR_36
            frmTurboSped.COD_AJ_APUR_37 = cxe.COD_AJ_APUR_37
            frmTurboSped.PRD = PRD
            frmTurboSped.PerfilUsuario = Diversos.PerfilUsuario
            frmTurboSped.NomeDatabaseSPED = NomeDatabaseSPED
            frmTurboSped.AssumirCNPJPLU = cxe.AssumirCNPJPLU
            ' ShowDialog blocks until the dialog closes, and Dispose then releases the form.
            frmTurboSped.ShowDialog()
            frmTurboSped.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens PIS/COFINS PVA generation for the selected inbox. It requires the "&lt;matriz&gt;"
    ''' group and the register 0110 fields, passing the selected identifier as the matrix.
    ''' </summary>
    Private Sub btnPVAFederal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPVAFederal.Click
        Try

            Dim ClasseSeguranca As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If ClasseSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' This is an exact comparison against the lowercase "<matriz>" after trimming.
        If cmbGrupoEconomico.Text.Trim() <> "<matriz>" Then
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' Register 0110 requires CodIncTrib and CodTipoCont. IndAproCred is required only when
        ' RegimeTributario is not "P", so regime "P" with an empty IndAproCred still passes.
        If CodIncTrib.Trim.Length = 0 Or (IndAproCred.Trim.Length = 0 And RegimeTributario.Trim() <> "P") Or CodTipoCont.Trim.Length = 0 Then
            MsgBox("Campos Referentes ao Registro 0110 na aba SPED da Caixa de Entrada Não Configurados.", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        MsgBox("ATENÇÃO: Se a empresa esta obrigada a Declarar o Bloco 'P' (Contribuição Previdenciaria Sobre a Receita Bruta), não se esqueça de Gerar os Registros P100 no Menu Federal antes de gerar o arquivo para o PVA.", vbExclamation, "MENSAGEM")
        Dim frmPISCOFINs As New frmTORROREXGerarTXTFederal

        frmPISCOFINs.Text = "Geração do PVA do PIS/PASEP & COFINS -     (" & cmbCaixaEntrada.Text.Trim & ")"
        frmPISCOFINs.CaixaEntradaMatriz = CaixaEntradaSelecionada
        frmPISCOFINs.TSPED = TSPED

        ' DoEvents lets the wait cursor paint before the modal dialog takes over the message loop.
        Me.Cursor = Cursors.WaitCursor

        Application.DoEvents()
        frmPISCOFINs.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the PIS/COFINS calculation for the selected inbox. It uses the same permission,
    ''' selection, "&lt;matriz&gt;" and configuration gates, plus an optional check that the inbox
    ''' is the group's matrix.
    ''' </summary>
    Private Sub mnuPISCOFINS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPISCOFINS.Click
        Try

            Dim ClasseSeguranca As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If ClasseSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        If cmbGrupoEconomico.Text.Trim() <> "<matriz>" Then
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim CaixaEntradaMatriz As String = ""

        ' The matrix comparison happens only when VerificaConsiderarComoMatrizFederal returns
        ' True; a mismatch aborts. When it returns False, any inbox in the group passes.
        If VerificaConsiderarComoMatrizFederal(CaixaEntradaMatriz) = True Then
            If CaixaEntradaMatriz <> CaixaEntradaSelecionada Then
                MsgBox("Caixa de Selecionada não é a Matriz do Grupo!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        Dim frmPISCOFINs As New frmTORROREXCadgetApurPisCofins3

        frmPISCOFINs.Text = "Apuração do PIS/PASEP & COFINS -     (" & cmbCaixaEntrada.Text.Trim & ")"
        ' An empty SPED connection, for example when the lookup returned nothing, falls back to
        ' the central database connection.
        If ConnectionStringSPED = "" Then
            frmPISCOFINs.ConnectionStringSPED = Diversos.ConnectionStringDB
        Else
            frmPISCOFINs.ConnectionStringSPED = ConnectionStringSPED
        End If

        Dim CXE As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        CXE.DB.ConnectionString = Diversos.ConnectionStringDB
        CXE.Identificacao = CaixaEntradaSelecionada
        ' If the fresh read fails, the handler returns without a message, before the dialog opens.
        If CXE.SelectRegistro = False Then
            Exit Sub
        End If
        ' The matrix is passed as the first eight characters of the identifier. For example,
        ' "ABCDEFGH0001" gives "ABCDEFGH". Mid returns the whole string when it is shorter than
        ' eight characters.
        frmPISCOFINs.CaixaEntradaMatriz = Mid(CaixaEntradaSelecionada, 1, 8)
        frmPISCOFINs.RegimeTributario = RegimeTributario
        frmPISCOFINs.CaixaEntradaCNPJ = CaixaEntradaSelecionada
        frmPISCOFINs.NomeCaixaEntrada = NomeCaixaEntrada
        frmPISCOFINs.CodContribuicaoDefault = CodContribuicao
        frmPISCOFINs.TSPED = TSPED
        frmPISCOFINs.PRD = PRD
        frmPISCOFINs.NomeDatabaseSPED = NomeDatabaseSPED
        frmPISCOFINs.IPServidorSPED = IPServidorSPED
        frmPISCOFINs.IndAtiv = IndAtiv
        ' These three options come from the freshly read record, not from the fields cached at
        ' selection time.
        frmPISCOFINs.ConsiderarIPInoPISCOFINS = CXE.ConsiderarIPInoPISCOFINS
        frmPISCOFINs.DeduzirICMSdePisConfins = CXE.DeduzirICMSdePisConfins
        frmPISCOFINs.GerarEstornoDevulucaoVendas = CXE.GerarEstornoDevulucaoVendas

        ' The wait cursor is reset once the dialog closes.
        Me.Cursor = Cursors.WaitCursor

        Application.DoEvents()
        frmPISCOFINs.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub
End Class
