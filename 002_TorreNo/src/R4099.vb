' Windows form that assembles, validates, saves and transmits a 4099 event for one period and
' inbox, using R4099Funcoes for contact lookup, validation, XML generation and saving, and
' TORROREXReinfPrincipalFuncoes for sending. The caller must set the public fields before the form
' loads, because Load reads Mes, Ano, CaixaEntrada and Reabertura. Clicking save copies the screen
' values into a fresh R4099Funcoes, then generates the XML, saves it and transmits it.
Imports TORROREXFuncoes

Public Class R4099
    Dim Funcoes As New TORROREXMonitorFuncoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GCD As String = ""

    Public Ano As String = ""
    Public Mes As String = ""
    Public Reabertura As Boolean = False

    Private Sub R4099_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The day is fixed at 1. The string is parsed with the current culture's date order, so
        ' Mes and Ano must be numeric text that fits it.
        dtpperApur.Value = CDate("01/" & Mes & "/" & Ano)
        ' Builds a 34-character ID: "1", then the first 8 characters of CaixaEntrada right-padded
        ' with zeros to 14, then a 14-digit timestamp, then "00001". A 5-character inbox still
        ' yields 14 characters after padding.
        txtID.Text = "1" & Mid(CaixaEntrada, 1, 8).PadRight(14, "0") & Format(Date.Now, "yyyyMMddHHmmss") & "00001"
        txtnrInsc.Text = CaixaEntrada

        PreencheComboboxIndicativoFechamentoReabertura()
        ' This must follow the fill call, because that call clears the items and forces index 0.
        If Reabertura = True Then
            cmbfechRet.SelectedIndex = 1
        Else
            cmbfechRet.SelectedIndex = 0
        End If

        BuscaDadosContato()
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the responsible person's contact data for CaixaEntrada into the fields. On any
    ''' exception it only shows the message and leaves the fields unchanged.
    ''' </summary>
    Sub BuscaDadosContato()
        Try
            Dim objR4099Funcoes As New R4099Funcoes
            objR4099Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            objR4099Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            objR4099Funcoes.CaixaEntrada = CaixaEntrada
            objR4099Funcoes.BuscaDadosContato()

            txtnmResp.Text = objR4099Funcoes.nmResp
            mskcpfResp.Text = objR4099Funcoes.cpfResp
            msktelefone.Text = objR4099Funcoes.telefone
            txtemail.Text = objR4099Funcoes.email
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PreencheComboboxIndicativoFechamentoReabertura()
        ' Clearing first keeps a repeated call from adding the two options twice.
        If cmbfechRet.Items.Count > 0 Then
            cmbfechRet.Items.Clear()
        End If

        cmbfechRet.Items.Add("0 - Fechamento")
        cmbfechRet.Items.Add("1 - Reabertura")

        cmbfechRet.SelectedIndex = 0
    End Sub

    Private Sub btnSalvarEvento_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarEvento.Click
        Try
            Dim objR4099Funcoes As New R4099Funcoes
            objR4099Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            objR4099Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            objR4099Funcoes.CaixaEntrada = CaixaEntrada
            objR4099Funcoes.Ano = Ano
            objR4099Funcoes.Mes = Mes
            objR4099Funcoes.ID = txtID.Text.Trim
            objR4099Funcoes.perApur = Format(dtpperApur.Value, "yyyy-MM")
            ' An empty txttpInsc makes Substring throw, and the outer handler shows that message.
            objR4099Funcoes.tpInsc = txttpInsc.Text.Trim.Substring(0, 1)
            objR4099Funcoes.nrInsc = txtnrInsc.Text.Trim
            objR4099Funcoes.nmResp = txtnmResp.Text
            objR4099Funcoes.cpfResp = mskcpfResp.Text.Replace(",", "").Replace("-", "")
            ' For example, "(11) 1234-5678" becomes "1112345678".
            objR4099Funcoes.telefone = msktelefone.Text.Replace("(", "").Replace(")", "").Replace("-", "").Replace(" ", "")
            objR4099Funcoes.email = txtemail.Text
            ' Takes the leading digit of the selected option, so the value is "0" or "1".
            objR4099Funcoes.fechRet = cmbfechRet.Text.Substring(0, 1)

            ' Validation failure leaves the form open and skips saving and sending. Finally still
            ' restores the cursor.
            If objR4099Funcoes.ValidaConteudo = False Then
                MsgBox(objR4099Funcoes.MensagemErro, MsgBoxStyle.Information)
                Exit Sub
            End If

            objR4099Funcoes.Usuario = MySettingsUsuarioLogin

            ' The event is generated and saved before transmission, so the saved record exists
            ' even if sending fails.
            objR4099Funcoes.GeraR4099XML(My.Settings.PathNFeXML, GCD, Diversos.IDCentralizador)
            objR4099Funcoes.SalvaR4099()

            Try
                Me.Cursor = Cursors.WaitCursor
                Application.DoEvents()

                ' Gives a type of "4099F" for closing and "4099R" for reopening.
                Dim vISSXTMP As String = IIf(objR4099Funcoes.fechRet = "0", "F", "R")

                Dim objTORROREXReinfPrincipalFuncoes As New TORROREXReinfPrincipalFuncoes(GCD, Diversos.IDCentralizador, CaixaEntrada, Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
                Dim retEnvio As Boolean = objTORROREXReinfPrincipalFuncoes.TransmitirEnvioLoteAPIReinf(My.Settings.PathNFeXML, objR4099Funcoes.ID, "4099" + vISSXTMP, objR4099Funcoes.XMLEvt, objR4099Funcoes.Ano, objR4099Funcoes.Mes, MySettingsUsuarioLogin)

                ' On failure the form stays open so the user can retry.
                If retEnvio = False Then
                    MsgBox("Evento Não Enviado!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Else
                    MsgBox("Evento Enviado com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
                    Me.Close()
                    Me.Dispose()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End Try
    End Sub
End Class
