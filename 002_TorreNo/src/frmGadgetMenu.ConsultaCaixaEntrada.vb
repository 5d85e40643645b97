' Provides the main menu's inbox lookup panel, fills the toolbar's economic group and inbox
' selectors, and opens the fiscal integrity screen for the chosen inbox. The help button shows the
' panel empty. The OK button then queries active inboxes whose name contains the typed text, binds
' them to DataGridView1 and, when a filter was typed, runs a further query per row that appends
' that inbox's relationship names to its observations column. AjustaSelecaoCentralizador fills the
' selectors and restores the last choices. mnuIntFisc_Click relies on CaixaEntradaSelecionada and
' the connection strings, checks permission and selection, then opens frmIntFisc modally with the
' inbox's record data.
Imports System.Data
Imports System.Data.OleDb
Imports System.Threading
Imports TORROREXFuncoes.Funcoes
Imports TORROREXFuncoes.FuncoesConversao
Imports TORROREXFuncoes.TORROREXTypeSPED
Imports TORROREXFuncoes.ConstantesSPED
Imports TORROREXFuncoes.RFDNFe
Imports TORROREXFuncoes.TORROREXConhecimentoTransporte
Imports TORROREXFuncoes.ConectarServidores
Imports TORROREXFuncoes.CarregarINI
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel
Imports TORROREXFuncoes
Imports TORROREXFuncoes.Seguranca

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region "Variaveis Gerais"



#End Region

#Region "Menu Sincronização"



#End Region

#Region "Menu Integridade Fiscal"


