' Sets up the tax declaration form: it loads the pick lists and saved contact fields, chooses the
' competence month, and reacts to changes of month, accountant and output folder. Form_Load runs
' the chain in a fixed order. It trims the state tabs, reads accountants from the Usuario table,
' restores saved settings, sets MES and ANO from the date picker, builds TORROREXGia with them,
' and fills the state combo. MES and ANO are shared form state: PopulaComboUFIESubs reads them, so
' each caller sets them first. The shared DB connection and cmd command are opened per query and
' closed again in a Finally block.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports RaldaTor
Imports TORROREXFuncoes

Partial Public Class frmGia2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Built only in Form_Load, so it keeps the ANO and MES in effect when the form opened, even
    ''' after the picker changes.
    ''' </summary>
    Dim TORROREXGia As TORROREXGia

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps only the tab matching the entry's state; for example "RJ" removes tabSP and tabMG
        ' and leaves tabRJ.
        If CaixaEntradaUF = "SP" Then
            TabControl1.TabPages.RemoveByKey("tabRJ")
            TabControl1.TabPages.RemoveByKey("tabMG")
        ElseIf CaixaEntradaUF = "RJ" Then
            TabControl1.TabPages.RemoveByKey("tabSP")
            TabControl1.TabPages.RemoveByKey("tabMG")
        ElseIf CaixaEntradaUF = "MG" Then
            TabControl1.TabPages.RemoveByKey("tabSP")
            TabControl1.TabPages.RemoveByKey("tabRJ")
        End If

        ' For any state other than RJ the RJ tab is removed too; a state such as "PR" ends up
        ' keeping tabSP and tabMG.
        If CaixaEntradaUF <> "RJ" Then
            TabControl1.TabPages.RemoveByKey("tabRJ")
        End If

        If CaixaEntradaUF = "MG" Then
            mnuGiaSemMovimento.Text = "DAPI Sem Movimento"
        Else
            mnuGiaSemMovimento.Text = "Gia Sem Movimento"
        End If

        ' Falls back to the central connection when the DB connection string is blank or only
        ' spaces.
        ConnectionString = ConnectionStringDB.Trim
        If ConnectionString.Trim.Length = 0 Then
            ConnectionString = ConnectionStringCENTRALIZADOR
        End If

        ' An error here shows a message and leaves Form_Load early, so settings, competence and
        ' declarant are not loaded; Finally still closes the connection before the exit.
        Try
            DB.ConnectionString = ConnectionString
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Lists only users whose CRC is neither NULL nor empty, sorted by name, as candidates
            ' for the accountant combo.
            Me.SQL = "SELECT * FROM Usuario WITH (NOLOCK)"
            Me.SQL += " WHERE ISNULL(CRC,'') <> ''"
            Me.SQL += " ORDER BY Usuario"
            cmd.CommandText = Me.SQL
            Me.RS = cmd.ExecuteReader
            While Me.RS.Read
                Me.cmbContador.Items.Add(RS("Usuario").ToString.Trim.ToUpper)
            End While
            Me.RS.Close()
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        ' Only non-blank saved values overwrite the text boxes, so a blank saved value leaves the
        ' box as designed.
        If My.Settings.TelaTORROREXGiaRepresentanteLegalNome.Trim.Length > 0 Then
            txtRepresentanteLegalNome.Text = My.Settings.TelaTORROREXGiaRepresentanteLegalNome
        End If
        If My.Settings.TelaTORROREXGiaRepresentanteLegalDDD.Trim.Length > 0 Then
            txtRepresentanteLegalDDD.Text = My.Settings.TelaTORROREXGiaRepresentanteLegalDDD
        End If
        If My.Settings.TelaTORROREXGiaRepresentanteLegalTelefone.Trim.Length > 0 Then
            txtRepresentanteLegalTelefone.Text = My.Settings.TelaTORROREXGiaRepresentanteLegalTelefone
        End If
        If My.Settings.TelaTORROREXGiaContabilistaDDD.Trim.Length > 0 Then
            txtContabilistaDDD.Text = My.Settings.TelaTORROREXGiaContabilistaDDD
        End If
        If My.Settings.TelaTORROREXGiaContabilistaTelefone.Trim.Length > 0 Then
            txtContabilistaTelefone.Text = My.Settings.TelaTORROREXGiaContabilistaTelefone
        End If

        ' On the history server with a chosen year, the picker is held to that year, 1 January to
        ' 31 December; otherwise the current competence is used.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MinDate = CDate("01/01/" & MySettingsExercicioEscolhido)
            dtpCompetencia.MaxDate = CDate("31/12/" & MySettingsExercicioEscolhido)
        Else
            ' This first-of-current-month value is replaced by the one built from AnoAtual and
            ' MesAtual after CompetenciaAtual runs.
            CompetenciaInicial = CDate("01/" & Format(Now, "MM/yyyy"))
            Dim AnoAtual, MesAtual As String
            AnoAtual = ""
            MesAtual = ""
            Dim Competencia As New TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
            Competencia.CompetenciaAtual(CaixaEntrada, AnoAtual, MesAtual)
            CompetenciaInicial = CDate("01/" & MesAtual & "/" & AnoAtual)
            dtpCompetencia.Value = CompetenciaInicial
        End If
        ' Two-digit month and four-digit year, e.g. 5 March 2015 gives MES "03" and ANO "2015";
        ' PopulaComboUFIESubs and TORROREXGia depend on these.
        MES = Format(dtpCompetencia.Value.Month, "00")
        ANO = Format(dtpCompetencia.Value.Year, "0000")

        ' "2015/03" parses as 1 March 2015, so competences up to March 2015 show the other-credit,
        ' other-debit and reversal buttons, and April 2015 onward hides them.
        If CDate(ANO & "/" & MES) <= CDate("2015/03") Then
            ToolStripSeparator3.Visible = True
            btnOutrosCreditos.Visible = True
            btnOutrosDebitos.Visible = True
            btnEstornoDeCreditos.Visible = True
            btnEstornoDeDebitos.Visible = True
        Else
            ToolStripSeparator3.Visible = False
            btnOutrosCreditos.Visible = False
            btnOutrosDebitos.Visible = False
            btnEstornoDeCreditos.Visible = False
            btnEstornoDeDebitos.Visible = False
        End If

        Dim tbDeclarante As New DataSet
        TORROREXGia = New TORROREXGia(ConnectionString, Me.CaixaEntrada, ANO, MES)
        TORROREXGia.RecuperaDeclarante(tbDeclarante)
        ' Only the first declarant row is used; with no rows, the declarant boxes keep their
        ' current text.
        If tbDeclarante.Tables(0).Rows.Count > 0 Then
            Me.txtNomeDeclarante.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("Nome").ToString.Trim
            Me.txtCPFDeclarante.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("CPF").ToString.Trim
            Me.txtCargoDeclante.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("Cargo").ToString.Trim
            Me.txtDDDeclarante.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("DDD").ToString.Trim
            Me.txtTelefoneDeclarente.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("Telefone").ToString.Trim
            Me.txtDDDFaxDeclarante.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("DDDFax").ToString.Trim
            Me.txtFaxDeclarante.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("Fax").ToString.Trim
            Me.txtEmailDeclarante.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("Email").ToString.Trim
            Me.txtLocalDeclarante.Text = tbDeclarante.Tables("TabDeclarante").Rows(0).Item("Local").ToString.Trim
        End If

        Me.PopulaComboUFIESubs()
        ' Save for the ST declarant starts disabled on every load.
        btnSalvarDeclaranteGIAST.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds the state combo from the substitute registrations in force for the current ANO and
    ''' MES; "Todas" is appended only when at least one state was found, so an empty result leaves
    ''' the combo empty.
    ''' </summary>
    Public Sub PopulaComboUFIESubs()
        cmbUF.Items.Clear()
        Dim Caixa As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        Caixa.DB.ConnectionString = Diversos.ConnectionStringDB
        Caixa.Identificacao = CaixaEntrada
        Dim Registro As New DataSet
        Registro = Caixa.SelecionaIESubsVigentes(ANO, MES)
        Dim teste As Boolean = False
        For Each row As DataRow In Registro.Tables(0).Rows
            cmbUF.Items.Add(row.Item("UF").ToString)
            teste = True
        Next

        If teste = True Then
            cmbUF.Items.Add("Todas")
        End If
    End Sub

    ''' <summary>
    ''' Disposing right after Close releases the form's controls at once; FormClosing still runs
    ''' first and saves the settings.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Re-reads the competence whenever the picker changes, including when Form_Load sets its
    ''' Value; it does nothing while the SPED connection string is blank.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        'periodo fechado
        If Me.ConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        MES = Format(dtpCompetencia.Value.Month, "00")
        ANO = Format(dtpCompetencia.Value.Year, "0000")

        Dim dataCentral As String
        dataCentral = "01/" & MES & "/" & ANO
        Dim DataSped As TORROREXFuncoes.DadosSPED
        Dim DataIcms As String
        DataSped = New TORROREXFuncoes.DadosSPED(ConnectionStringMyGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, Me.CaixaEntrada)
        ' Asks for the last date of the previous month, e.g. a January 2016 competence queries
        ' month "12" of year "2015".
        DataIcms = DataSped.UltimaDataDestaCompetencia(Format(CDate(dataCentral).AddMonths(-1).Month, "00"), Format(CDate(dataCentral).AddMonths(-1).Year, "0000"))

        ' Reset first, then set True when the month status is not "A" or the connection is
        ' historical; both checks run, so both warnings can appear.
        Me.OperacaoProibida = False
        Dim AnoStatus, MesStatus, Operacao, Situacao As String
        AnoStatus = ""
        MesStatus = ""
        Operacao = ""
        Situacao = ""
        Dim Competencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
        Competencia.RetornarStatusCompetencia(CaixaEntrada, ANO, MES, AnoStatus, MesStatus, Operacao, Situacao)
        If MesStatus <> "A" Then
            Me.OperacaoProibida = True
            MsgBox("Competência " & Me.dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
        If MySettingsEstaServidorHistorico = "S" Then
            Me.OperacaoProibida = True
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            ' Same March 2015 cut-off as in Form_Load, reapplied for the new month before the
            ' state combo is rebuilt with the new ANO and MES.
            If CDate(ANO & "/" & MES) <= CDate("2015/03") Then
                ToolStripSeparator3.Visible = True
                btnOutrosCreditos.Visible = True
                btnOutrosDebitos.Visible = True
                btnEstornoDeCreditos.Visible = True
                btnEstornoDeDebitos.Visible = True
            Else
                ToolStripSeparator3.Visible = False
                btnOutrosCreditos.Visible = False
                btnOutrosDebitos.Visible = False
                btnEstornoDeCreditos.Visible = False
                btnEstornoDeDebitos.Visible = False
            End If
            Me.PopulaComboUFIESubs()
        End If
    End Sub

    ''' <summary>
    ''' Values are saved trimmed and upper-cased, so the next Form_Load restores them in that form.
    ''' </summary>
    Private Sub frmGia_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.TelaTORROREXGiaRepresentanteLegalNome = txtRepresentanteLegalNome.Text.Trim.ToUpper
        My.Settings.TelaTORROREXGiaRepresentanteLegalDDD = txtRepresentanteLegalDDD.Text.Trim.ToUpper
        My.Settings.TelaTORROREXGiaRepresentanteLegalTelefone = txtRepresentanteLegalTelefone.Text.Trim.ToUpper
        My.Settings.TelaTORROREXGiaContabilistaDDD = txtContabilistaDDD.Text.Trim.ToUpper
        My.Settings.TelaTORROREXGiaContabilistaTelefone = txtContabilistaTelefone.Text.Trim.ToUpper
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Looks up the chosen accountant and copies name, CRC, CPF and e-mail into the entry's
    ''' contador fields; if no row matches, those fields keep their previous values.
    ''' </summary>
    Private Sub cmbContador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbContador.SelectedIndexChanged
        If cmbContador.Text.Trim.Length = 0 Then
            Exit Sub
        End If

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

            Me.SQL = "SELECT * FROM Usuario WITH (NOLOCK)"
            ' The "?" placeholder is filled by position from the single parameter added below;
            ' parameters are cleared before and after so the shared cmd carries none into later
            ' queries.
            Me.SQL = Me.SQL & " WHERE Usuario = ?"
            cmd.CommandText = Me.SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Usuario", cmbContador.Text)
            Me.RS = cmd.ExecuteReader
            cmd.Parameters.Clear()
            If Me.RS.Read Then
                ' Name is upper-cased and e-mail lower-cased; CRC and CPF are only trimmed.
                CaixaEntradaContadorNome = RS("Nome").ToString.Trim.ToUpper
                CaixaEntradaContadorCRC = RS("CRC").ToString.Trim
                CaixaEntradaContadorCPF = RS("CPF").ToString.Trim
                CaixaEntradaContadorEmail = RS("Email").ToString.Trim.ToLower
            End If
            Me.RS.Close()
        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves the four browse buttons and tells them apart by the sender's name, read
    ''' late-bound.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowseRJ.Click, btnBrowseSP.Click, btnBrowseMG.Click, btnBrowseST.Click
        fbd.Description = "Diretorio Para Salvar os XMLs a Serem Gravados"
        ' Choosing a folder for one state stores it with a trailing backslash and blanks the other
        ' three boxes, so at most one output folder is set at a time.
        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If sender.name = "btnBrowseSP" Then
                txtArquivoSP.Text = fbd.SelectedPath + "\"
                txtArquivoMG.Text = ""
                txtArquivoRJ.Text = ""
                txtArquivoST.Text = ""
            ElseIf sender.name = "btnBrowseMG" Then
                txtArquivoMG.Text = fbd.SelectedPath + "\"
                txtArquivoSP.Text = ""
                txtArquivoRJ.Text = ""
                txtArquivoST.Text = ""
            ElseIf sender.name = "btnBrowseRJ" Then
                txtArquivoRJ.Text = fbd.SelectedPath + "\"
                txtArquivoMG.Text = ""
                txtArquivoSP.Text = ""
                txtArquivoST.Text = ""
            ElseIf sender.name = "btnBrowseST" Then
                txtArquivoST.Text = fbd.SelectedPath + "\"
                txtArquivoMG.Text = ""
                txtArquivoRJ.Text = ""
                txtArquivoSP.Text = ""
            End If
        Else
            ' Cancelling clears only the box of the button that was pressed.
            If sender.name = "btnBrowseSP" Then
                txtArquivoSP.Text = ""
            ElseIf sender.name = "btnBrowseMG" Then
                txtArquivoMG.Text = ""
            ElseIf sender.name = "btnBrowseRJ" Then
                txtArquivoRJ.Text = ""
            ElseIf sender.name = "btnBrowseST" Then
                txtArquivoST.Text = ""
            End If
        End If

        ' After OK the box always holds at least the backslash, so this warning appears only when
        ' the dialog was cancelled.
        If (sender.name = "btnBrowseSP" And txtArquivoSP.Text.Trim.Length = 0) Or (sender.name = "btnBrowseMG" And txtArquivoMG.Text.Trim.Length = 0) Or (sender.name = "btnBrowseRJ" And txtArquivoRJ.Text.Trim.Length = 0) Or (sender.name = "btnBrowseST" And txtArquivoST.Text.Trim.Length = 0) Then
            MsgBox("Nenhuma Pasta/Diretorio Selecionado para Gerar os XMLs!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
    End Sub
End Class
