' Prepares the C197 generation screen when the form loads, and stops at once if the inbox is
' marked to ignore Sefaz. Otherwise it sets the competence date, loads the tax flags and the
' adjustment codes filtered by FiltroC3 and FiltroC4, and fills the document-type and status lists
' according to Bloco. When both filters are set it preselects the status and document type and
' runs the refresh directly. It then sets which Portaria 66 menus are enabled or visible, based on
' UF, the host name or the login.
Imports System.Net

Partial Public Class frmGerarC197
    Inherits System.Windows.Forms.Form

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        ' Close is followed by Dispose, so the form instance is released and cannot be shown
        ' again.
        Me.Dispose()
    End Sub
    Private Sub frmNFEV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Teste As New TORROREXFuncoes.DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        If Teste.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            ' Closing here skips the rest of the setup, because all of it sits in the Else branch.
            Me.Close()
        Else

            ' Val returns 0 for an empty or non-numeric year, so such a year falls through to the
            ' current-competence branch. The date literals are converted implicitly and rely on a
            ' day-first culture.
            If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
                Me.txtCompetencia.Value = "01/01/" & MySettingsExercicioEscolhido
                Me.txtCompetencia.MinDate = "01/01/" & MySettingsExercicioEscolhido
                Me.txtCompetencia.MaxDate = "31/12/" & MySettingsExercicioEscolhido
            Else
                Dim vData As Date = "01/" & Format(Now, "MM/yyyy")
                Dim Comp_Ano As String = ""
                Dim Comp_Mes As String = ""
                Dim Tabela As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
                ' Comp_Ano and Comp_Mes are read back after this call to build the first day of
                ' the current competence. This overwrites the month built from Now.
                Tabela.CompetenciaAtual(CaixaEntrada, Comp_Ano, Comp_Mes)
                vData = "01/" & Comp_Mes & "/" & Comp_Ano
                Me.txtCompetencia.Value = vData
            End If

            ' An inherited competence overrides both branches. In the historical case it must lie
            ' within MinDate and MaxDate, or the DateTimePicker throws.
            If (CompetenciaHerdada <> "") Then
                Me.txtCompetencia.Value = CompetenciaHerdada
            End If

            Dim OMITE_ICMS As String = ""
            Dim OMITE_IPI As String = ""
            Dim OMITE_PIS_COFINS As String = ""
            Dim OMITE_ICMS_ST As String = ""
            Dim OMITE_IR_CSLL As String = ""
            Dim OMITE_DIFAL_PARTILHA As String = ""
            Dim OMITE_DIFAL_EC As String = ""
            Dim OMITE_ISS As String = ""
            Dim OMITE_INFO_COMPLEM_ARQ_SPED As String = ""

            Dim ArquivoMDB As String = ""
            ' UF is passed here and then used to build the adjustment-code combo and to enable the
            ' SP menus, so this call must come first.
            Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, OMITE_ICMS, OMITE_IPI, UF, OMITE_PIS_COFINS, OMITE_ICMS_ST, OMITE_IR_CSLL, OMITE_DIFAL_PARTILHA, OMITE_DIFAL_EC, OMITE_ISS, OMITE_INFO_COMPLEM_ARQ_SPED, False, ArquivoMDB)

            Teste.CriaTabela10Digitos(Me.cmbCOD_AJ, UF)
            ' Leaves no adjustment code selected until the user picks one.
            Me.cmbCOD_AJ.SelectedIndex = -1
            Funcoes.RemoveCodigosNaoAplicaveis(Me.cmbCOD_AJ, FiltroC3, FiltroC4)

            Funcoes.CriaComboUF(Me.cmbUF, False)

            Me.cmbTipoDocumento.Items.Clear()
            ' Any Bloco other than C or D leaves the document-type list empty. Printing stays
            ' enabled except for D.
            If Bloco = "C" Then

                Me.cmbTipoDocumento.Items.Add("55-NFe (Saída)")
                Me.cmbTipoDocumento.Items.Add("55-NFe e Modelo 01 (Entrada)")
                Me.cmbTipoDocumento.Items.Add("65-NFC (Saída)")

            ElseIf Bloco = "D" Then

                Me.cmbTipoDocumento.Items.Add("57-CTE (Saída)")
                Me.cmbTipoDocumento.Items.Add("67-CTE (Entrada)")
                Me.cmbTipoDocumento.Items.Add("57-CTE (Entrada)")

                Me.btnImprimirC197.Enabled = False

            End If

            Me.cmbStatus.Items.Clear()
            Me.cmbStatus.Items.Add("Não Processados")
            Me.cmbStatus.Items.Add("Processados")
            Me.cmbStatus.SelectedIndex = 0
            Me.RdICMSPropio.Checked = True
            Me.ProgressBar1.Visible = False

            Dim Obs As New TORROREXFuncoes.TORROREXObservacoes(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, "", CaixaEntrada)
            Obs.PopulaCombo(Nothing, cmbObservacoesC195, False)

            ' Only when both filters are set. IND_OPER "0" selects index 1, the entry option (for
            ' D that is "67-CTE (Entrada)"); any other value selects index 0. The refresh handler
            ' is then called directly with Nothing arguments.
            If FiltroC3 <> "" And FiltroC4 <> "" Then
                Me.cmbStatus.Text = "Processados"
                If IND_OPER = "0" Then
                    Me.cmbTipoDocumento.SelectedIndex = 1
                Else
                    Me.cmbTipoDocumento.SelectedIndex = 0
                End If
                Me.btnRefresh_Click(Nothing, Nothing)
            End If

            ' Trim keeps a padded UF such as "SP " matching.
            If UF.Trim = "SP" Then
                Me.mnuPortaria66.Enabled = True
                Me.mnuPortaria66ComTotalizador.Enabled = True
            Else
                Me.mnuPortaria66.Enabled = False
                Me.mnuPortaria66ComTotalizador.Enabled = False
            End If

            'OBTENCAO DO NOME DA MÁQUINA
            Dim stComputerName As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName)
            ' Keeps only the first label of the host name, so "host.domain" gives "host".
            Dim stArray() As String = (stComputerName.HostName).Split(".")
            Dim Server As String = stArray(0).Trim

            'VERIFICAÇÃO: SE MÁQUINA OU USUÁRIO AUTORIZADO, ENTÃO HABILITA MENU SCRIPT
            Me.mnuScriptPortaria66.Visible = False
            Me.mnuScriptVerificacaoPortaria66.Visible = False
            ' The script menus become visible only if the short host name matches one of the two
            ' listed names, or the upper-cased login matches one of the two listed values.
            If (Server = "ESTACAO-01" Or Server = "ESTACAO-02") Or (Diversos.UsuarioLogin.ToString.ToUpper = "USUARIO01" Or Diversos.UsuarioLogin.ToString.ToUpper = "00011122233") Then
                Me.mnuScriptPortaria66.Visible = True
                Me.mnuScriptVerificacaoPortaria66.Visible = True
            End If

            ' Resets the verification flag to "N" on every load.
            Me.ScriptVerificacaoPortaria66 = "N"

        End If

    End Sub

End Class
