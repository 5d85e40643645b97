Partial Public Class frmMenu

    ' The change of centralizer, the search of inboxes by name and the check that the centralizer's
    ' base is not stopped for maintenance: the jobs of the same controls on TorreNo's menu
    ' (frmGadgetMenu), done here on the values this program keeps in My.Settings.

    Private Sub btnCentralizador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCentralizador.Click
        Dim CONEXAO2 As New OleDb.OleDbConnection
        Dim Con3 As New OleDb.OleDbCommand
        Dim Sql As String
        Dim ConnectionString As String
        Dim Resultado As OleDb.OleDbDataReader
        Dim TipoBase As String
        Dim ServidorLocalRemoto As String
        Dim PortaIP As String
        Dim FORM As TorreNo.FRMTrocaCentralizador2
        Dim BaseDadosTrial As Boolean
        Dim UsuarioLogin As String = My.Settings.UsuarioLogin
        Dim AdminUser As String = My.Settings.AdminUser
        Dim PerfilUsuario As String = My.Settings.PerfilUsuario

        CONEXAO2.ConnectionString = My.Settings.ConnectionStringDB2

        If CONEXAO2.State = ConnectionState.Open Then CONEXAO2.Close()
        If CONEXAO2.State = ConnectionState.Closed Then CONEXAO2.Open()

        My.Settings.ExercicioEscolhido = ""
        My.Settings.IPServerHist = ""
        TipoBase = ""
        ServidorLocalRemoto = ""
        PortaIP = ""

        FORM = New TorreNo.FRMTrocaCentralizador2

        FORM.ConnectionStringDB2 = My.Settings.ConnectionStringDB2
        FORM.IDCentralizador = My.Settings.IDCentralizador
        FORM.UsuarioLogin = UCase(UsuarioLogin.Trim)
        FORM.OrigemTela = "GADGET"
        FORM.AdminUser = AdminUser
        FORM.PerfilUsuario = PerfilUsuario
        FORM.ExercicioEscolhido = ""
        FORM.IPServerHist = ""

        FORM.ShowDialog()

        Me.Cursor = Cursors.Default

        If FORM.OKEscolha = False Then Exit Sub

        Sql = "select c.DataTrial, c.SenhaAdmin, OrigemCliente = isnull(c.OrigemCliente,''),"
        Sql = Sql & "c.TipoBase,"
        Sql = Sql & "StatusCentralizador = c.status,"
        Sql = Sql & "Agora = GetDate(),"
        Sql = Sql & "c.Email,"
        Sql = Sql & "NomeCentralizador = c.nome,"
        Sql = Sql & "EmailRemetenteXML = isnull(c.EmailRemetenteXML,''),"
        Sql = Sql & "c.ServidorLocalRemoto,"
        Sql = Sql & "c.PortaIP"
        Sql = Sql & " from TORROREXCentralizador c (nolock)"
        Sql = Sql & " where c.Identificacao = ?"
        Sql = Sql & " AND isnull(c.TipoRegistro,'C') = 'C'"

        Con3.Connection = CONEXAO2
        Con3.CommandText = Sql
        Con3.Parameters.AddWithValue("@Identificacao", FORM.IDCentralizador)
        Resultado = Con3.ExecuteReader

        If Resultado.Read = False Then
            MsgBox("Voce Não Está Autorizado a Transmitir para Este Escritorio/Centralizador", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        Else
            If Resultado("StatusCentralizador") = "M" Then
                MsgBox("Desculpe! A Base de Dados do Centralizador se encontra neste momento em Manutenção/Upgrade." & vbNewLine & vbNewLine & _
                    "Tente conexão mais tarde ou entre em contato com o Departamento de Suporte para previsão de conclusão dos trabalhos de Manutenção/Upgrade!" _
                    , MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            ElseIf Resultado("StatusCentralizador") = "T" Then
                ' TRIAL
                BaseDadosTrial = False
                If IsDBNull(Resultado("DataTrial")) Then

                    BaseDadosTrial = True

                ElseIf IsDate(Resultado("DataTrial")) = False Then

                    BaseDadosTrial = True

                ElseIf Format(Resultado("DataTrial"), "yyyyMMdd") < Format(Resultado("Agora"), "yyyyMMdd") Then

                    BaseDadosTrial = True

                End If

                If BaseDadosTrial = True Then

                    MsgBox("Período de Trial/Teste do Seu Centralizador Esta Expirado", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub

                End If

            ElseIf Resultado("StatusCentralizador") <> "A" Then
                MsgBox("Centralizador Nao Está Ativo para Utilizar o Sistema!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            My.Settings.NomeCentralizador = Resultado("NomeCentralizador").ToString.Trim
            My.Settings.IDCentralizador = FORM.IDCentralizador
            My.Settings.CaixasEntradasRestritas = FORM.CaixasEntradasRestritas.Trim
            My.Settings.PerfilUsuario = FORM.PerfilUsuario.Trim
            PerfilUsuario = My.Settings.PerfilUsuario
            My.Settings.ExercicioEscolhido = FORM.ExercicioEscolhido
            My.Settings.IPServerHist = FORM.IPServerHist

            TipoBase = Resultado("TipoBase").ToString.Trim
            ServidorLocalRemoto = Resultado("ServidorLocalRemoto").ToString.Trim
            PortaIP = Resultado("PortaIP").ToString.Trim

            Resultado.Close()
        End If

        ConnectionString = Funcoes.RetornaProviderDatabaseCentralizador(FORM.IDCentralizador, _
                                                                        TipoBase, _
                                                                        ServidorLocalRemoto, _
                                                                        PortaIP, _
                                                                        UsuarioLogin.Trim, _
                                                                        My.Settings.IPServerHist, _
                                                                        My.Settings.ExercicioEscolhido)

        My.Settings.EstaServidorHistorico = "N"

        If My.Settings.IPServerHist.Trim.Length <> 0 And Val(My.Settings.ExercicioEscolhido) >= "2011" Then  ' historico

            My.Settings.EstaServidorHistorico = "S"

        End If

        If Len(Trim(ConnectionString)) = 0 Then
            MsgBox("Instalação Não Configurada para TORROREXMonitor Central (ServidorLocalRemoto)", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        My.Settings.ConnectionStringDB = ConnectionString

        lblInstancia.Text = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(My.Settings.ConnectionStringDB)

        If lblInstancia.Text = "AMARELO" Then

            lblInstancia.BackColor = Color.Yellow
            lblInstancia.ForeColor = Color.Black

        ElseIf lblInstancia.Text = "AZUL" Then

            lblInstancia.BackColor = Color.Blue
            lblInstancia.ForeColor = Color.White

        ElseIf lblInstancia.Text = "VERDE" Then

            lblInstancia.BackColor = Color.Green
            lblInstancia.ForeColor = Color.White

        ElseIf lblInstancia.Text = "VERMELHO" Then

            lblInstancia.BackColor = Color.Red
            lblInstancia.ForeColor = Color.White

        Else

            lblInstancia.Text = "LOCAL"
            lblInstancia.BackColor = Color.White
            lblInstancia.ForeColor = Color.Black

        End If

        Dim FileIni As String
        FileIni = System.AppDomain.CurrentDomain.BaseDirectory + "TORROREX.INI"
        Funcoes.INIWrite(FileIni, "RFDMONITORSERVICES", "Centralizador", My.Settings.IDCentralizador)

        If Not (PerfilUsuario = "6" Or AdminUser = "6") AndAlso (UCase(UsuarioLogin.Trim) = "USRADMIN" Or AdminUser <> "6") Then ' com permissao total

            My.Settings.PermCadastroProdutos = "S"
            My.Settings.PermNotaServico = "S"
            My.Settings.ClassificarSolicitacao = "S"
            My.Settings.AtenderSolicitacao = "S"
            My.Settings.CriarProdutosCAT = "S"
            My.Settings.ExcluirNF1 = "S"
            My.Settings.DigitarProdutoRelacionado = "S"
            My.Settings.ValidaNCM = "S"
            My.Settings.PermSincronizacaoCad = "S"
            My.Settings.HabilitarFilaTSPED = "S"
            My.Settings.TicketCompetenciaFechada = "S"
            My.Settings.TrocarStatusNFE = "S"

        Else

            Dim Seguranca As New TORROREXFuncoes.Seguranca(UsuarioLogin)

            If Seguranca.TrazerPermissoesUsuarioNaBaseCentralizador(My.Settings.ConnectionStringDB, "", UsuarioLogin) = False Then
                MsgBox("Usuario Nao existe no Centralizador. Possivelmente sem CPF no Cadastro de Usuário", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            My.Settings.PermCadastroProdutos = Seguranca.PermCadastroProdutos
            My.Settings.PermNotaServico = Seguranca.PermNotaServico
            My.Settings.ClassificarSolicitacao = Seguranca.ClassificarSolicitacao
            My.Settings.AtenderSolicitacao = Seguranca.AtenderSolicitacao
            My.Settings.CriarProdutosCAT = Seguranca.CriarProdutosCAT
            My.Settings.ExcluirNF1 = Seguranca.ExcluirNF1
            My.Settings.DigitarProdutoRelacionado = Seguranca.DigitarProdutoRelacionado
            My.Settings.ValidaNCM = Seguranca.ValidaNCM
            My.Settings.PermSincronizacaoCad = Seguranca.PermSincronizacaoCad
            My.Settings.HabilitarFilaTSPED = Seguranca.HabilitarFilaTSPED
            My.Settings.TicketCompetenciaFechada = Seguranca.TicketCompetenciaFechada
            My.Settings.TrocarStatusNFE = Seguranca.TrocarStatusNFE

        End If

        AjustaSelecaoCentralizador()

    End Sub

    Private Sub btnOKCaixaEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKCaixaEntrada.Click
        Dim Conn As New OleDb.OleDbConnection()
        Dim Cmd As New OleDb.OleDbCommand()
        Dim Reader As OleDb.OleDbDataReader
        Dim Leitura As String = ""

        Conn.ConnectionString = My.Settings.ConnectionStringDB2
        Cmd.Connection = Conn
        Try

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
            Leitura = Leitura & "GCDValidade = case when isnull(GCDDataValidade,'') = '' then '' else convert(varchar(10),e.GCDDataValidade,103) end,"
            Leitura = Leitura & "SPK = isnull(e.SPK,'N'),"
            Leitura = Leitura & "BpoFederal = isnull(e.SVC,'N'),"
            Leitura = Leitura & "BpoSefaz = isnull(e.SVCICMS,'N'),"
            Leitura = Leitura & "Relacionamentos = convert(varchar(max),isnull(Observacoes,''))"
            Leitura = Leitura & " from LANROBEX.dbo.TORROREXCaixaEntrada e with (NOLOCK), LANROBEX.dbo.TORROREXCentralizador c with (NOLOCK) "
            Leitura = Leitura & " where c.identificacao = e.centralizador"
            Leitura = Leitura & " and e.status = 'A'"
            Leitura = Leitura & " and  e.nome like ?"
            Cmd.Parameters.AddWithValue("@NomeCaixaEntrada", "%" & txtCaixaEntrada.Text.Trim() & "%")

            Cmd.CommandText = Leitura

            Dim DtSet As New DataSet
            Dim DtAdp As New OleDb.OleDbDataAdapter

            DtAdp.SelectCommand = Cmd
            DtAdp.Fill(DtSet, "Tabela")
            Cmd.Parameters.Clear()

            DataGridView1.DataSource = DtSet
            DataGridView1.DataMember = "Tabela"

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

            For I As Integer = 0 To DataGridView1.ColumnCount - 1
                DataGridView1.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Next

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

            If txtCaixaEntrada.Text.Trim.Length <> 0 Then

                For I As Integer = 0 To DataGridView1.Rows.Count - 1

                    'Relacionamentos
                    Leitura = " declare @X varchar(max)"
                    Leitura &= " set" & vbTab & "@X = ''"
                    Leitura &= " Update TORROREXRelacionamentos"
                    Leitura &= " set" & vbTab & "@X = @X + Nome + ', '"
                    Leitura &= " where exists ( select 1 from TORROREXCaixaEntradaRelacionamentos c"
                    Leitura &= " where c.IDRelacionamento = TORROREXRelacionamentos.IDRelacionamento "
                    Leitura &= " and c.Centralizador = ?"
                    Leitura &= " and c.CaixaEntrada = ?"
                    Leitura &= " )"
                    Leitura &= " select Relacionamentos = @X"

                    Cmd.CommandText = Leitura
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@Centralizador", DataGridView1.Rows(I).Cells("Centralizador").Value.ToString.Trim())
                    Cmd.Parameters.AddWithValue("@CaixaEntrada", DataGridView1.Rows(I).Cells("CaixaEntrada").Value.ToString.Trim())
                    Reader = Cmd.ExecuteReader

                    If Reader.Read Then
                        If Reader("Relacionamentos").ToString.Trim.Length <> 0 Then
                            DataGridView1.Rows(I).Cells("Relacionamentos").Value = DataGridView1.Rows(I).Cells("Relacionamentos").Value & " [" & Reader("Relacionamentos").ToString.Trim & "]"
                        End If
                    End If
                    Reader.Close()

                Next
            End If

        Catch ex As OleDb.OleDbException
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
    ''' Every tick of the timer that the choice of centralizer starts (9 s) asks the central base
    ''' for the status of the centralizer in use and keeps the time of the question. A centralizer
    ''' put in maintenance (status "M") stops the timer, shows the maintenance message and closes
    ''' the menu, which ends the program. A question the base does not answer changes nothing.
    ''' </summary>
    Private Sub TimerVerificaBaseParada_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerVerificaBaseParada.Tick
        Dim Status As String = ""
        Try
            Using Conexao As New OleDb.OleDbConnection(My.Settings.ConnectionStringDB2)
                Using Comando As New OleDb.OleDbCommand("select StatusCentralizador = c.status from TORROREXCentralizador c (nolock) where c.Identificacao = ? AND isnull(c.TipoRegistro,'C') = 'C'", Conexao)
                    Comando.Parameters.AddWithValue("@Identificacao", My.Settings.IDCentralizador)
                    Conexao.Open()
                    Dim Resultado As Object = Comando.ExecuteScalar()
                    If Resultado IsNot Nothing AndAlso Not IsDBNull(Resultado) Then Status = Resultado.ToString.Trim
                End Using
            End Using
        Catch ex As Exception
            Exit Sub
        Finally
            UltimaConsultaSeCentralizadorManutencao = Now
        End Try

        If Status = "M" Then
            TimerVerificaBaseParada.Stop()
            TimerVerificaBaseParada.Enabled = False
            MsgBox("Desculpe! A Base de Dados do Centralizador se encontra neste momento em Manutenção/Upgrade." & vbNewLine & vbNewLine & _
                "Tente conexão mais tarde ou entre em contato com o Departamento de Suporte para previsão de conclusão dos trabalhos de Manutenção/Upgrade!" _
                , MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
        End If
    End Sub

End Class
