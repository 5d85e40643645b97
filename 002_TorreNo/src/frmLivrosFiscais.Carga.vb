' Drives a form that prints fiscal books and their opening and closing terms, and that runs the
' ICMS and IPI calculations. On load it lists users who have a CRC in the accountant combo, sets
' the period to the current month and restores text fields saved by FormClosing. Choosing an
' accountant copies that user's name, CRC and CPF into shared fields. One click handler serves
' eight buttons: it picks a generator by the button's Name, and that generator either fills Tabela
' for the report viewer or finishes the work itself. When TSPED is "S", each run is recorded in a
' TSPEDMalote batch. The shared DB connection and cmd command are opened for each query and closed
' in Finally.
Imports TorreNo.Relatorio
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmLivrosFiscais
    Inherits LivrosFiscaisBase


    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A blank ConnectionStringDB makes the form use ConnectionStringCENTRALIZADOR instead.
        ConnectionString = ConnectionStringDB.Trim
        If ConnectionString.Trim.Length = 0 Then
            ConnectionString = ConnectionStringCENTRALIZADOR
        End If
        Try
            DB.ConnectionString = ConnectionString
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If


            ' Only users whose CRC is neither NULL nor empty are listed, ordered by login; NOLOCK
            ' reads without waiting on locks.
            SQL = "SELECT * FROM Usuario WITH (NOLOCK)"
            SQL &= " WHERE ISNULL(CRC,'') <> ''"
            SQL &= " ORDER BY Usuario"

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            Do While RS.Read
                ' Entries are trimmed and uppercased, and cmbContador_SelectedIndexChanged later
                ' queries Usuario with this exact text.
                cmbContador.Items.Add(RS("Usuario").ToString.Trim.ToUpper)
            Loop

            RS.Close()

            ' The string is built without zero padding and parsed by CDate using the current
            ' culture, so with a day-first culture month 3 gives "01/3/<year>", the first day of
            ' the month.
            txtCompetenciaDe.Value = CDate("01/" & Now.Month & "/" & Now.Year)
            txtCompetenciaAte.Value = CDate("01/" & Now.Month & "/" & Now.Year)
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Runs even after either Catch, so the shared connection is never left
            ' open.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try


        ' "1" selects commerce and "2" selects industry; any other value leaves both radio buttons
        ' as designed.
        If CaixaEntradaSegmento = "1" Then
            rbComercio.Checked = True
        ElseIf CaixaEntradaSegmento = "2" Then
            rbIndustria.Checked = True
        End If

        gbModelos.Enabled = False


        ' Each saved setting replaces the designer text only when it is non-blank after trimming.
        If My.Settings.TelaTORROREXLivrosFiscaisRegistroNumero.Trim.Length > 0 Then
            txtRegistroNumero.Text = My.Settings.TelaTORROREXLivrosFiscaisRegistroNumero
        End If

        If My.Settings.TelaTORROREXLivrosFiscaisOrgao.Trim.Length > 0 Then
            txtOrgao.Text = My.Settings.TelaTORROREXLivrosFiscaisOrgao
        End If

        If My.Settings.TelaTORROREXLivrosFiscaisNumeroDaOrdem.Trim.Length > 0 Then
            txtNumeroDaOrdem.Text = My.Settings.TelaTORROREXLivrosFiscaisNumeroDaOrdem
        End If

        If My.Settings.TelaTORROREXLivrosFiscaisSocioResponsavelNome.Trim.Length > 0 Then
            txtSocioResponsavelNome.Text = My.Settings.TelaTORROREXLivrosFiscaisSocioResponsavelNome
        End If

        If My.Settings.TelaTORROREXLivrosFiscaisSocioResponsavelCPF.Trim.Length > 0 Then
            txtSocioResponsavelCPF.Text = My.Settings.TelaTORROREXLivrosFiscaisSocioResponsavelCPF
        End If

        If My.Settings.TelaTORROREXLivrosFiscaisPrimeiraFolha.Trim.Length > 0 Then
            txtPrimeiraFolha.Text = My.Settings.TelaTORROREXLivrosFiscaisPrimeiraFolha
        End If

        If My.Settings.TelaTORROREXLivrosFiscaisUltimaFolha.Trim.Length > 0 Then
            txtUltimaFolha.Text = My.Settings.TelaTORROREXLivrosFiscaisUltimaFolha
        End If


        ' Val gives 0 for a non-numeric exercise, so that case falls to the Else branch; otherwise
        ' dtpCompetencia is confined to the chosen year and the operation is flagged as forbidden.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31/12/" & MySettingsExercicioEscolhido
            OperacaoProibida = True
        Else
            ' Outside the historical server, the picker starts on the first day of the current
            ' month, which is also kept in CompetenciaInicial.
            CompetenciaInicial = CDate("01/" & Format(Date.Now, "MM/yyyy"))
            dtpCompetencia.Value = CompetenciaInicial

        End If
    End Sub
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' This handles both pickers. Setting dtpCompetencia.Value here raises ValueChanged again only
    ''' if the value really changes, so the re-entry stops. The final If decides the flag:
    ''' OperacaoProibida ends True exactly when the server is historical ("S"), whatever the year.
    ''' </summary>
    Private Sub txtCompetenciaDe_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompetenciaDe.ValueChanged, dtpCompetencia.ValueChanged
        OperacaoProibida = False

        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31/12/" & MySettingsExercicioEscolhido
            OperacaoProibida = True
        End If

        If MySettingsEstaServidorHistorico = "S" Then
            OperacaoProibida = True
        Else
            OperacaoProibida = False
        End If
    End Sub


    ''' <summary>
    ''' Organ, order number, partner name and CPF are stored uppercased, the registry number only
    ''' trimmed, and the sheet fields as typed; Save persists them so Form_Load can restore them.
    ''' </summary>
    Private Sub frmLivrosFiscais_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.TelaTORROREXLivrosFiscaisRegistroNumero = txtRegistroNumero.Text.Trim
        My.Settings.TelaTORROREXLivrosFiscaisOrgao = txtOrgao.Text.Trim.ToUpper
        My.Settings.TelaTORROREXLivrosFiscaisNumeroDaOrdem = txtNumeroDaOrdem.Text.Trim.ToUpper
        My.Settings.TelaTORROREXLivrosFiscaisSocioResponsavelNome = txtSocioResponsavelNome.Text.Trim.ToUpper
        My.Settings.TelaTORROREXLivrosFiscaisSocioResponsavelCPF = txtSocioResponsavelCPF.Text.Trim.ToUpper
        My.Settings.TelaTORROREXLivrosFiscaisPrimeiraFolha = txtPrimeiraFolha.Text
        My.Settings.TelaTORROREXLivrosFiscaisUltimaFolha = txtUltimaFolha.Text
        My.Settings.Save()
    End Sub

    Private Sub cmbContador_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbContador.SelectedIndexChanged
        ' A blank selection is ignored, so nothing is queried.
        If cmbContador.Text.Trim.Length = 0 Then Exit Sub

        ConnectionString = ConnectionStringDB.Trim
        If ConnectionString.Trim.Length = 0 Then
            ConnectionString = ConnectionStringCENTRALIZADOR
        End If
        Try
            DB.ConnectionString = ConnectionString
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If


            SQL = "SELECT * FROM Usuario WITH (NOLOCK)"
            ' OleDb binds "?" placeholders by position, so the "@Usuario" name plays no part in
            ' binding; the earlier Clear keeps stale parameters of the shared cmd from shifting
            ' that position.
            SQL &= " WHERE Usuario = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Usuario", cmbContador.Text)

            RS = cmd.ExecuteReader

            ' Only the first matching row is read; if none matches, the three CaixaEntradaContador
            ' fields keep their previous values.
            If RS.Read Then
                CaixaEntradaContadorNome = RS("Nome").ToString.Trim
                CaixaEntradaContadorCRC = RS("CRC").ToString.Trim
                CaixaEntradaContadorCPF = RS("CPF").ToString.Trim
            End If

            RS.Close()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' Runs even after the Exit Sub in either Catch, so the next query on the shared cmd
            ' starts with no parameters.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The term goes back to "Folha" on every change; AlinhamentoDoTermoUtilizado is assigned only
    ''' when the box is checked.
    ''' </summary>
    Private Sub cbModificarTermos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbTrocarExpressao.CheckedChanged
        TermoUtilizado = "Folha"
        If cbTrocarExpressao.Checked = True Then
            TermoUtilizado = "Página"
            AlinhamentoDoTermoUtilizado = 2
        End If
    End Sub

    Private Sub RegistroDe_E_S_(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTermoRegistroDeEntradas.Click, _
            btnTermoApuracaoDoICMS.Click, btnTermoApuracaoDoIPI.Click, btnTermoRegistroDeSaidas.Click, btnImprimirRegistroDeEntradas.Click, btnImprimirRegistroDeSaidas.Click, btnApuracaoICMS.Click, btnApuracaoIPI.Click

        ' Text is the caption shown in the confirmation, while Name selects every branch below.
        Dim btn_Texto As String = CType(sender, Object).Text
        Dim btn_Evento As String = CType(sender, Object).Name
        Dim Mensagem1, Mensagem2 As String
        Dim Relatorio As String = ""

        ' Term buttons for entries and exits abort when Consistencias(True) returns False, print
        ' buttons call Consistencias(False) and ignore its result, and the other buttons skip
        ' validation.
        If btn_Evento <> "btnApuracaoICMS" And btn_Evento <> "btnApuracaoIPI" Then
            If btn_Evento = "btnTermoRegistroDeEntradas" Or btn_Evento = "btnTermoRegistroDeSaidas" Then
                If Consistencias(True) = False Then Exit Sub
            ElseIf btn_Evento = "btnImprimirRegistroDeEntradas" Or btn_Evento = "btnImprimirRegistroDeSaidas" Then
                Consistencias(False)
            End If
        End If

        Mensagem1 = "Deseja imprimir o Livro Fiscal denominado "
        Mensagem2 = " no Período entre " & Format(txtCompetenciaDe.Value, "MM-yyyy") & " e " & Format(txtCompetenciaAte.Value, "MM-yyyy") & " ?"

        ' Term prints drop the period from the question, because a term is not tied to the
        ' competence range.
        If btn_Evento = "btnTermoRegistroDeEntradas" Or btn_Evento = "btnTermoRegistroDeSaidas" Then
            Mensagem1 = "Deseja imprimir o Termo denominado "
            Mensagem2 = ""
        End If

        If MsgBox(Mensagem1 + btn_Texto + Mensagem2, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ConnectionString = ConnectionStringDB.Trim
        ' Shared layout state is set before any generator runs: 140 columns, and a margin of as
        ' many spaces as Val of txtMargemEsquerda, so "5" gives five spaces and non-numeric text
        ' gives none.
        QtdeColunas = 140
        MargemEsquerda = Space(Val(txtMargemEsquerda.Text))
        Pagina = 0
        UltimaFolha = Val(txtUltimaFolha.Text.Trim)

        ' Each click gets a fresh table, so rows from an earlier run never reach this report.
        Tabela = New Livro_E_SDataTable
        Tabela.Namespace = "Livro_E_S"

        PeriodoDe = txtCompetenciaDe.Value
        PeriodoAte = txtCompetenciaAte.Value

        QtdeLinhasUteis = Val(txtQtdeLinhasUteis.Text)
        NumeroDaOrdem = Val(txtNumeroDaOrdem.Text.Trim)


        ' Entry and exit books set IND_OPER and their report code, then go on to the viewer. The
        ' two calculations and the two calculation terms return early without the viewer. Entry
        ' and exit terms take both page counters from txtFolhaEncerramento and reach the viewer
        ' with Relatorio still unset.
        If sender.Name = "btnImprimirRegistroDeSaidas" Then
            IND_OPER = "1"
            Relatorio = "LVM2"
            RegistroDeSaidas()
        ElseIf sender.Name = "btnImprimirRegistroDeEntradas" Then
            IND_OPER = "0"
            Relatorio = "LVM1"
            RegistroDeEntradas()
        ElseIf sender.Name = "btnApuracaoIPI" Then
            RegistroDeApuracaoIPI()
            Relatorio = "LVM8"
            If TSPED = "S" Then
                Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                ' The period is passed as a four-digit year and a two-digit month, so month 3
                ' becomes "03"; the fifth argument carries no error text here, unlike the Catch
                ' path.
                TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Relatorio, "", MySettingsUsuarioLogin)
            End If
            Exit Sub
        ElseIf sender.Name = "btnApuracaoICMS" Then
            RegistroApuracaoICMS()
            Relatorio = "LVM9"
            MsgBox("Apuração Calculada com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            If TSPED = "S" Then
                Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Relatorio, "", MySettingsUsuarioLogin)
            End If
            Exit Sub
        ElseIf sender.Name = "btnTermoRegistroDeEntradas" Or sender.Name = "btnTermoRegistroDeSaidas" Then
            Pagina = Val(txtFolhaEncerramento.Text.Trim)
            UltimaFolha = Val(txtFolhaEncerramento.Text.Trim)
            RegistroDe_E_S_TermosDe_A_E()
        ElseIf sender.Name = "btnTermoApuracaoDoICMS" Then
            RegistroDeApuracao_Termos("REGISTRO DE APURACAO DE ICMS", "P9")
            Exit Sub
        ElseIf sender.Name = "btnTermoApuracaoDoIPI" Then
            RegistroDeApuracao_Termos("REGISTRO DE APURACAO DE IPI", "P8")
            Exit Sub
        End If


        Try


            ' The generator's Tabela is wrapped in a new DataSet as the source of rpt_Livro;
            ' ShowDialog blocks, so the batch entry is written only after the viewer closes.
            Dim Dataset As New DataSet
            Dataset.Tables.Add(Tabela)

            Dim Documento As New rpt_Livro
            Documento.SetDataSource(Dataset)

            Dim Apresentar As New rptViewer

            Apresentar.CrystalReportViewer1.DisplayGroupTree = False
            Apresentar.rptDocument = Documento
            Apresentar.ShowDialog()


            If TSPED = "S" Then
                Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Relatorio, "", MySettingsUsuarioLogin)
            End If


            lblStatus.Text = ""
            ' DoEvents repaints the cleared status label before the rows of both the DataSet and
            ' Tabela are emptied.
            Application.DoEvents()
            Dataset.Clear()
            Tabela.Clear()

        Catch ex As Exception
            ' Only the viewer and batch steps sit inside this Try; exceptions from the generator
            ' calls above reach the caller.
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            If TSPED = "S" Then
                Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                ' On failure, the batch still records the report, with the exception text, under
                ' the txtCompetenciaDe period.
                TSPEDMalote.ProcessarMaloteEntrega(CaixaEntrada, Format(txtCompetenciaDe.Value.Year, "0000"), Format(txtCompetenciaDe.Value.Month, "00"), Relatorio, ex.ToString, MySettingsUsuarioLogin)
            End If
            Exit Sub
        Finally
            ' Runs after success and after the Catch's Exit Sub, hiding and zeroing the progress
            ' bar used during generation.
            lblStatus.Text = ""
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
        End Try
    End Sub


End Class
