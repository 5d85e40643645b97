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



    Private Sub cmbGrupoEconomico_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGrupoEconomico.SelectedIndexChanged
        LimpaParametrosCaixaEntrada()
        Dim cxe As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        cxe.DB.ConnectionString = Diversos.ConnectionStringDB
        ' Val gives 0 for empty or non-numeric text, so such users are filled through the first
        ' method, not the second.
        If Val(Diversos.AdminUser) = 0 Then
            cxe.PopulaComboCaixaEntrada(cmbCaixaEntrada, cmbGrupoEconomico.Text, Diversos.UsuarioLogin, False, Diversos.AdminUser, Diversos.CaixasEntradasRestritas, My.Settings.EstaServidorHistorico)
        Else
            cxe.PopulaComboCaixaEntrada2(cmbCaixaEntrada, cmbGrupoEconomico.Text, Diversos.UsuarioLogin, False, Diversos.AdminUser, Diversos.CaixasEntradasRestritas, My.Settings.EstaServidorHistorico)
        End If
        cmbCaixaEntrada.SelectedIndex = -1
        cmbCaixaEntrada.Text = ""
        ' In "<filtrar>" mode the typed text is used as a case-insensitive regular expression. It
        ' is matched against the full list kept in the combo's Tag, not against what is currently
        ' shown.
        If cmbGrupoEconomico.Text = "<filtrar>" Then
            Dim Str As String = InputBox("Digite Texto:", "FILTRAR CAIXAS DE ENTRADA")
            ' Empty input or Cancel gives an empty string and leaves the unfiltered list in place.
            If Str.Trim.Length = 0 Then
                Exit Sub
            End If

            Dim TextColor As Regex = New Regex(Str, RegexOptions.IgnoreCase)
            Dim Matched As Match
            Dim Map As List(Of String) = New List(Of String)

            Map = cmbCaixaEntrada.Tag

            cmbCaixaEntrada.Items.Clear()

            For Each ITEM As String In Map
                Matched = TextColor.Match(ITEM)
                ' An item is kept only when the first match has text. A pattern whose first match
                ' is empty, such as "x*" against "ABC", drops that item.
                If Matched.Value <> "" Then
                    cmbCaixaEntrada.Items.Add(ITEM)
                End If
            Next
        End If
        ' When exactly one company remains, it is selected, which runs the company load.
        If cmbCaixaEntrada.Items.Count = 1 Then
            cmbCaixaEntrada.SelectedIndex = 0
        End If
    End Sub




    ''' <summary>
    ''' Loads all settings of the chosen company. Everything is cleared first, so a failed or
    ''' blocked load never leaves the previous company's values behind.
    ''' </summary>
    Private Sub cmbCaixaEntrada_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        LimpaParametrosCaixaEntrada()

        If cmbCaixaEntrada.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        ' Choosing "all companies" clears the block flag but leaves CaixaEntradaSelecionada empty,
        ' so the menu actions still stop at their selection checks.
        If cmbCaixaEntrada.Text.Trim = "<todas as caixas de entrada que tenho permissão>" Then
            Me.Cursor = Cursors.Default
            CaixaEntradaBloqueada = False
            Exit Sub
        End If

        Dim xxxx() As String
        xxxx = cmbCaixaEntrada.Text.Trim.Split("-")
        ' The identifier is the text after the last hyphen, so "ABC-123" gives "123". Text with no
        ' hyphen is taken whole.
        CaixaEntradaSelecionada = xxxx(xxxx.Length - 1)

        ' When the check fails, the flag stays True from the clear step and the identifier is
        ' emptied. The jump skips loading settings but still adjusts the menu.
        If Funcoes.VerificaBloqueioPermissoes(Diversos.ConnectionStringDB2, Diversos.IDCentralizador, CaixaEntradaSelecionada, True, BAK, PRD, INTE, GCD, SPK, OrigemCliente, TSPED, WSProducaoPRD, INTENativ, NFCSAT, INV, TipoClienteGestaoEmalote, DataInicioEnvioXML, DataInicioEnvioECF, DataInicioEnvioNFCSAT, My.Settings.EstaServidorHistorico, "") = True Then
            CaixaEntradaBloqueada = False
            Me.Text = "(TORROREXMonitor - TurboSPED ) - Menu Principal"
            If My.Settings.EstaServidorHistorico = "S" Then
                Me.Text = Me.Text & "    (BASE HISTÓRICA: " & Diversos.ExercicioEscolhido & ")"
            End If
        Else
            Me.lblMensagemCaixaBloqueada.Visible = True
            CaixaEntradaSelecionada = ""
            GoTo Proximo
        End If

        Dim cxeProd As New CadProd

        ' If the record is not found, the settings stay empty. Import and PIS/COFINS then stop at
        ' their regime and indicator checks. The menu adjustment below is also skipped.
        If cxeProd.SelectRegistro(CaixaEntradaSelecionada) = False Then
            Exit Sub
        End If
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

        ' These three values are read a second time from the same object, with no change in
        ' between.
        COD_AJ_APUR = cxeProd.COD_AJ_APUR
        COD_AJ_APUR_ENTRADA = cxeProd.COD_AJ_APUR_ENTRADA
        COD_AJ_APUR_13 = cxeProd.COD_AJ_APUR_13

        ' PRD, GCD, TSPED, INTE and INTENativ are set again here from the company record, after
        ' the block check used them. The values from this point on are the ones used.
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

        ' Homologation is used only when both TSPED and PRD are exactly "N". Any other value,
        ' including empty, counts as production.
        If TSPED = "N" And PRD = "N" Then
            AmbienteHomologacao = True
        End If

        ' This must run after TSPED and PRD are loaded above, because AmbienteHomologacao depends
        ' on them.
        ConnectionStringSPED = Funcoes.DescobreConexaoSPEDCaixaEntrada(Diversos.ConnectionStringDB2, Diversos.UsuarioLogin, IPServidorSPED, NomeDatabaseSPED, CaixaEntradaSelecionada, Diversos.IDCentralizador, AmbienteHomologacao, Diversos.IPServerHist, Diversos.ExercicioEscolhido)
Proximo:
        Call AjustaMenuPermissoes()

        ' The FEEF button is shown only for companies in RJ. Nothing in this method hides it
        ' again.
        If CaixaEntradaUF = "RJ" Then
            btnCalculoFEEF.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Sets the company state back to "blocked, nothing selected". Every selection change calls
    ''' this first, so actions stay refused until a company passes the checks again.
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

End Class
