' Drives the R-4010 event screen: loading it, clearing it, listing saved events for a period,
' transmitting the selected ones and saving the one being edited. Load fills every option combo
' and sets the generation period to the first day of the current month. Clearing, leaving,
' refreshing and transmitting all go through ValidarAcaoSalvarGeral first, so pending edits
' flagged by ExigirSalvarEventoGeral block them. Each database action builds its own R4010Funcoes,
' sets the connections, CaixaEntrada and the month and year, and then calls it.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.TORROREXReinfPrincipalFuncoes

Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    Private Sub R4010_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every combo is filled and then set to its first item; setting SelectedIndex to 0 throws
        ' ArgumentOutOfRangeException if the fill leaves a combo empty.
        Call CriaComboIndRetif(Nothing, cmbIndRetif)
        cmbIndRetif.SelectedIndex = 0

        Call CriaComboRelDep(Nothing, cmbrelDep)
        cmbrelDep.SelectedIndex = 0

        'Evento Principal
        Call CriaComboNatRend(Nothing, cmbnatRend)
        cmbnatRend.SelectedIndex = 0

        Call CriaComboIndFciScp(Nothing, cmbindFciScp)
        cmbindFciScp.SelectedIndex = 0

        'info Pagamento
        Call CriaComboIndTpDeducao(Nothing, cmbindTpDeducao_DetDed)
        cmbindTpDeducao_DetDed.SelectedIndex = 0

        Call CriaComboTpIsencao(Nothing, cmbtpIsencao)
        cmbtpIsencao.SelectedIndex = 0

        Call CriaComboTipoProcesso(Nothing, cmbtpProcRet)
        cmbtpProcRet.SelectedIndex = 0

        Call CriaComboIndTpDeducao(Nothing, cmbindTpDeducao)
        cmbindTpDeducao.SelectedIndex = 0

        Call CriaComboIndOrigRec(Nothing, cmbindOrigRec_InfoRRA)
        cmbindOrigRec_InfoRRA.SelectedIndex = 0

        Call CriaComboTpProcRRA(Nothing, cmbtpProcRRA_InfoRRA)
        cmbtpProcRRA_InfoRRA.SelectedIndex = 0

        Call CriaComboTpInscAdv(Nothing, cmbtpInscAdv_InfoRRA)
        cmbtpInscAdv_InfoRRA.SelectedIndex = 0

        Call CriaComboIndOrigRec(Nothing, cmbindOrigRec_infoProcJud)
        cmbindOrigRec_infoProcJud.SelectedIndex = 0

        Call CriaComboTpInscAdv(Nothing, cmbtpInscAdv_InfoProcJud)
        cmbtpInscAdv_InfoProcJud.SelectedIndex = 0

        Call CriaComboIndNIF(Nothing, cmbindNIF_InfoPgtoExt)
        cmbindNIF_InfoPgtoExt.SelectedIndex = 0

        Call CriaComboFrmTribut(Nothing, cmbfrmTribut_InfoPgtoExt)
        cmbfrmTribut_InfoPgtoExt.SelectedIndex = 0

        'Reembolso de Plano de Saúde / Benefiato Pago por terceiro
        Call CriaComboTpInsc(Nothing, cmbtpInscPrestador_InfoReemb)
        cmbtpInscPrestador_InfoReemb.SelectedIndex = 0

        Call CriaComboTpInsc(Nothing, cmbtpInsc_InfoReembDep)
        cmbtpInsc_InfoReembDep.SelectedIndex = 0

        ' The "01/M/YYYY" string is converted implicitly to a Date using the current culture, so
        ' it depends on day-first parsing; month 3 becomes "01/3/" plus the year. A real change of
        ' value also raises dtpGeracao_ValueChanged.
        dtpGeracao.Value = "01/" + Date.Now.Month().ToString() + "/" + Date.Now.Year().ToString()

        'Eventos
        txtnrInsc.Text = CaixaEntrada
        txtnrInscEstab.Text = CaixaEntrada
        LimpaTela()
    End Sub

    ''' <summary>
    ''' Returns False and warns while ExigirSalvarEventoGeral is set, and callers then exit without
    ''' acting. In this file only a successful save clears the flag.
    ''' </summary>
    Private Function ValidarAcaoSalvarGeral() As Boolean
        If ExigirSalvarEventoGeral = True Then
            MsgBox("Atenção! Este evento está sendo Incluído ou sofreu Alterações que precisam ser salvas!" & vbNewLine & "Salve o Evento completo, ou caso deseje cancelar a Inclusão/Alteração realizada, exclua o Evento completo.", MsgBoxStyle.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' A new generation period clears the screen, unless unsaved edits are pending.
    ''' </summary>
    Private Sub dtpGeracao_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeracao.ValueChanged
        If ValidarAcaoSalvarGeral() = False Then Exit Sub
        LimpaTela()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        If ValidarAcaoSalvarGeral() = False Then Exit Sub
        Me.Close()
        ' Dispose runs after Close so the form's resources are released as soon as the user
        ' leaves.
        Me.Dispose()
    End Sub

    Private Sub btnNovoEvento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoEvento.Click
        If ValidarAcaoSalvarGeral() = False Then Exit Sub
        LimpaTela()

        TabControl1.SelectedTab = TabPage1
    End Sub

    Public Sub BuscaID()
        Try
            Dim tmpID As String = ""

            ' The ID is "1", then the first 8 characters of CaixaEntrada padded on the right with
            ' zeros to 14, then a 14-digit timestamp, then "00001". CaixaEntrada "ABCDEFGHIJ"
            ' gives "1ABCDEFGH000000", then the timestamp, then "00001", which is 34 characters in
            ' all. A CaixaEntrada shorter than 8 characters is padded the same way.
            tmpID = "1" + Mid(CaixaEntrada, 1, 8).PadRight(14, "0"c) + Format(Date.Now, "yyyyMMddHHmmss") + "00001"

            txtID.Text = tmpID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    Private Sub btnRefreshEventos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEventos.Click
        Try
            If ValidarAcaoSalvarGeral() = False Then Exit Sub
            LimpaTela()

            FormataGrid(DataGridEventosPagamentos, True)

            Dim objReinfPrincFuncoes As New R4010Funcoes
            objReinfPrincFuncoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            objReinfPrincFuncoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            objReinfPrincFuncoes.CaixaEntrada = CaixaEntrada
            ' The month and year from dtpGeracao, not from dtpperApur, choose which period's saved
            ' records fill the grid.
            objReinfPrincFuncoes.Mes = dtpGeracao.Value.Month
            objReinfPrincFuncoes.Ano = dtpGeracao.Value.Year
            objReinfPrincFuncoes.PreencheGridRegistrosGravados(DataGridEventosPagamentos)

            FormataGrid(DataGridEventosPagamentos, True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnEnviarEvento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviarEvento.Click

        If ValidarAcaoSalvarGeral() = False Then Exit Sub

        If DataGridEventosPagamentos.SelectedRows.Count = 0 Then
            MsgBox("Nenhum Evento selecionado para ser Transmitido.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Failures are collected across all the selected rows, so one failed row does not stop the
        ' rows after it.
        Dim FalhaTransmissao As Boolean = False
        For i As Integer = 0 To DataGridEventosPagamentos.SelectedRows.Count - 1

            ' A new R4010Funcoes is built for each row, so no loaded record or XML carries over
            ' from the previous row.
            Dim objReinfPrincFuncoes As New R4010Funcoes
            objReinfPrincFuncoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            objReinfPrincFuncoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            objReinfPrincFuncoes.CaixaEntrada = CaixaEntrada
            objReinfPrincFuncoes.Mes = dtpGeracao.Value.Month
            objReinfPrincFuncoes.Ano = dtpGeracao.Value.Year

            Try
                objReinfPrincFuncoes.ID = DataGridEventosPagamentos.SelectedRows(i).Cells("ID").Value.ToString.Trim
                ' Loads the stored record for the row's ID, which fills XMLEvt with the XML passed
                ' to the transmission below.
                objReinfPrincFuncoes.BuscaRegistroIDR4010()
                ' DoEvents lets the wait cursor paint before the transmission call blocks the UI
                ' thread.
                Me.Cursor = Cursors.WaitCursor : Windows.Forms.Application.DoEvents()

                Dim objReinfPrinc As New TORROREXReinfPrincipalFuncoes(GCD, IDCentralizador, CaixaEntrada, ConnectionStringDB2, ConnectionStringDB)
                Dim envioLote As Boolean = objReinfPrinc.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, objReinfPrincFuncoes.ID, "R4010", objReinfPrincFuncoes.XMLEvt, objReinfPrincFuncoes.Ano, objReinfPrincFuncoes.Mes, MySettingsUsuarioLogin)

                ' A refused send marks the failure and skips to the next row; the Finally block
                ' still restores the cursor.
                If envioLote = False Then FalhaTransmissao = True : Continue For

            Catch ex As Exception
                ' The exception is shown for this row only, and the loop continues with the
                ' remaining rows.
                FalhaTransmissao = True
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Finally
                Me.Cursor = Cursors.Default : Windows.Forms.Application.DoEvents()
            End Try

        Next

        ' Shown once after the loop; a transmission that failed or was refused turns it into a
        ' warning. Per-event results have to be checked in the transmission management screen.
        If FalhaTransmissao = True Then
            MsgBox("Um ou mais Eventos não foram Transmitidos! Consulte a Gestão da Transmissão de Eventos do REINF.", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("Eventos Transmitidos! Consulte o resultado do Processamento na Gestão da Transmissão de Eventos do REINF.", MsgBoxStyle.Information, "MENSAGEM")
        End If

    End Sub

    Private Sub btnSalvarEvento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarEvento.Click
        Try

            Dim objReinfPrincFuncoes As New R4010Funcoes
            ' Saving uses ConnectionStringDB and ConnectionStringDB2 for these two properties.
            ' Refresh and transmit use the like-named ConnectionStringCENTRALIZADOR and
            ' ConnectionStringMYGASGER instead.
            objReinfPrincFuncoes.ConnectionStringCENTRALIZADOR = ConnectionStringDB
            objReinfPrincFuncoes.ConnectionStringMYGASGER = ConnectionStringDB2
            objReinfPrincFuncoes.CaixaEntrada = CaixaEntrada
            objReinfPrincFuncoes.Mes = dtpGeracao.Value.Month
            objReinfPrincFuncoes.Ano = dtpGeracao.Value.Year
            objReinfPrincFuncoes.Usuario = MySettingsUsuarioLogin

            'Evento Principal
            objReinfPrincFuncoes.ID = txtID.Text.Trim
            objReinfPrincFuncoes.indRetif = cmbIndRetif.SelectedValue.ToString
            objReinfPrincFuncoes.nrRecibo = txtnrRecibo.Text.Trim
            ' The period of apuration is always stored as the first day of the month chosen in
            ' dtpperApur, as a "01/M/YYYY" string.
            objReinfPrincFuncoes.perApur = "01/" + dtpperApur.Value.Month.ToString + "/" + dtpperApur.Value.Year.ToString
            ' Only the first character of the inscription type is kept. Empty text makes Substring
            ' throw, and the handler's Catch shows that error.
            objReinfPrincFuncoes.tpInsc = txttpInsc.Text.Trim.Substring(0, 1)
            objReinfPrincFuncoes.nrInsc = CaixaEntrada
            objReinfPrincFuncoes.tpInscEstab = txttpInscEstab.Text.Trim.Substring(0, 1)
            objReinfPrincFuncoes.nrInscEstab = txtnrInscEstab.Text
            objReinfPrincFuncoes.cpfBenef = txtcpfBenef.Text
            objReinfPrincFuncoes.nmBenef = lblnmBenef.Text
            objReinfPrincFuncoes.ideEvtAdic = txtIdeEvtAdic.Text.Trim

            ' When validation fails, MensagemErro is shown and nothing is written.
            If objReinfPrincFuncoes.ValidaConteudo = False Then
                MsgBox(objReinfPrincFuncoes.MensagemErro, MsgBoxStyle.Information)
                Exit Sub
            End If

            ' The order matters. The record is saved, reloaded by ID, and its XML is generated
            ' from the reloaded data. It is then saved again so the object's state after XML
            ' generation is written too.
            objReinfPrincFuncoes.SalvaR4010()
            objReinfPrincFuncoes.BuscaRegistroIDR4010()
            objReinfPrincFuncoes.GeraR4010XML(My.Settings.PathNFeXML, GCD, IDCentralizador)
            objReinfPrincFuncoes.SalvaR4010()


            Dim objReinfPrinc As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' Logs the SQL of the last save under action "I", using the ID that was just saved.
            objReinfPrinc.GravaLogREINF(objReinfPrincFuncoes.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", "", objReinfPrincFuncoes.ID, "I")

            MsgBox("Salvo com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

            ' The flag is cleared before the calls below, so the guards in the new-event and
            ' refresh handlers let them run. They then clear the screen and reload the grid.
            ExigirSalvarEventoGeral = False

            btnNovoEvento_Click(sender, e)
            btnRefreshEventos_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

End Class
