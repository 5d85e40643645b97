' Windows Forms handlers for the R-4020 event screen: loading the form, listing saved events for a
' month, saving, deleting, printing, transmitting selected events and loading one back for
' editing. Each action creates a fresh R4020Funcoes object, copies connection strings,
' CaixaEntrada and the month and year from dtpGeracao into it, then calls its methods in a fixed
' order. The form-level flag ExigirSalvarEventoGeral is shared state: most navigating handlers
' call ValidarAcaoSalvarGeral first and stop while it is True. Save and delete clear the flag
' before reusing the New and Refresh handlers, so those handlers are not blocked.
Imports System.Data.OleDb
Imports TORROREXFuncoes.Diversos
Imports System.Data.SqlClient
Imports System.IO.StringWriter
Imports System.Xml.XPath


Partial Public Class R4020
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These WithEvents fields let the Handles clauses in this part bind to the controls, as
    ''' btnImprimir_Click does with btnImprimir.
    ''' </summary>
    Friend WithEvents txtvlrNPP As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDepCofins As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbrelFontPg_InfoPgtoExt As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtvlrDepIR As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmbisenImun As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtIdeEvtAdic As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox

    ''' <summary>
    ''' The functions object is needed only to fill cmbnatRend; the other combos are filled by
    ''' unqualified helpers.
    ''' </summary>
    Private Sub R4020_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim classe As New TORROREXFuncoes.R4020Funcoes
        ' Each combo is filled and then set to its first entry, so none starts with no selection
        ' and later SelectedValue reads return a value.
        CriaComboIndRetif(Nothing, Me.cmbIndRetif)
        Me.cmbIndRetif.SelectedIndex = 0

        CriaComboIsenImun(Nothing, Me.cmbisenImun)
        Me.cmbisenImun.SelectedIndex = 0

        classe.CriaComboNatRend(Nothing, Me.cmbnatRend)
        Me.cmbnatRend.SelectedIndex = 0

        CriaComboIndFciScp(Nothing, Me.cmbindFciScp)
        Me.cmbindFciScp.SelectedIndex = 0

        CriaComboTipoProcesso(Nothing, Me.cmbtpProcRet)
        Me.cmbtpProcRet.SelectedIndex = 0

        CriaComboIndOrigRec(Nothing, Me.cmbindOrigRec_infoProcJud)
        Me.cmbindOrigRec_infoProcJud.SelectedIndex = 0

        CriaComboTpInscAdv(Nothing, Me.cmbtpInscAdv_InfoProcJud)
        Me.cmbtpInscAdv_InfoProcJud.SelectedIndex = 0

        CriaComboIndNIF(Nothing, Me.cmbindNIF_InfoPgtoExt)
        Me.cmbindNIF_InfoPgtoExt.SelectedIndex = 0

        CriaComboRelFontPg(Nothing, Me.cmbrelFontPg_InfoPgtoExt)
        Me.cmbrelFontPg_InfoPgtoExt.SelectedIndex = 0

        CriaComboFrmTribut(Nothing, Me.cmbfrmTribut_InfoPgtoExt)
        Me.cmbfrmTribut_InfoPgtoExt.SelectedIndex = 0

        ' Builds a day-first string from the current month and year, so month 3 gives "01/3/" plus
        ' the year, which is converted to the picker's Date. If the value changes, this also
        ' raises dtpGeracao_ValueChanged.
        Me.dtpGeracao.Value = "01/" + Date.Now.Month.ToString + "/" + Date.Now.Year.ToString
        ' The same CaixaEntrada value fills both inscription boxes as the starting value.
        Me.txtnrInsc.Text = CaixaEntrada
        Me.txtnrInscEstab.Text = CaixaEntrada

        LimpaTela()
    End Sub

    ''' <summary>
    ''' Returns True unless ExigirSalvarEventoGeral is set. In that case it tells the user to save
    ''' or delete the whole event and returns False, and callers then exit without clearing the
    ''' screen.
    ''' </summary>
    Private Function ValidarAcaoSalvarGeral() As Boolean
        ValidarAcaoSalvarGeral = True
        If ExigirSalvarEventoGeral = True Then
            MsgBox("Atenção! Este evento está sendo Incluído ou sofreu Alterações que precisam ser salvas!" & vbCrLf & "Salve o Evento completo, ou caso deseje cancelar a Inclusão/Alteração realizada, exclua o Evento completo.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            ValidarAcaoSalvarGeral = False
        End If
    End Function

    ''' <summary>
    ''' When blocked, only the clearing is skipped; the picker keeps its new value.
    ''' </summary>
    Private Sub dtpGeracao_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpGeracao.ValueChanged
        If ValidarAcaoSalvarGeral() = False Then Exit Sub
        LimpaTela()
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        If ValidarAcaoSalvarGeral() = False Then Exit Sub
        ' Dispose follows Close so the form's resources are released as soon as it is closed.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnNovoEvento_Click(sender As System.Object, e As System.EventArgs) Handles btnNovoEvento.Click
        If ValidarAcaoSalvarGeral() = False Then Exit Sub
        LimpaTela()
        TabControl1.SelectedTab = TabPage1
    End Sub

    ''' <summary>
    ''' Builds a 34-character ID: "1", the first 8 characters of CaixaEntrada right-padded with
    ''' zeros to 14, a 14-digit timestamp to the second, then "00001". For a CaixaEntrada starting
    ''' "12345678", the middle part is "12345678000000". Two calls within the same second produce
    ''' the same ID.
    ''' </summary>
    Public Sub BuscaID()
        Try
            Dim QUAL As String = ""
            QUAL = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0") & _
                   Format(Date.Now, "yyyyMMddHHmmss") & _
                   "00001"
            txtID.Text = QUAL
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnRefreshEventos_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshEventos.Click
        Try
            If ValidarAcaoSalvarGeral() = False Then Exit Sub

            LimpaTela()
            ' The grid is formatted before and after it is filled, so columns are set both for the
            ' cleared grid and for the loaded rows.
            FormataGrid(DataGridEventosPagamentos, True)
            Dim classe As New TORROREXFuncoes.R4020Funcoes

            ' Listing uses the CENTRALIZADOR and MYGASGER connection strings and filters by
            ' dtpGeracao's month and year.
            classe.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            classe.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            classe.CaixaEntrada = CaixaEntrada
            classe.Mes = Me.dtpGeracao.Value.Month
            classe.Ano = Me.dtpGeracao.Value.Year
            classe.PreencheGridRegistrosGravados(Me.DataGridEventosPagamentos)
            FormataGrid(DataGridEventosPagamentos, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Transmits every selected row independently. A failed row sets FalhaTransmissao and the loop
    ''' moves on, so one summary message at the end covers the whole batch.
    ''' </summary>
    Private Sub btnEnviarEvento_Click(sender As System.Object, e As System.EventArgs) Handles btnEnviarEvento.Click
        If ValidarAcaoSalvarGeral() = False Then Exit Sub
        If DataGridEventosPagamentos.SelectedRows.Count = 0 Then
            MsgBox("Nenhum Evento selecionado para ser Transmitido.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim TotalRegistros As Integer = 0
        Dim FalhaTransmissao As Boolean = False
        For TotalRegistros = 0 To DataGridEventosPagamentos.SelectedRows.Count - 1
            Dim classe As New TORROREXFuncoes.R4020Funcoes

            classe.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            classe.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            classe.CaixaEntrada = CaixaEntrada
            classe.Mes = Me.dtpGeracao.Value.Month
            classe.Ano = Me.dtpGeracao.Value.Year
            ' A new functions object per row keeps one row's loaded fields and XML from carrying
            ' into the next.
            classe.ID = DataGridEventosPagamentos.SelectedRows.Item(TotalRegistros).Cells("ID").Value.ToString.Trim()
            ' Loading and XML generation sit outside the inner Try, so an exception there leaves
            ' the whole handler and skips the summary message.
            classe.BuscaRegistroIDR4020()

            ' An event saved without stored XML has it generated and saved first, so transmission
            ' always sends classe.XMLEvt built from the stored record.
            If classe.XMLEvt.Trim.Length = 0 Then
                classe.GeraR4020XML(My.Settings.PathNFeXML, GCD, IDCentralizador)
                classe.SalvaXML()
            End If

            Try
                Me.Cursor = Cursors.WaitCursor
                ' DoEvents lets the wait cursor show before the call blocks the UI thread.
                Application.DoEvents()

                Dim ClasseTORROREXMonitorFuncoes As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, IDCentralizador, CaixaEntrada, ConnectionStringDB2, ConnectionStringDB)

                ' The transmitter gets ConnectionStringDB2 and ConnectionStringDB, not the
                ' CENTRALIZADOR and MYGASGER pair used for loading the record.
                Dim Transmitido As Boolean = ClasseTORROREXMonitorFuncoes.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, classe.ID, "R4020", classe.XMLEvt, classe.Ano, classe.Mes, MySettingsUsuarioLogin)

                If Transmitido = False Then
                    FalhaTransmissao = True
                    ' Continue For still runs the Finally block, so the cursor is restored for
                    ' failed rows too.
                    Continue For
                End If
            Catch ex As Exception
                FalhaTransmissao = True
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Finally
                Me.Cursor = Cursors.Default
                Application.DoEvents()
            End Try
        Next
        If FalhaTransmissao = True Then
            MsgBox("Um ou mais Eventos não foram Transmitidos! Consulte a Gestão da Transmissão de Eventos do REINF.", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("Eventos Transmitidos! Consulte o resultado do Processamento na Gestão da Transmissão de Eventos do REINF.", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub

    ''' <summary>
    ''' Saving follows a fixed order: validate, SalvaR4020, reload the row by ID, generate and store
    ''' its XML, then log classe.SQL with operation "I". The reload makes the XML reflect what was
    ''' actually stored.
    ''' </summary>
    Private Sub btnSalvarEvento_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarEvento.Click
        Try
            Dim classe As New TORROREXFuncoes.R4020Funcoes
            ' Unlike the other handlers here, saving passes ConnectionStringDB and
            ' ConnectionStringDB2 as the two connection strings.
            classe.ConnectionStringCENTRALIZADOR = ConnectionStringDB
            classe.ConnectionStringMYGASGER = ConnectionStringDB2
            classe.CaixaEntrada = CaixaEntrada
            classe.Mes = Me.dtpGeracao.Value.Month
            classe.Ano = Me.dtpGeracao.Value.Year
            classe.Usuario = MySettingsUsuarioLogin
            classe.ID = Me.txtID.Text.Trim
            classe.indRetif = Me.cmbIndRetif.SelectedValue.ToString
            classe.nrRecibo = Me.txtnrRecibo.Text.Trim
            ' Only the month and year of dtpperApur are kept; the day is always "01".
            classe.perApur = "01/" & Me.dtpperApur.Value.Month & "/" & Me.dtpperApur.Value.Year
            ' Only the first character of each type box is stored. An empty box makes Substring
            ' throw, which the Catch below reports.
            classe.tpInsc = Me.txttpInsc.Text.Trim.Substring(0, 1)
            ' nrInsc comes from CaixaEntrada, not from txtnrInsc, so edits to that box are not
            ' saved.
            classe.nrInsc = CaixaEntrada
            classe.tpInscEstab = Me.txttpInscEstab.Text.Trim.Substring(0, 1)
            classe.nrInscEstab = Me.txtnrInscEstab.Text
            classe.cnpjBenef = Me.txtcnpjBenef.Text
            classe.nmBenef = Me.lblnmBenef.Text
            classe.isenImun = Me.cmbisenImun.SelectedValue.ToString()
            classe.ideEvtAdic = Me.txtIdeEvtAdic.Text
            classe.OrigemRegistro = "Manual"

            ' ValidaConteudo supplies MensagemErro, and nothing is written when it returns False.
            If classe.ValidaConteudo = False Then
                MsgBox(classe.MensagemErro, MsgBoxStyle.Information)
                Exit Sub
            End If

            classe.SalvaR4020()
            classe.BuscaRegistroIDR4020()
            classe.GeraR4020XML(My.Settings.PathNFeXML, GCD, IDCentralizador)
            classe.SalvaXML()
            Dim classeLog As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            classeLog.GravaLogREINF(classe.SQL, "TELA R-4020", MySettingsUsuarioLogin, "R4020", "", classe.ID, "I")

            MsgBox("Salvo com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' Cleared before btnNovoEvento_Click, whose ValidarAcaoSalvarGeral check would
            ' otherwise block the follow-up clear and refresh.
            ExigirSalvarEventoGeral = False

            btnNovoEvento_Click(sender, e)
            btnRefreshEventos_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnExcluirEvento_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirEvento.Click
        Try
            ' Deletion can go ahead with no grid selection when an unsaved event is pending,
            ' because the target is txtID rather than the selected row.
            If Me.DataGridEventosPagamentos.SelectedRows.Count = 0 And ExigirSalvarEventoGeral = False Then
                MsgBox("Não existem linhas para excluir!", MsgBoxStyle.Information, "ERRO")
                Exit Sub
            End If

            If MsgBox("O registro será excluído. Deseja continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim classe As New TORROREXFuncoes.R4020Funcoes
            classe.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            classe.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            classe.CaixaEntrada = CaixaEntrada
            classe.Ano = Me.dtpGeracao.Value.Year
            classe.Mes = Me.dtpGeracao.Value.Month
            classe.ID = Me.txtID.Text.Trim
            classe.ExcluiRegistroIDR4020()

            Dim classeLog As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' The log entry uses operation "E" and records the deleted ID in its text.
            classeLog.GravaLogREINF(classe.SQL, "TELA R-4020", MySettingsUsuarioLogin, "R4020", "REGISTRO " & classe.ID & " EXCLUÍDO PELA OPÇÃO DE EXCLUIR REGISTRO.", classe.ID, "E")

            MsgBox("Excluído com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' Cleared for the same reason as after saving, so the New and Refresh calls below are
            ' not blocked.
            ExigirSalvarEventoGeral = False

            btnNovoEvento_Click(sender, e)
            btnRefreshEventos_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        Try
            Dim classe As New TORROREXFuncoes.R4020Funcoes
            classe.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            classe.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            classe.CaixaEntrada = CaixaEntrada
            classe.Ano = Me.dtpGeracao.Value.Year
            classe.Mes = Me.dtpGeracao.Value.Month
            classe.MySettingsNomeCentralizador = MySettingsNomeCentralizador
            classe.MySettingsCentralizador = MySettingsCentralizador
            ' The report covers dtpGeracao's month and year and uses the form's MySettings name
            ' values.
            classe.ImprimeRelatorio()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub


    Private Sub DataGridEventosPagamentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridEventosPagamentos.CellClick
        ' Clicks that leave no full row selected are ignored before the pending-changes check
        ' runs.
        If Me.DataGridEventosPagamentos.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If ValidarAcaoSalvarGeral() = False Then Exit Sub

        LimpaTela()
        CarregaEventoSelecionado()
    End Sub

    Private Sub CarregaEventoSelecionado()
        Try
            ' The ID is read from CurrentRow, the clicked row, not from SelectedRows.
            Dim NumeroID As String = Me.DataGridEventosPagamentos.CurrentRow.Cells("ID").Value.ToString.Trim()

            Dim classe As New TORROREXFuncoes.R4020Funcoes

            classe.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            classe.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            classe.CaixaEntrada = CaixaEntrada
            classe.Ano = Me.dtpGeracao.Value.Year
            classe.Mes = Me.dtpGeracao.Value.Month
            classe.ID = NumeroID
            classe.BuscaRegistroIDR4020()


            ' PRENCHENDO AS INFORMAÇÕES DA TELA 
            Me.txtID.Text = NumeroID
            ' SelectedValue finds the combo entry whose value equals the stored code, the same
            ' values that saving reads back through SelectedValue.
            Me.cmbIndRetif.SelectedValue = classe.indRetif
            Me.txtnrRecibo.Text = classe.nrRecibo
            ' perApur is assigned directly to a Date property and converted implicitly.
            Me.dtpperApur.Value = classe.perApur
            Me.txtnrInsc.Text = classe.nrInsc
            Me.txtnrInscEstab.Text = classe.nrInscEstab
            If classe.cnpjBenef.Trim.Length > 0 Then
                Me.txtcnpjBenef.Text = classe.cnpjBenef
                ' The focus-lost handler is called directly with Nothing for both arguments, as if
                ' the field had lost focus, and only when a CNPJ was stored.
                txtcpfBenef_LostFocus(Nothing, Nothing)
            End If
            ' The additional event identifier is loaded whether or not a beneficiary CNPJ exists.
            Me.txtIdeEvtAdic.Text = classe.ideEvtAdic
            Me.cmbisenImun.SelectedValue = classe.isenImun
            'CARREGA A GRIDE COM AS INFORMAÇÕES DE PAGAMENTO 
            For Posicao As Integer = 0 To classe.DataSetIdePgto.Tables(0).Rows.Count - 1
                Me.DataGridIdePgto.Rows.Add()
                Me.DataGridIdePgto.Rows(Me.DataGridIdePgto.RowCount - 1).Cells("Sequencial").Value = classe.DataSetIdePgto.Tables(0).Rows(Posicao).Item("Sequencial").ToString.Trim
                Me.DataGridIdePgto.Rows(Me.DataGridIdePgto.RowCount - 1).Cells("natRend").Value = classe.DataSetIdePgto.Tables(0).Rows(Posicao).Item("natRend").ToString.Trim
                Me.DataGridIdePgto.Rows(Me.DataGridIdePgto.RowCount - 1).Cells("observ").Value = classe.DataSetIdePgto.Tables(0).Rows(Posicao).Item("observ").ToString.Trim()
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub


End Class
