' Sets up the SAT situation monitor form. It works out which inbox is being viewed and fills in
' the competence month and the filter combos. It then picks between the older and newer screen
' layout and enables actions from per-user permission flags read from the database. Form_Load
' fixes the order: the filter combo and competence date are filled first, because AjustaAntigoNovo
' and CarregarPermissoes both read them. Form_Activated takes a one-shot hand-off through RFD.INI:
' when another screen leaves a competence in the MALOTE section, the form adopts it, clears the
' keys and runs the query.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb

Partial Public Class frmMonitorCentralSATVisaoSit2
    Inherits System.Windows.Forms.Form

    'essa variavel vai ser set, ou do formulario principal, ou atraves da tela de todas as competencias
    '
    '
    '

    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim NomeArquivoIni As String = AppDomain.CurrentDomain.BaseDirectory + "RFD.INI"
        Dim CompetenciaVindaMalote As String = Funcoes.INIRead(NomeArquivoIni, "MALOTE", "CompetenciaVindaMalote", "")
        '
        If CompetenciaVindaMalote.Trim.Length <> 0 Then
            ' CDate parses the INI text using the current culture's date format.
            txtCompetencia.Value = CDate(CompetenciaVindaMalote)
            '
            Funcoes.INIWrite(NomeArquivoIni, "MALOTE", "CompetenciaVindaMalote", "")
            Funcoes.INIWrite(NomeArquivoIni, "MALOTE", "TipoDOC", "")
            '
            btnConsultar_Click(btnConsultar, e)

        End If

    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        'antes de tudo pegar informações desse "centralizador/identificação"..
        Dim CId As New CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
        '
        If Me.Identificacao = "<todas as caixas de entrada que tenho permissão>" Then
            '
            VisaoTodasCaixasEntrada = True

            ' The sentinel identification text selects the all-inboxes view, which the message
            ' label flags and which has no single inbox name.
            lblMensagem.Visible = True
            '
            NomeCaixaEntrada = ""
            '
        Else

            VisaoTodasCaixasEntrada = False

            lblMensagem.Visible = False

            CId.Identificacao = Identificacao
            ' If the inbox record is not found, Load exits here and leaves the combos, dates,
            ' layout and permissions at their designer defaults.
            If CId.SelectRegistro = False Then Exit Sub
            NomeCaixaEntrada = CId.Nome.Trim

        End If
        '
        txtCompetencia.Value = CDate("01/" & Format(Now, "MM/yyyy"))
        '
        If VindoTelaTodasCompetencias = False Then
            ' The date first gets day one of the current month; only when the form was not opened
            ' from the all-competences screen is it replaced by parsing the month/year text alone.
            txtCompetencia.Value = CDate(Format(Now, "MM/yyyy"))
        End If

        btnIncluiDesativadas.Checked = False

        cmbFiltro.Items.Clear()
        cmbFiltro.Items.Add("<todos>")
        cmbFiltro.Items.Add("1-Chaves na Sefaz - Faltando eMalote")
        cmbFiltro.Items.Add("2-Chaves na Sefaz - Existindo eMalote")
        cmbFiltro.Items.Add("3-Inexistente Sefaz - Existindo eMalote")
        cmbFiltro.Items.Add("4-Inexistente Sefaz - Para Informar Chave")
        cmbFiltro.Items.Add("5-Chaves Digitadas Inexistente Sefaz")
        cmbFiltro.Items.Add("<log chaves baixadas na execução do período>")
        cmbFiltro.SelectedIndex = 1

        Dim aSat As New ArquivoSAT
        aSat.PopulaComboNserieSAT(cmbFiltroNserieSAT, Me.Identificacao, True)
        ' Index 0 assumes PopulaComboNserieSAT added at least one item; setting it on an empty
        ' combo throws.
        cmbFiltroNserieSAT.SelectedIndex = 0

        txtDe.Value = Me.txtCompetencia.Value

        lblStatus.Text = ""
        '
        ' eMalote 2.0
        ckbFiltroProtocolo.Checked = False
        pnlLegenda.Visible = False
        ' Both legends share one position because AjustaAntigoNovo shows exactly one of them.
        pnlLegenda.Left = 6
        pnlLegenda.Top = 480
        '
        pnlLegenda2.Visible = False
        pnlLegenda2.Left = 6
        pnlLegenda2.Top = 480
        '
        AjustaAntigoNovo()
        '
        txtDeSAT.Text = Date.Now
        txtAteSAT.Text = Date.Now


        ' Runs last so it sees the filter text selected above. Its Enabled settings are separate
        ' from the Visible settings made in AjustaAntigoNovo, so mnuAtalhoInexistente can be
        ' visible yet disabled.
        CarregarPermissoes()

    End Sub

    ''' <summary>
    ''' Reads one row of 'S'/'N' flags for the logged-in CPF from RFDUsuariosAdmin. Each flag
    ''' enables or disables one button or menu item, and three of them also depend on the current
    ''' filter.
    ''' </summary>
    Private Sub CarregarPermissoes()
        'permissão usuarios administradores
        Dim cnn As OleDbConnection = Nothing
        Dim rd As OleDbDataReader = Nothing
        Try

            Dim strSQL As String
            Dim cmd As OleDbCommand

            '
            strSQL = ""
            cmd = New OleDbCommand
            cnn = New OleDbConnection
            cnn.ConnectionString = My.Settings.ConnectionStringDB2
            cmd.Connection = cnn
            If cnn.State = ConnectionState.Closed Then cnn.Open()
            '
            strSQL = "SELECT RecalcularMapaVisaoSAT = ISNULL(RecalcularMapaVisaoSAT,'N'), "
            strSQL += "IncluiDesativadasVisaoSAT = ISNULL(IncluiDesativadasVisaoSAT,'N'), "
            strSQL += "ImprimirVisaoSAT = ISNULL(ImprimirVisaoSAT,'N'), "
            strSQL += "RelatorioQuebraSequencialVisaoSAT = ISNULL(RelatorioQuebraSequencialVisaoSAT,'N'), "
            strSQL += "AtalhoInexistenteVisaoSAT = ISNULL(AtalhoInexistenteVisaoSAT,'N'), "
            strSQL += "ConsultarSefazVisaoSAT = ISNULL(ConsultarSefazVisaoSAT,'N'), "
            strSQL += "ExcelVisaoSAT = ISNULL(ExcelVisaoSAT,'N'), "
            strSQL += "SalvarChavesRecibosVisaoSAT = ISNULL(SalvarChavesRecibosVisaoSAT,'N'), "
            strSQL += "ExcluirChavesRecibosVisaoSAT = ISNULL(ExcluirChavesRecibosVisaoSAT,'N'), "
            strSQL += "InformarReciboVisaoSAT = ISNULL(InformarReciboVisaoSAT,'N'), "
            strSQL += "DownloadContingenciaSATVisaoSAT = ISNULL(DownloadContingenciaSATVisaoSAT,'N')"
            ' ISNULL turns missing flags into 'N', so only an explicit 'S' enables a control. With
            ' OleDb the ? placeholder is positional, so the "@CPF" name is ignored and only the
            ' parameter order matters.
            strSQL += "from RFDUsuariosAdmin with (NOLOCK) where CPF = ?"

            cmd.CommandText = strSQL
            cmd.Parameters.AddWithValue("@CPF", My.Settings.UsuarioLogin)
            rd = cmd.ExecuteReader
            ' If no row matches, nothing is changed and every control keeps the Enabled state it
            ' already had.
            If rd.Read Then
                If rd("RecalcularMapaVisaoSAT").ToString = "S" Then
                    btnRecalcularMapa.Enabled = True
                Else
                    btnRecalcularMapa.Enabled = False
                End If
                '
                If rd("IncluiDesativadasVisaoSAT").ToString = "S" Then
                    btnIncluiDesativadas.Enabled = True
                Else
                    btnIncluiDesativadas.Enabled = False
                End If
                '
                If rd("ImprimirVisaoSAT").ToString = "S" Then
                    mnuImprimir.Enabled = True
                Else
                    mnuImprimir.Enabled = False
                End If
                '
                If rd("RelatorioQuebraSequencialVisaoSAT").ToString = "S" Then
                    btnRelatorioQuebraSequencial.Enabled = True
                Else
                    btnRelatorioQuebraSequencial.Enabled = False
                End If
                '
                If rd("AtalhoInexistenteVisaoSAT").ToString = "S" Then
                    mnuAtalhoInexistente.Enabled = True
                Else
                    mnuAtalhoInexistente.Enabled = False
                End If
                '
                If rd("ConsultarSefazVisaoSAT").ToString = "S" Then
                    btnConsultarSefaz.Enabled = True
                Else
                    btnConsultarSefaz.Enabled = False
                End If
                '
                If rd("ExcelVisaoSAT").ToString = "S" Then
                    btnExcel.Enabled = True
                Else
                    btnExcel.Enabled = False
                End If
                '                
                If rd("SalvarChavesRecibosVisaoSAT").ToString = "S" Then
                    ' Save needs both the 'S' flag and filter 4 being selected at the moment this
                    ' runs. For example, a permitted user with filter 1 selected at load gets a
                    ' disabled button.
                    If cmbFiltro.Text = "4-Inexistente Sefaz - Para Informar Chave" Then
                        btnSalvarChavesRecibos.Enabled = True
                    Else
                        btnSalvarChavesRecibos.Enabled = False
                    End If
                Else
                    btnSalvarChavesRecibos.Enabled = False
                End If
                '
                If rd("ExcluirChavesRecibosVisaoSAT").ToString = "S" Then
                    ' Delete likewise needs the 'S' flag plus filter 5 being the selected text.
                    If cmbFiltro.Text = "5-Chaves Digitadas Inexistente Sefaz" Then
                        btnExcluirChavesRecibos.Enabled = True
                    Else
                        btnExcluirChavesRecibos.Enabled = False
                    End If
                Else
                    btnExcluirChavesRecibos.Enabled = False
                End If
                '
                If rd("InformarReciboVisaoSAT").ToString = "S" Then
                    ' Informing a recibo shares save's rule: the 'S' flag plus filter 4.
                    If cmbFiltro.Text = "4-Inexistente Sefaz - Para Informar Chave" Then
                        btnInformarRecibo.Enabled = True
                    Else
                        btnInformarRecibo.Enabled = False
                    End If
                Else
                    btnInformarRecibo.Enabled = False
                End If
                '
                If rd("DownloadContingenciaSATVisaoSAT").ToString = "S" Then
                    btnDownloadContingenciaSAT.Enabled = True
                Else
                    btnDownloadContingenciaSAT.Enabled = False
                End If

            End If
            rd.Close()
            If cnn.State = ConnectionState.Open Then cnn.Close()

        Catch ex As Exception

        Finally
            ' Finally releases the reader and connection whether or not the read succeeded. An
            ' exception is caught without action, leaving the controls as they were.
            If rd IsNot Nothing AndAlso Not rd.IsClosed Then rd.Close()
            If cnn IsNot Nothing Then cnn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Switches between the older layout (no management tab, "sem movimento" menu items, first
    ''' legend) and the newer one. In VB, And binds tighter than Or. The old layout is used when the
    ''' SAT query key is blank in a single-inbox view, or when the competence formatted as yyyyMM
    ''' compares at or before "201701"; fixed-width yyyyMM strings compare in calendar order. A
    ''' final check removes the management tab again when the key is blank in the all-inboxes view,
    ''' so that case gets the new menus and legend but no tab.
    ''' </summary>
    Private Sub AjustaAntigoNovo()
        '
        If Me.ChaveConsultaSATSefaz.Trim.Length = 0 And Me.VisaoTodasCaixasEntrada = False Or Format(txtCompetencia.Value, "yyyyMM") <= "201701" Then
            'Recalculo e Calculos do Mapa tem que ficar inacessíveis...
            TabControl1.TabPages.Remove(Me.tabGestao)
            sepSemMovimento.Visible = True
            mnuTirarSem.Visible = True
            mnuTirarSemPeriodo.Visible = True
            mnuSem.Visible = True
            mnuSemPeriodo.Visible = True
            '
            sepAtalhoInexistente.Visible = False
            mnuAtalhoInexistente.Visible = False

            pnlLegenda.Visible = True
            pnlLegenda2.Visible = False

            ' Versao "V" marks the older layout and "N" the newer one, for use elsewhere in the
            ' class.
            Versao = "V"

        Else
            'gestao libera...
            If Me.TabControl1.TabPages.IndexOf(Me.tabGestao) = -1 Then
                ' Adding the tab only when IndexOf returns -1 stops repeated calls from inserting
                ' it twice.
                Me.TabControl1.TabPages.Add(Me.tabGestao)
            End If
            sepSemMovimento.Visible = False
            mnuTirarSem.Visible = False
            mnuTirarSemPeriodo.Visible = False
            mnuSem.Visible = False
            mnuSemPeriodo.Visible = False
            '
            sepAtalhoInexistente.Visible = True
            mnuAtalhoInexistente.Visible = True

            pnlLegenda.Visible = False
            pnlLegenda2.Visible = True

            Versao = "N"
            '
            Dim aSat As New ArquivoSAT
            Dim DtUltimaBaixaRobo As String
            ' An empty result means no robot run was recorded, which is shown as the placeholder
            ' text.
            DtUltimaBaixaRobo = aSat.BuscarUltimaDataBaixaPeloRobo(My.Settings.IDCentralizador, Me.Identificacao)
            '
            If DtUltimaBaixaRobo.Trim.Length <> 0 Then
                lblSATDataHoraUltimaBaixaChaves.Text = "Ultima Execução do Robo: " & DtUltimaBaixaRobo
            Else
                lblSATDataHoraUltimaBaixaChaves.Text = "Ultima Execução do Robo: <nunca_executado>"
            End If
        End If
        '
        If Me.ChaveConsultaSATSefaz.Trim.Length = 0 And Me.VisaoTodasCaixasEntrada Then

            'Recalculo e Calculos do Mapa, Impressão tem que ficar inacessíveis...
            TabControl1.TabPages.Remove(Me.tabGestao)

        End If
        '
    End Sub

End Class
