' Prepares the document-validation form when it opens. Global settings decide the key label, which
' tabs stay, the combo contents and whether the GNRE button shows. It then loads the certificate
' and clears the screen, and may ask whether today should be the default entry date. Next it reads
' the user's date-limit flag from the database and lays out the date labels by user profile. Last,
' it either runs the lookup at once or waits for a typed key. The order matters: MySettingsINTE is
' normalized before every test that reads it, and a failed certificate load ends setup early.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Xml.Serialization
Imports TORROREXFuncoes
Imports HtmlAgilityPack

Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the form and then disposes it, so the instance is not reused after exit.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Close()
        Dispose()
    End Sub

    Private Sub frmRFDMonitorValidacaoNova_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If WorkStation.ToUpper.IndexOf("ESTACAODEV") >= 0 Then
            Ambiente = "1"
        Else
            Ambiente = "1"
        End If

        ' "T" becomes "S" here, so the SPED base check and every later integration test treat both
        ' values alike.
        If MySettingsINTE = "T" Then MySettingsINTE = "S"

        UsarBaseFisicaSPED = Funcoes.UsarBaseFisicaSPED(MySettingsPRD, MySettingsINTE, MySettingsTSPED, NomeDatabaseSPED)

        ' The result is kept in Dormenia, which later decides whether the merchandise-entry date
        ' controls are shown.
        Dormenia = Funcoes.VerificaCaixaEntradaDormenia(My.MySettings.Default.ConnectionStringDB2, Identificacao)

        lblPathSalvarXML.Text = ""
        chkSalvarXML.Checked = False

        ' Any other document type keeps the label text set in the designer.
        If TipoDOCOperacao = "NFE" Then
            lblTipoDOC.Text = "Chave da NFe:"
        ElseIf TipoDOCOperacao = "CTE" Then
            lblTipoDOC.Text = "Chave do CTe:"
        ElseIf TipoDOCOperacao = "NFECTE" Then
            lblTipoDOC.Text = "Chave XML:"
        End If

        cmbModalidade.Items.Clear()
        cmbModalidade.Items.Add("Regular")
        cmbModalidade.Items.Add("Responsabilidade")
        cmbModalidade.SelectedIndex = 0

        ' No SelectedIndex is set here, so this combo starts with no selection, unlike
        ' cmbModalidade.
        cmbEfetivado.Items.Clear()
        cmbEfetivado.Items.Add("Produto Emitente")
        cmbEfetivado.Items.Add("EAN")


        ' The warning text is only built here; it is kept for a later confirmation when a
        ' non-regular modality is used.
        msgAlertaNaoRegular = "ATENÇÃO!"
        msgAlertaNaoRegular += vbCrLf + "A Validação nesta Modalidade Não Faz Parte do"
        msgAlertaNaoRegular += vbCrLf + "Processo Recomendado. A Responsabilidade de"
        msgAlertaNaoRegular += vbCrLf + "certificar que a chave de Acesso da DANFE"
        msgAlertaNaoRegular += vbCrLf + "em suas mãos, É PESSOAL e estará registrada"
        msgAlertaNaoRegular += vbCrLf + "no sistema sob SEU LOGIN de identificação."
        msgAlertaNaoRegular += vbCrLf + vbCrLf + "Continuar o Processo sob esta Condição?"

        ' In issuer-query-only mode the issuer tab stays and the five processing tabs are removed;
        ' otherwise the issuer tab goes and the rest depends on the settings below.
        If SomenteConsultaCadEmitente Then
            TabControl1.TabPages.Remove(tabClassificacao)
            TabControl1.TabPages.Remove(tabDocReferenciado)
            TabControl1.TabPages.Remove(tabEventos)
            TabControl1.TabPages.Remove(tabFaturas)
            TabControl1.TabPages.Remove(tabXML)
        Else
            TabControl1.TabPages.Remove(tabConsultaEmitente)

            ' The processing tabs survive only when SomenteConsulta is False and INTE or TSPED is
            ' "S". For example, INTE "S" with TSPED "N" skips the first two branches, reaches the
            ' third, and the inner test then removes only the referenced-document tab and hides
            ' both controls.
            If SomenteConsulta = False And MySettingsINTE <> "S" And MySettingsTSPED <> "S" Then
                TabControl1.TabPages.Remove(tabClassificacao)
                TabControl1.TabPages.Remove(tabFaturas)
                TabControl1.TabPages.Remove(tabDocReferenciado)
                TabControl1.TabPages.Remove(tabEventos)
                TabControl1.TabPages.Remove(tabXML)
            ElseIf SomenteConsulta = True Or (MySettingsINTE <> "S" And MySettingsTSPED <> "S") Then
                TabControl1.TabPages.Remove(tabClassificacao)
                TabControl1.TabPages.Remove(tabFaturas)
                TabControl1.TabPages.Remove(tabDocReferenciado)
                TabControl1.TabPages.Remove(tabEventos)
                TabControl1.TabPages.Remove(tabXML)
            ElseIf SomenteConsulta = False And (MySettingsINTE = "S" Or MySettingsTSPED = "S") Then
                chkEmitenteSNac.Visible = False
                chkEmitenteSNac.Checked = False

                chkEmitenteSNac.Left = 450

                btnVisualizarLOGRelacionamento.Visible = True

                btnVisualizarLOGRelacionamento.Left = 343
                btnVisualizarLOGRelacionamento.Top = 29

                If MySettingsINTE = "S" And MySettingsTSPED <> "S" Then
                    TabControl1.TabPages.Remove(tabDocReferenciado)
                    chkEmitenteSNac.Visible = False
                    btnVisualizarLOGRelacionamento.Visible = False
                End If
            End If

            If SomenteConsulta = True Then
                cmbModalidade.Visible = False
                lblModalidade.Visible = False
            End If

            ' The COD_DA list starts with an empty item whose value is "", so no collection code
            ' is chosen by default.
            Funcoes.CriaComboUF(cmbC112_UF, False)
            Dim oItemX As New ComboItem

            oItemX.add("", "")
            oItemX.add("0-Documento Estadual Arrecadação", "0")
            oItemX.add("1–GNRE", "1")
            oItemX.Bind(cmbC112_COD_DA)
        End If

        oCertificadoConsulta = Nothing

        ' When GCD is "S", the public-certificate option is forced off and the serial cleared, so
        ' the own-certificate path below is always taken.
        If GCD = "S" Then
            OpcaoCertificadoPublico = "N"
            MySettingsCertificadoSerial = ""
        End If

        oCertificadoConsulta = Nothing
        oCertificadoManifestacao = Nothing

        ' On the public path only the consultation certificate is loaded and
        ' oCertificadoManifestacao stays Nothing. On the own path, the first eight characters of
        ' Identificacao are passed and the same object serves both roles.
        If OpcaoCertificadoPublico = "S" Then
            Funcoes.RecuperaCertificadoPublicoTelveza(oCertificadoConsulta, "", My.MySettings.Default.ConnectionStringDB2)
        Else
            Try
                Dim CNPJDaIdentificacao As String = Mid(Identificacao, 1, 8)
                Funcoes.RecuperaCertificadoProprioNoServidor(GCD, oCertificadoConsulta, My.MySettings.Default.IDCentralizador, CNPJDaIdentificacao, "", My.MySettings.Default.ConnectionStringDB2, Identificacao)
                oCertificadoManifestacao = oCertificadoConsulta
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                ' BeginInvoke posts Close to the message loop, so the form closes after Load
                ' returns; Exit Sub skips the rest of the setup.
                BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Close))
                Exit Sub
            End Try
        End If

        LimparTela()

        ' This is reset on every load; only a Yes to the question below sets it True.
        DataEntradaDefaultHoje = False

        dtPicker.Value = Now()
        txtDataEntradaSaidaApuracao.Text = "__/__/____"

        If ObrigatorioDigitarDataApuracao = True Then
            dtPicker.Enabled = False
        Else
            dtPicker.Enabled = True
        End If

        ' The question is asked only for single-type operations, and only when the date is not
        ' mandatory and the form is not query-only.
        If Not TipoDOCOperacao = "NFECTE" Then
            If Not ObrigatorioDigitarDataApuracao And Not SomenteConsulta Then
                Dim DataDefault As Boolean
                DataDefault = MsgBox("Deseja Assumir a Data de Hoje Como Data Default para Entrada da NFe se não houver Data de Entrada/Saida no XML e se também a  NFE Ainda não tenha sido Validada ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes
                If DataDefault = True Then
                    DataEntradaDefaultHoje = True
                End If
            End If
        End If

        btnCalcularGNRE.Visible = False

        ' IndexOf on the returned list is a substring search, so the button shows when the
        ' centralizer ID appears anywhere in that text.
        If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) Or Funcoes.LstCentralizadoresRenrirex("N", Nothing, ConnectionStringDB2).IndexOf(MySettingsIDCentralizador) >= 0 Then
            btnCalcularGNRE.Visible = True
        End If

        If ModoCalculoGNRE Then
            btnSalvaClassificacao.Enabled = False
        End If

        Dim OleDbCmdX As New OleDbCommand()
        Dim ConnX As New OleDbConnection()
        Dim ReaderX As OleDbDataReader
        Dim QuerySQLX As String
        QuerySQLX = ""
        ' This stays "N" when the user has no row or the query fails.
        Dim RespeitaDataLimite As String = "N"

        ConnX.ConnectionString = ConnectionStringDB2

        Try
            If ConnX.State = ConnectionState.Closed Then ConnX.Open()
            ' ISNULL turns a null column into 'N'. The positional "?" parameter gets the login, or
            ' "" when the login is Nothing.
            QuerySQLX = "select RespeitaDataLimite = ISNULL(RespeitaDataLimite,'N') from RFDUsuariosAdmin u with (nolock)"

            QuerySQLX += " where CPF = ?"

            OleDbCmdX.Connection = ConnX
            OleDbCmdX.CommandText = QuerySQLX
            OleDbCmdX.Parameters.AddWithValue("?", If(My.MySettings.Default.UsuarioLogin, ""))

            ReaderX = OleDbCmdX.ExecuteReader()

            If ReaderX.Read() Then
                RespeitaDataLimite = ReaderX("RespeitaDataLimite").ToString.Trim
            End If

            ReaderX.Close()
        Catch ex As Exception
            ' The error is only reported, and loading continues with the default "N"; Finally
            ' always closes the connection.
            MsgBox("Mensagem do Sistema: " + ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        Finally
            If ConnX.State = ConnectionState.Open Then ConnX.Close()
        End Try

        If Dormenia Then
            lblDataEntradaMercadoria.Visible = True
            txtDataEntradaSaida.Visible = True

            ' This test reads the stored setting, not the value just queried; profile "6" with the
            ' setting "N" hides the entry-date field.
            If My.MySettings.Default.RespeitaDataLimite = "N" And My.MySettings.Default.PerfilUsuario = "6" Then
                lblDataEntradaMercadoria.Visible = False
                txtDataEntradaSaida.Visible = False
            End If

            ' Profile "5" gets both labels renamed and moved whatever the flag. Profile "6" gets
            ' the same layout only with the flag "S"; otherwise only Label2 is renamed.
            If (My.MySettings.Default.PerfilUsuario = "5" And RespeitaDataLimite = "S") Or (My.MySettings.Default.PerfilUsuario = "6" And RespeitaDataLimite = "S") Then
                Label2.Text = "Data Lançamento:"
                lblDataEntradaMercadoria.Text = "Data Entrada Mercadoria:"
                Label2.Location = New Point(710, 8)
                lblDataEntradaMercadoria.Location = New Point(666, 29)
            ElseIf (My.MySettings.Default.PerfilUsuario = "5" And RespeitaDataLimite = "N") Then
                Label2.Text = "Data Lançamento:"
                lblDataEntradaMercadoria.Text = "Data Entrada Mercadoria:"
                Label2.Location = New Point(710, 8)
                lblDataEntradaMercadoria.Location = New Point(666, 29)
            ElseIf My.MySettings.Default.PerfilUsuario = "6" Then
                Label2.Text = "Data Entrada Mercadoria:"
                Label2.Location = New Point(666, 8)
            End If
        End If

        lblValorTotal.Visible = False
        txtValorTotal.Visible = False

        ' When the form is opened from visualization or CTe validation, the lookup runs
        ' immediately with the same sender and event args; otherwise the user types the key.
        If OrigemChamada = "VisualizacaoNF" Or OrigemChamada = "Valida-CTE" Then
            btnConsultaNF_Click(sender, e)
        Else
            txtChaveAcessoNFE.Focus()
        End If
    End Sub

End Class
