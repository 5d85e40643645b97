Partial Public Class frmNFC

    ' The handlers of frmNFC.EventosSefazTicket.vb that open frmRFDMonitorConsultaXMLInutil, a screen that exists nowhere.

    ' from frmNFC.EventosSefazTicket.vb
    ''' <summary>
    ''' Opens the voided-number import for model 65 only. The import competence is the month and
    ''' year of txtDe, so the movement type must be "Saída".
    ''' </summary>
    Private Sub btnNFCInutilizadasPortalSefaz_Click(sender As Object, e As EventArgs) Handles btnNFCInutilizadasPortalSefaz.Click

        'OBS: MODIFICACAO EM 07/12/2022
        '--------------------------------
        'SERA FIXADO NO SISTEMA MODELO 65
        'NFC-e MODELO 65
        '----------------  

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.cmbTipoMovimento.Text <> "Saída" Then
            MsgBox("Para Buscar Números Inutilizados Voce Deve Estar com o Tipo de Movimento Igual a Saída!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        Dim vAnoCorrente, vMesCorrente As String
        ' The year is padded to four digits and the month to two, e.g. March gives "03". These
        ' strings name the competence in the messages and on the child form.
        vAnoCorrente = Format(txtDe.Value.Year, "0000")
        vMesCorrente = Format(txtDe.Value.Month, "00")

        Dim frmMAIN As frmRFDMonitorConsultaXMLInutil
        'PARA BUSCAR NOTAS INUTILIZADAS NO MODELO 65 NO PORTAL DA SEFAZ

        Dim vMSGPerguntaEnvioDados As String = ""

        If TSPED = "S" Then
            vMSGPerguntaEnvioDados = "ATENÇÃO:" & vbCrLf
            vMSGPerguntaEnvioDados += vbCrLf & "As informações que serão lidas da Pagina do Portal pode apresentar divergência decorrente de mudança do layout interno da pagina feito pela própria SEFAZ sem aviso prévio!"

            ' The answer to this notice is not read. Only the confirmation that follows decides
            ' whether to continue.
            MsgBox(vMSGPerguntaEnvioDados, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")

            vMSGPerguntaEnvioDados = "ATENÇÃO:" & vbCrLf
            vMSGPerguntaEnvioDados += vbCrLf & "Os número inutilizados constantes no portal da NFC-e não possuem competência a que pertencem." & vbCrLf
            vMSGPerguntaEnvioDados += vbCrLf & "Somente os números cuja data de Inutilização seja da Competencia " & vMesCorrente & "/" & vAnoCorrente & " é que serão consideradas." & vbCrLf
            vMSGPerguntaEnvioDados += vbCrLf & "As mesmas entrarão na Base de Dados na competência selecionada: " & vMesCorrente & "/" & vAnoCorrente & vbCrLf
            vMSGPerguntaEnvioDados += vbCrLf & "Se desejar colocar os números em competências diferentes, an tela de Gestão de Documentos Importados, utilize a opção no Menu 'Manutenção / Digitação NFC-e Denegadas / Números Inutilizados', para move-las entre competências." & vbCrLf
            vMSGPerguntaEnvioDados += vbCrLf & vbCrLf & "Deseja Prosseguir com a Importação?"
        Else
            vMSGPerguntaEnvioDados = "Deseja Importar do Portal da Sefaz as NFC-e Inutilizadas COMO SENDO " & vMesCorrente & "/" & vAnoCorrente & " ?"
        End If

        If MsgBox(vMSGPerguntaEnvioDados, MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        frmMAIN = New frmRFDMonitorConsultaXMLInutil

        frmMAIN.Modelo = "65"
        frmMAIN.UF = vUF
        frmMAIN.CaixaEntrada = Identificacao
        frmMAIN.MySettingsNomeCentralizador = My.Settings.NomeCentralizador
        frmMAIN.Ano = vAnoCorrente
        frmMAIN.Mes = vMesCorrente
        frmMAIN.ConnectionStringSPED = ConnectionStringSPED
        frmMAIN.TSPED = TSPED
        ' Set to True here as well as when changing dates, so the child form gets the same flag
        ' from both buttons.
        frmMAIN.OrigemAlterandoData = True
        frmMAIN.ShowDialog()

    End Sub

    ' from frmNFC.EventosSefazTicket.vb
    ''' <summary>
    ''' Changes the emission date of the selected voided numbers. It requires the status combo to
    ''' read exactly "I-Números Inutilizados".
    ''' </summary>
    Private Sub btnSalvarDataInutilizada_Click(sender As Object, e As EventArgs) Handles btnSalvarDataInutilizada.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.cmbStatus.Text <> "I-Números Inutilizados" Then
            MsgBox("Status 'I-Números Inutilizados' Não Selecionado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        Dim vNovaData As String
        vNovaData = ""

' Repeats until the text parses as a date. An empty answer, including Cancel, leaves without
' changes.
Tentativa:
        vNovaData = InputBox("Informe a Data de Emissao para Preenhcimento das Notas Selecinadas no formato dd/MM/aaaa", "Data", "")
        If vNovaData.Trim.Length = 0 Then Exit Sub
        ' IsDate and CDate follow the current culture, so the dd/MM/aaaa hint holds only where
        ' that culture reads day first. The typed text is passed on unchanged.
        If Not IsDate(vNovaData) Then
            MsgBox("Data Inválida!", MsgBoxStyle.Exclamation, "MENSAGEM")
            GoTo Tentativa
        End If

        Dim msgPergunta As String = "Confirma alteração da Data das notas para (" & vNovaData & ")?" & vbCrLf
        ' Ano and Mes on the child form come from the new date, not from txtDe.
        Dim vAnoCorrente As String = Format(CDate(vNovaData).Year, "0000")
        Dim vMesCorrente As String = Format(CDate(vNovaData).Month, "00")

        If MsgBox(msgPergunta, MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        ' This form is never shown. It is used only to run AlteraDataEmissaoNFENFC for each row.
        Dim frmMAIN As New frmRFDMonitorConsultaXMLInutil

        frmMAIN.Modelo = "65"
        frmMAIN.UF = vUF
        frmMAIN.CaixaEntrada = Identificacao
        frmMAIN.MySettingsNomeCentralizador = My.Settings.NomeCentralizador
        frmMAIN.Ano = vAnoCorrente
        frmMAIN.Mes = vMesCorrente
        frmMAIN.ConnectionStringSPED = ConnectionStringSPED
        frmMAIN.TSPED = TSPED
        frmMAIN.OrigemAlterandoData = True

        Try

            Dim vSerie, vNumero As String
            vSerie = ""
            vNumero = ""

            ' Each row is changed on its own. If one fails, the rows before it keep the new date,
            ' and the refresh below is skipped.
            For i As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                vSerie = DataGridView1.SelectedRows(i).Cells("Serie").Value.ToString
                vNumero = DataGridView1.SelectedRows(i).Cells("NumeroNFE").Value.ToString
                frmMAIN.AlteraDataEmissaoNFENFC(vSerie, vNumero, vNovaData)
            Next

            MsgBox("Datas Alteradas Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.btnRefresh_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

End Class
