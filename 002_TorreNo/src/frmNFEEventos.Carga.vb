' Sets up a filter screen for NFe events. On load, a DadosSPED object built from the connection
' settings and CaixaEntrada reports whether that inbox ignores Sefaz. If it does, the user is
' warned and the form closes with no controls set. Otherwise the shared DB connection is pointed
' at the SPED database and bound to cmd. The filters then get their defaults: a date range,
' manifestation types, document model, a disabled print button and an empty status.
Partial Public Class frmNFEEventos
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim D As TORROREXFuncoes.DadosSPED = New TORROREXFuncoes.DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        'VERIFICA SE CAIXA IGNORA SEFAZ 
        If D.VerificarSeIgnoraSefaz(CaixaEntrada) Then
            Call Beep()
            Call MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & ControlChars.CrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            ' Closing here leaves every control untouched, because all setup sits in the Else
            ' branch.
            Me.Close()
        Else

            Dim StringConexao As String = ""
            Dim StringConexao2 As String = ""
            Dim DataDe As Date
            DB.ConnectionString = ConnectionStringSPED
            ' From here on cmd runs against the SPED connection string set on the line above.
            cmd.Connection = DB
            'CARREGAR DATAS
            DataDe = New Date(Now.Year, Now.Month, 1)
            ' The date above is built from its parts, so it gives the first of the month
            ' whatever the current culture's date order.
            txtDe.Value = DataDe
            ' Now.Date drops the time of day, so the range runs from the first of the month to
            ' today.
            txtAte.Value = Now.Date

            ' The four specific manifestation types start checked, while both the "all" and "none"
            ' options start unchecked.
            btnTodosOsEventosDeManifestacoes.Checked = False
            btnNenhumEventoDeManifestacao.Checked = False
            btnManifestacaoConfirmacao.Checked = True
            btnManifestacaoCiencia.Checked = True
            btnManifestacaoDesconhecimento.Checked = True
            btnManifestacaoNaoRealizada.Checked = True
            chkManifestacaoVencidas.Enabled = True

            '---------------------------------------------------------------------------------------
            'MODELO NFE
            cmbTipoDocumento.Items.Clear()
            cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
            cmbTipoDocumento.Items.Add("55-NFe (Saída) ")
            ' Index 0 selects the inbound entry added first.
            cmbTipoDocumento.SelectedIndex = 0
            '-------------------------------------------------------------------------------------
            'DESABILITAR BOTAO IMPRIMIR
            btnImprimir.Enabled = False
            '________________________________________________________________________________________
            lblStatus.Text = ""
        End If
    End Sub
    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
