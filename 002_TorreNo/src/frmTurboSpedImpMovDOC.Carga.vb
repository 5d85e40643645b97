' Sets up the fiscal document import screen and reacts to its status filter. Form_Load binds the
' shared connection and command, picks the starting competence month, and shows or hides controls
' by user permission. It then fills the status and document type lists, applies a ticket's
' document type, status and day when one is set, loads departments, and copies the inbox's
' ICMS-from-PIS/COFINS deduction settings into form fields. IgnoraIntervencao is set here and read
' again in cmbStatus_SelectedIndexChanged, which adjusts the NF-e filter options and reloads the
' grid at once for the "Intervenção" status.
Imports System.Data
Imports System.Data.OleDb

Imports System.Math
Imports TORROREXFuncoes

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    'SOLICITACOES DE FATO GERADOR

    Private Sub frmImpMovDOC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+S selects the grid rows one by one; with no rows the loop does not run.
        If e.Control And e.KeyCode = Keys.S Then
            For x As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(x).Selected = True
            Next x
        End If
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnBasePISCOFINSDesconto.Visible = False
        ' The shared cmd must be bound to DB before LimpaGrid, the department query and the
        ' refresh calls below use it.
        DB.ConnectionString = ConnectionStringDB

        cmd.Connection = DB

        ' On the history server with a non-zero exercise year, the competence is pinned to that
        ' year: year Y gives value and minimum 01/01/Y and maximum 31/12/Y, with the strings built
        ' day first.
        If My.Settings.EstaServidorHistorico = "S" And Val(ExercicioEscolhido) <> 0 Then
            'ALGUNS CLIENTES ESTAO PASSADANDO UMA COMPETENCIA EM 2009 E IMPORTANDO NOTAS FISCIAIS DE ATIVO IMOBILIZADO
            'ADEQUANDO
            txtCompetencia.Value = CDate("01/01/" & ExercicioEscolhido)
            txtCompetencia.MinDate = CDate("01/01/" & ExercicioEscolhido)
            txtCompetencia.MaxDate = CDate("31/12/" & ExercicioEscolhido)
            CompetenciaInicial = txtCompetencia.Value
        Else
            'COMPETENCIA ATUAL
            CompetenciaInicial = CDate("01/" & Format(Now, "MM/yyyy"))
            ' With TSPED on, CompetenciaAtual fills Ano and Mes, and day 1 of that month replaces
            ' the first-of-current-month default.
            If TSPED = "S" Then
                Dim Ano As String = ""
                Dim Mes As String = ""
                Dim TSPEDCompetencia As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
                TSPEDCompetencia.CompetenciaAtual(CaixaEntrada, Ano, Mes)
                'PEGAR A DATA DA COMPETENCIA ATUAL
                'COMPETENCIA PODE ESTAR NOS ULTIMOS 5 DIAS DO MES ATUAL
                CompetenciaInicial = CDate("01/" & Mes & "/" & Ano)
            End If
            ' The picker shows whichever start was chosen above.
            txtCompetencia.Value = CompetenciaInicial
        End If
        '#########################################################################################################################
        ckbVisualizaCadastro.Visible = False
        ckbVisualizaCadastro.Checked = False
        ' The registration view checkbox is shown and checked only for internal homologation
        ' users; for everyone else it stays hidden and unchecked.
        If Funcoes.UsuarioHomologacaoInterna(My.Settings.UsuarioLogin) Then
            ckbVisualizaCadastro.Visible = True
            ckbVisualizaCadastro.Checked = True
        End If
        '#########################################################################################################################

        btnIgnoraIntervencao.Enabled = False
        btnIgnoraIntervencao.Visible = False
        tlsIgnoraIntervencao.Visible = False
        ' Internal homologation users always get the ignore-intervention controls and flag; other
        ' users get them only when their default permissions load and IgnorarIntervencao is "S".
        ' The button itself stays disabled until cmbStatus_SelectedIndexChanged enables it.
        If Funcoes.UsuarioHomologacaoInterna(My.Settings.UsuarioLogin) Then
            btnIgnoraIntervencao.Visible = True
            tlsIgnoraIntervencao.Visible = True
            IgnoraIntervencao = "S"
        Else
            Dim Seguranca As New Seguranca("")
            'pegando permissao do Usuario  - quando conectando local com centralizado
            If Seguranca.TrazerPermissoesDefault(ConnectionStringDB2, UsuarioLogin, Nothing) Then
                If Seguranca.IgnorarIntervencao = "S" Then
                    IgnoraIntervencao = "S"
                    btnIgnoraIntervencao.Visible = True
                    tlsIgnoraIntervencao.Visible = True
                End If
            End If
        End If

        ' These texts are compared literally in cmbStatus_SelectedIndexChanged and looked up with
        ' FindString for tickets, so renaming one means changing those places too.
        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("<não importados>")
        cmbStatus.Items.Add("<importados>")
        cmbStatus.Items.Add("<excluidos não impedidos>")
        cmbStatus.Items.Add("<todos>")
        cmbStatus.Items.Add("Intervenção")
        cmbStatus.Items.Add("Corretos")
        ' Moving from no selection to index 0 raises SelectedIndexChanged, so the status handler
        ' runs here before the document type list is filled.
        cmbStatus.SelectedIndex = 0

        ' Each document item starts with its model code so that a ticket code can find it by
        ' prefix with FindString.
        cmbTipoDocumento.Items.Clear()
        cmbTipoDocumento.Items.Add("<produtos & regras>")
        'TSPED
        cmbTipoDocumento.Items.Add("2D-ECFs")

        cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
        cmbTipoDocumento.Items.Add("55-NFe (Saída)")

        cmbTipoDocumento.Items.Add("57-CTe (Entrada)")
        cmbTipoDocumento.Items.Add("57-CTe (Saída)")

        cmbTipoDocumento.Items.Add("62-NFCom (Serviço de Comunicação)")
        cmbTipoDocumento.Items.Add("66-NF3e (Energia Elétrica)")
        cmbTipoDocumento.Items.Add("67-CTe OS (Entrada)")
        '####################################################################
        cmbTipoDocumento.Items.Add("01-NF (mod. 01)")
        cmbTipoDocumento.Items.Add("01-NF Saída (mod. 01)")
        cmbTipoDocumento.Items.Add("06-NF/Cta. Energ. Eletr. (mod. 06)")
        cmbTipoDocumento.Items.Add("07-NF Serv. Transp. (mod. 07)")
        cmbTipoDocumento.Items.Add("08-CTRC (mod. 08)")
        cmbTipoDocumento.Items.Add("21-NF Serv. Comunic. (mod. 21)")
        cmbTipoDocumento.Items.Add("22-NF Serv. Telecom. (mod. 22)")
        cmbTipoDocumento.Items.Add("28-NF/Cta. Gás (mod. 28)")
        cmbTipoDocumento.Items.Add("29-NF/Cta. Água (mod. 29)")
        cmbTipoDocumento.Items.Add("59-SAT")
        cmbTipoDocumento.Items.Add("65-NFC-e")
        cmbTipoDocumento.Items.Add("<todas as entradas>")
        cmbTipoDocumento.SelectedIndex = 0
        ' The handler is also called directly so that its setup for the first item always runs.
        cmbTipoDocumento_SelectedIndexChanged(cmbTipoDocumento, e)
        txtFiltros_Click(sender, e)

        ' A ticket opens the form filtered to its document type, the "Intervenção" status and the
        ' single ticket day, then refreshes. For example, model "57" with IND_OPER "1" selects
        ' "57-CTe (Saída)". Model "67" selects only with IND_OPER "0", and models "62" and "66"
        ' ignore IND_OPER.
        If TicketModeloDocumento.Trim.Length <> 0 Then
            Me.Text &= "  -  " & TicketCaptionTela
            If TicketModeloDocumento = "55" Then
                If TicketIND_OPER = "0" Then
                    cmbTipoDocumento.SelectedIndex = cmbTipoDocumento.FindString("55-NFe (Entrada)")
                ElseIf TicketIND_OPER = "1" Then
                    cmbTipoDocumento.SelectedIndex = cmbTipoDocumento.FindString("55-NFe (Saída)")
                End If
            ElseIf TicketModeloDocumento = "57" Then
                If TicketIND_OPER = "0" Then
                    cmbTipoDocumento.SelectedIndex = cmbTipoDocumento.FindString("57-CTe (Entrada)")
                ElseIf TicketIND_OPER = "1" Then
                    cmbTipoDocumento.SelectedIndex = cmbTipoDocumento.FindString("57-CTe (Saída)")
                End If
            ElseIf TicketModeloDocumento = "62" Then
                cmbTipoDocumento.SelectedIndex = cmbTipoDocumento.FindString("62-NFCom (Serviço de Comunicação)")
            ElseIf TicketModeloDocumento = "66" Then
                cmbTipoDocumento.SelectedIndex = cmbTipoDocumento.FindString("66-NF3e (Energia Elétrica)")
            ElseIf TicketModeloDocumento = "67" Then
                If TicketIND_OPER = "0" Then
                    cmbTipoDocumento.SelectedIndex = cmbTipoDocumento.FindString("67-CTe OS (Entrada)")
                End If
            Else
                ' Other codes match by prefix, so "65" finds "65-NFC-e"; when nothing matches,
                ' FindString returns -1 and the selection is cleared.
                cmbTipoDocumento.SelectedIndex = cmbTipoDocumento.FindString(TicketModeloDocumento)
            End If

            cmbStatus.SelectedIndex = cmbStatus.FindString("Intervenção")
            txtCompetencia.Value = CDate(TicketDataMovimento)
            ' Both range boxes get the ticket day as two digits, so day 7 gives "07" to "07",
            ' which covers that one day.
            txtDe.Text = Format(txtCompetencia.Value.Day, "00")
            txtAte.Text = Format(txtCompetencia.Value.Day, "00")
            btnRefresh_Click(sender, e)
        End If

        Try
            LimpaGrid()

            ' The connection is opened only when closed, and the Finally block closes it on every
            ' path, including the Exit Sub in each Catch.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            cmbDepartamento.Items.Clear()
            cmbDepartamento.Items.Add("<todos>")
            ' Items read "Descricao-Departamento", so a description "Fiscal" with code "10" shows
            ' "Fiscal-10", and the code is whatever follows the last hyphen.
            SQL = "select Departamento, Descricao from CadDepartamento (nolock) "
            SQL = SQL & " order by Descricao"
            cmd.CommandText = (SQL)
            RS = cmd.ExecuteReader
            Do While RS.Read()
                cmbDepartamento.Items.Add(RS("Descricao").ToString.Trim & "-" & RS("Departamento").ToString.Trim)
            Loop
            ' The reader is closed before the connection closes and before the shared command is
            ' used again.
            RS.Close()
            cmbDepartamento.SelectedIndex = 0

        Catch ex As OleDbException
            ' On any error the rest of the load is skipped, so the conversion-rules permission and
            ' the deduction settings below are not applied.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Dim Seguranca1 As New Seguranca(UsuarioLogin)
        Dim ConvSintegra1 As String = ""
        ' A numeric login goes in as the third argument and any other login as the second, with an
        ' empty string in the other slot. Only a ConvSintegra of "S" enables the conversion rules
        ' button.
        If Seguranca1.TrazerPermissoesUsuarioNaBaseCentralizador(ConnectionStringDB, IIf(IsNumeric(MySettingsUsuarioLogin), "", MySettingsUsuarioLogin), IIf(IsNumeric(MySettingsUsuarioLogin), MySettingsUsuarioLogin, "")) Then
            ConvSintegra1 = Seguranca1.ConvSintegra
        End If
        If ConvSintegra1 = "S" Then
            btnConsultarRegrasConversao.Enabled = True
        Else
            btnConsultarRegrasConversao.Enabled = False
        End If

        btnConsultaLog.Visible = False
        sprLogBuffer.Visible = False
        ' The log button and its separator always end up visible.
        btnConsultaLog.Visible = True
        sprLogBuffer.Visible = True

        Dim TSPEDStatus As New TSPED()
        Dim DiaVcto As String = ""
        Dim DiasIntervalo As String = ""

        TSPEDStatus.StatusTicketTSPEDFilaNFEntradaHabilitado(ConnectionStringDB2, IDCentralizador, CaixaEntrada,
                               StatusTicketTSPEDFilaNFEntrada, DiaVcto, DiasIntervalo)

        btnIgnorarIntervencaoCNPJDestinatario.Enabled = False
        btnAssumirPLUCodigoProduto.Visible = False
        ' The PLU button appears only when AssumirCNPJPLU is set, and the CNPJ recipient button
        ' always starts disabled.
        If AssumirCNPJPLU Then
            btnAssumirPLUCodigoProduto.Visible = True
        End If

        ' The inbox record named by this form's CaixaEntrada supplies the deduction settings used
        ' by the rest of the form.
        Dim CaixaEntradaReg As New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        CaixaEntradaReg.Identificacao = Me.CaixaEntrada
        CaixaEntradaReg.SelectRegistro()
        DeduzirICMSdePisConfinsNFESaidas = CaixaEntradaReg.DeduzirICMSdePisConfinsNFESaidas
        DeduzirICMSdePisConfinsSATNFC = CaixaEntradaReg.DeduzirICMSdePisConfinsSATNFC
        DeduzirICMSdePisConfinsNFEEntradas = CaixaEntradaReg.DeduzirICMSdePisConfinsNFEEntradas
        DeduzirICMSdePisConfinsECF = CaixaEntradaReg.DeduzirICMSdePisConfinsECF
        DeduzirICMSdePisConfinsDevolucoesEntradas = CaixaEntradaReg.DeduzirICMSdePisConfinsDevolucoesSaidas
        DeduzirICMSdePisConfinsDevolucoesSaidas = CaixaEntradaReg.DeduzirICMSdePisConfinsDevolucoesEntradas
        DeduzirICMSdePisConfinsCTESaidas = CaixaEntradaReg.DeduzirICMSdePisConfinsCTESaidas
        ' Each setting has one code that is turned into an empty string, and that code differs per
        ' setting; any other value is kept as read.
        If DeduzirICMSdePisConfinsNFESaidas = "3" Then
            DeduzirICMSdePisConfinsNFESaidas = ""
        End If
        If DeduzirICMSdePisConfinsSATNFC = "4" Then
            DeduzirICMSdePisConfinsSATNFC = ""
        End If
        If DeduzirICMSdePisConfinsECF = "2" Then
            DeduzirICMSdePisConfinsECF = ""
        End If
        If DeduzirICMSdePisConfinsNFEEntradas = "4" Then
            DeduzirICMSdePisConfinsNFEEntradas = ""
        End If
        If DeduzirICMSdePisConfinsDevolucoesEntradas = "4" Then
            DeduzirICMSdePisConfinsDevolucoesEntradas = ""
        End If
        If DeduzirICMSdePisConfinsDevolucoesSaidas = "3" Then
            DeduzirICMSdePisConfinsDevolucoesSaidas = ""
        End If
        If DeduzirICMSdePisConfinsCTESaidas = "3" Then
            DeduzirICMSdePisConfinsCTESaidas = ""
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' The form is closed and then disposed, so it cannot be shown again after Sair.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        ' "<importados>" and "<excluidos não impedidos>" tick both the validated and the
        ' non-validated NF-e filters; every other status ticks only the validated one.
        If cmbStatus.Text = "<importados>" Or cmbStatus.Text = "<excluidos não impedidos>" Then
            optFiltroNFEValidadas.Checked = True
            optFiltroNFENaoValidadas.Checked = True
        Else
            optFiltroNFEValidadas.Checked = True
            optFiltroNFENaoValidadas.Checked = False
        End If

        ' The ignore-intervention button is disabled on every status change and enabled again only
        ' below.
        btnIgnoraIntervencao.Enabled = False

        AjustaTabsBotoes()

        ' "Intervenção" reloads the grid at once, with btnRefresh disabled while the reload runs
        ' and enabled again afterwards.
        If cmbStatus.Text = "Intervenção" Then
            btnRefresh.Enabled = False
            Me.btnRefresh_Click(sender, e)
            btnRefresh.Enabled = True
            ' The button is enabled only when the flag is "S" and TipoDocumento, read after the
            ' refresh, is "55" or "59".
            If IgnoraIntervencao = "S" And (TipoDocumento = "55" Or TipoDocumento = "59") Then
                btnIgnoraIntervencao.Enabled = True
            End If
        End If
    End Sub

End Class