#End Region

    Private Sub btnFecharConsultaCaixaEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFecharConsultaCaixaEntrada.Click
        ' Only hides the panel; the grid keeps its rows until the help button clears them.
        pnlConsultaCaixaEntrada.Visible = False
    End Sub

    Private Sub btnHelpCaixasEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpCaixasEntrada.Click
        ' Docks the panel at the form's right edge with a 20-pixel margin, e.g. form width 1000
        ' and panel width 300 give Left = 680.
        Dim X As Integer = 20
        pnlConsultaCaixaEntrada.Left = Me.Width - (pnlConsultaCaixaEntrada.Width + X)
        pnlConsultaCaixaEntrada.Visible = True
        ' Removing the columns drops the previous search's binding and layout, so the panel
        ' reopens blank.
        DataGridView1.Columns.Clear()
        txtCaixaEntrada.Text = ""

    End Sub

    ''' <summary>
    ''' Also called for an empty filter, which lists every active inbox but skips the per-row
    ''' relationship lookups.
    ''' </summary>
    Private Sub btnOKCaixaEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKCaixaEntrada.Click
        Dim Conn = New OleDbConnection()
        Dim Cmd = New OleDbCommand()
        Dim Reader As OleDbDataReader
        Dim Leitura As String = ""

        Conn.ConnectionString = ConnectionStringDB2
        Cmd.Connection = Conn
        Try

            ' The connection is opened explicitly so that Fill leaves it open for the per-row
            ' readers below; Finally closes it.
            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If

            Leitura = "select e.Centralizador, NomeCentralizador = c.Nome,  CaixaEntrada = e.Identificacao , NomeCaixaEntrada = e.Nome,"
            Leitura = Leitura & "ECF = isnull(e.ECF,'N'),"
            Leitura = Leitura & "EmissorNFE = isnull(e.NFE,'N'),"
            Leitura = Leitura & "EmissorNFCe = isnull(e.NFC,'N'),"
            Leitura = Leitura & "ZALSALIX = isnull(e.BAK,'N'),"
            Leitura = Leitura & "SPED = isnull(e.SPED,'N'),"
            Leitura = Leitura & "PRD = isnull(e.PRD,'N'),"
            Leitura = Leitura & "INTE = isnull(e.INTE,'N'),"
            Leitura = Leitura & "GGET = isnull(e.GGET,'N'),"
            Leitura = Leitura & "TSPED = isnull(e.TSPED,'N'),"
            Leitura = Leitura & "INTENativ = isnull(e.INTENativ,'N'),"
            Leitura = Leitura & "IMPC = isnull(e.IMPC,'N'),"
            Leitura = Leitura & "GCD = isnull(e.GCD,'N'),"
            ' Style 103 formats the validity date as dd/mm/yyyy; a null date yields an empty
            ' string rather than a null cell.
            Leitura = Leitura & "GCDValidade = case when isnull(GCDDataValidade,'') = '' then '' else convert(varchar(10),e.GCDDataValidade,103) end,"
            Leitura = Leitura & "SPK = isnull(e.SPK,'N'),"
            Leitura = Leitura & "BpoFederal = isnull(e.SVC,'N'),"
            Leitura = Leitura & "BpoSefaz = isnull(e.SVCICMS,'N'),"
            ' Converted to varchar(max) so the cell holds plain text that the relationship loop
            ' can append to.
            Leitura = Leitura & "Relacionamentos = convert(varchar(max),isnull(Observacoes,''))"
            ' Inner join written in the where clause; NOLOCK lets the read see uncommitted rows
            ' instead of waiting on locks.
            Leitura = Leitura & " from LANROBEX.dbo.TORROREXCaixaEntrada e with (NOLOCK), LANROBEX.dbo.TORROREXCentralizador c with (NOLOCK) "
            Leitura = Leitura & " where c.identificacao = e.centralizador"
            Leitura = Leitura & " and e.status = 'A'"

            ' OleDb binds parameters by position, so this "?" receives the single parameter added
            ' next; its name is ignored.
            Leitura = Leitura & " and  e.nome like ?"
            ' Wraps the trimmed text in wildcards, e.g. " Posto " becomes "%Posto%", matching any
            ' name containing it.
            Cmd.Parameters.AddWithValue("@NomeCaixaEntrada", "%" & txtCaixaEntrada.Text.Trim() & "%")

            Cmd.CommandText = Leitura

            Dim DtSet As New DataSet
            Dim DtAdp As New OleDbDataAdapter

            DtAdp.SelectCommand = Cmd
            DtAdp.Fill(DtSet, "Tabela")
            ' Cleared so the later per-row commands, which reuse Cmd and have no "?" markers, are
            ' not sent a leftover parameter.
            Cmd.Parameters.Clear()

            DataGridView1.DataSource = DtSet
            DataGridView1.DataMember = "Tabela"

            ' Column lookups by name depend on the aliases in the select above; renaming an alias
            ' there breaks these lines.
            DataGridView1.Columns("Centralizador").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("Centralizador").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("Centralizador").HeaderText = "Centralizador"

            DataGridView1.Columns("NomeCentralizador").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("NomeCentralizador").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("NomeCentralizador").HeaderText = "Nome Centralizador"

            DataGridView1.Columns("CaixaEntrada").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("CaixaEntrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("CaixaEntrada").HeaderText = "Caixa de Entrada"

            DataGridView1.Columns("NomeCaixaEntrada").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("NomeCaixaEntrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("NomeCaixaEntrada").HeaderText = "Nome Caixa Entrada"

            DataGridView1.Columns("Relacionamentos").HeaderText = "Observações/Relacionamentos"

            ' Every column, the last included, sizes to the cells currently displayed.
            For I As Integer = 0 To DataGridView1.ColumnCount - 1
                If I = DataGridView1.ColumnCount - 1 Then
                    DataGridView1.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    DataGridView1.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next

            'correção cabeçalho datagrid
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AllowUserToDeleteRows = False
            DataGridView1.AllowUserToResizeColumns = True
            DataGridView1.AllowUserToResizeRows = False
            Dim alternatingCellStyle As New DataGridViewCellStyle()
            alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
            DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
            DataGridView1.MultiSelect = False
            DataGridView1.ReadOnly = True
            DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
            DataGridView1.RowHeadersVisible = False
            'Fim correção cabeçalho datagrid

            If txtCaixaEntrada.Text.Trim.Length <> 0 Then

                ' One extra round trip per grid row, run on the still-open connection.
                For I As Integer = 0 To DataGridView1.Rows.Count - 1

                    'Relacionamentos
                    Leitura = " declare @X varchar(max)"
                    Leitura &= " set" & vbTab & "@X = ''"
                    Leitura &= " Update TORROREXRelacionamentos"
                    Leitura &= " set" & vbTab & "@X = @X + Nome + ', '"
                    Leitura &= " where exists ( select 1 from TORROREXCaixaEntradaRelacionamentos c"
                    Leitura &= " where c.IDRelacionamento = TORROREXRelacionamentos.IDRelacionamento "
                    ' Row values are placed into the SQL text here, not passed as parameters, so
                    ' the command has no "?" markers.
                    Leitura &= " and c.Centralizador = " & Funcoes.Aspas(DataGridView1.Rows(I).Cells("Centralizador").Value.ToString.Trim())
                    Leitura &= " and c.CaixaEntrada = " & Funcoes.Aspas(DataGridView1.Rows(I).Cells("CaixaEntrada").Value.ToString.Trim())
                    Leitura &= " )"

                    ' Returns the accumulated list; with no matching relationships @X stays empty.
                    Leitura &= " select Relacionamentos = @X"

                    Cmd.CommandText = Leitura
                    Reader = Cmd.ExecuteReader

                    If Reader.Read Then
                        ' Trim removes only the trailing space, so "A, B, " is shown as "obs [A,
                        ' B,]" after an observation "obs"; an empty list leaves the cell
                        ' unchanged.
                        If Reader("Relacionamentos").ToString.Trim.Length <> 0 Then
                            DataGridView1.Rows(I).Cells("Relacionamentos").Value = DataGridView1.Rows(I).Cells("Relacionamentos").Value & " [" & Reader("Relacionamentos").ToString.Trim & "]"
                        End If
                    End If
                    ' Must close before the next ExecuteReader, since the connection allows one
                    ' open reader at a time.
                    Reader.Close()


                Next
            End If

        Catch ex As OleDbException
            ' Exit Sub still runs Finally, so the connection is closed after either error message.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally

            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Loads the toolbar selectors for the current centralizer and the user's permitted inboxes,
    ''' then starts the periodic check timer.
    ''' </summary>
    Private Sub AjustaSelecaoCentralizador()

        lblCentralizador.Text = IDCentralizador & " - " & NomeCentralizador

        Dim TORROREXCaixaEntradaObj As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)

        TORROREXCaixaEntradaObj.DB.ConnectionString = ConnectionStringDB

        ' Val returns 0 for non-numeric text, so any AdminUser value that is not a non-zero number
        ' takes the first branch.
        If Val(AdminUser) = 0 Then
            TORROREXCaixaEntradaObj.PopulaComboGrupoEconomicos(cmbGrupoEconomico, UsuarioLogin, False, AdminUser, CaixasEntradasRestritas)
            ' The first group is selected before filling inboxes because the inbox list is built
            ' from cmbGrupoEconomico.Text.
            cmbGrupoEconomico.SelectedIndex = 0
            TORROREXCaixaEntradaObj.PopulaComboCaixaEntrada(cmbCaixaEntrada,
                                                    cmbGrupoEconomico.Text,
                                                    UsuarioLogin,
                                                    False,
                                                    AdminUser,
                                                    CaixasEntradasRestritas,
                                                    My.Settings.EstaServidorHistorico)

        Else
            TORROREXCaixaEntradaObj.PopulaComboGrupoEconomicos2(cmbGrupoEconomico, UsuarioLogin, False, AdminUser, CaixasEntradasRestritas)
            cmbGrupoEconomico.SelectedIndex = 0
            TORROREXCaixaEntradaObj.PopulaComboCaixaEntrada2(cmbCaixaEntrada,
                                                         cmbGrupoEconomico.Text,
                                                         UsuarioLogin,
                                                         False,
                                                         AdminUser,
                                                         CaixasEntradasRestritas,
                                                         My.Settings.EstaServidorHistorico)

        End If

        ' Starts with no inbox selected; the branches below may choose one.
        cmbCaixaEntrada.SelectedIndex = -1

        mnuApuracaoCentralizada.Visible = TORROREXCaixaEntradaObj.ProcessoCentralizado

        ' With exactly two entries, index 1 is picked automatically and the group is set to
        ' "<matriz>"; FindString gives -1, meaning no selection, when no item starts with that
        ' text.
        If cmbCaixaEntrada.Items.Count() = 2 Then
            cmbCaixaEntrada.SelectedIndex = 1
            cmbGrupoEconomico.SelectedIndex = cmbGrupoEconomico.FindString("<matriz>")

        Else
            ' Restores the last saved selections by prefix match; an empty saved value leaves the
            ' current selection as is.
            If Not My.Settings.UltimoGrupoEconomicoSelecionado.Trim.Length = 0 Then
                cmbGrupoEconomico.SelectedIndex = cmbGrupoEconomico.FindString(My.Settings.UltimoGrupoEconomicoSelecionado.Trim)
            End If
            If Not My.Settings.UltimaCaixaEntradaSelecionada.Trim.Length = 0 Then
                cmbCaixaEntrada.SelectedIndex = cmbCaixaEntrada.FindString(My.Settings.UltimaCaixaEntradaSelecionada.Trim)
            End If
        End If

        Me.Text = "(TORROREXMonitor - TurboSPED ) - Menu Principal"

        If My.Settings.EstaServidorHistorico = "S" Then
            ' Marks the title when the historical database is in use, showing the chosen fiscal
            ' year.
            Me.Text = Me.Text & "    " & "(BASE HISTÓRICA: " & Diversos.ExercicioEscolhido & ")"
        End If

        AjustaMenuPermissoes()

        ' 9000 ms, so the timer fires every 9 seconds.
        Me.TimerVerificaBaseParada.Interval = 9000
        Me.TimerVerificaBaseParada.Enabled = True
        Me.TimerVerificaBaseParada.Start()

        TORROREXFuncoes.Diversos.GerenciadorNotificacaoLogin(Diversos.ConnectionStringDB2, My.Settings.UsuarioLogin, "T")

    End Sub


    Private Sub mnuIntFisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIntFisc.Click

        Try

            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)
            ' Any failure of the permission check itself is reported and also ends the click.
            If (Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, Diversos.PerfilUsuario)) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' The "all inboxes" entry is rejected because the screen works on one inbox.
        If (cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>") Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the click with no message here.
        If Me.CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim FormIntFisc As New frmIntFisc
        Dim TORROREXCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)

        TORROREXCaixaEntrada.DB.ConnectionString = ConnectionStringDB
        TORROREXCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        ' Stops when the inbox record cannot be loaded, so the fields copied below come from a
        ' successful SelectRegistro.
        If Not (TORROREXCaixaEntrada.SelectRegistro) Then Exit Sub

        FormIntFisc.CaixaEntradaNome = TORROREXCaixaEntrada.Nome
        FormIntFisc.CaixaEntradaIE = TORROREXCaixaEntrada.IE.Trim
        FormIntFisc.CaixaEntradaCidade = TORROREXCaixaEntrada.Cidade
        FormIntFisc.CaixaEntradaUF = TORROREXCaixaEntrada.UF
        FormIntFisc.CaixaEntradaFone = TORROREXCaixaEntrada.Telefone.Trim
        FormIntFisc.CaixaEntradaEndereco = TORROREXCaixaEntrada.Endereco
        FormIntFisc.CaixaEntradaNro = TORROREXCaixaEntrada.Nro
        FormIntFisc.CaixaEntradaComplemento = TORROREXCaixaEntrada.Complemento
        FormIntFisc.CaixaEntradaBairro = TORROREXCaixaEntrada.Bairro
        FormIntFisc.CaixaEntradaCEP = TORROREXCaixaEntrada.CEP
        FormIntFisc.CaixaEntradaContato = TORROREXCaixaEntrada.Contato

        ' Appends the selected inbox's combo text to the dialog title.
        FormIntFisc.Text = FormIntFisc.Text & " -    " & "(" & cmbCaixaEntrada.Text.Trim() & ")"
        FormIntFisc.CaixaEntrada = CaixaEntradaSelecionada
        FormIntFisc.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        FormIntFisc.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        FormIntFisc.ConnectionStringSPED = ConnectionStringSPED
        FormIntFisc.RegimeTributario = RegimeTributario

        FormIntFisc.ConnectionString = ConnectionStringDB
        FormIntFisc.Centralizador = IDCentralizador
        FormIntFisc.TSPED = TSPED
        FormIntFisc.PRD = PRD

        FormIntFisc.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        FormIntFisc.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        FormIntFisc.MySettingsExercicioEscolhido = ExercicioEscolhido

        ' DoEvents lets the wait cursor paint before the modal dialog opens; this method does not
        ' restore the cursor.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        FormIntFisc.ShowDialog()
        Exit Sub

    End Sub
End Class
