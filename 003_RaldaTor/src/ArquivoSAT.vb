''' <summary>
''' Consultas dos equipamentos SAT da Caixa de Entrada usadas pela Visão Situacional SAT
''' (frmMonitorCentralSATVisaoSit2).
''' </summary>
Public Class ArquivoSAT

    ''' <summary>
    ''' Preenche o combo com os números de série SAT cadastrados para a Caixa de Entrada, em ordem e
    ''' sem repetição; com IncluirOpcaoTodos a primeira opção é "Todos".
    ''' </summary>
    Public Sub PopulaComboNserieSAT(ByRef Combo As ToolStripComboBox, ByVal CaixaEntrada As String, ByVal IncluirOpcaoTodos As Boolean)
        Combo.Items.Clear()
        If IncluirOpcaoTodos Then Combo.Items.Add("Todos")

        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Try
            Conexao.ConnectionString = My.Settings.ConnectionStringDB
            Comando.Connection = Conexao
            If Conexao.State = ConnectionState.Closed Then Conexao.Open()
            Comando.CommandText = "select distinct nserieSAT from RFDCaixaEntradaEquipamentoSAT with (nolock) where CaixaEntrada = ? order by nserieSAT"
            Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            Dim RS As OleDb.OleDbDataReader = Comando.ExecuteReader()
            Do While RS.Read
                Combo.Items.Add(RS("nserieSAT").ToString.Trim)
            Loop
            RS.Close()
        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Data e hora (dd/MM/yyyy HH:mm:ss) da última execução do robô de baixa das chaves SAT para a
    ''' Caixa de Entrada do Centralizador, lida do log do robô na base central (ConnectionStringDB2);
    ''' "" quando o robô nunca rodou para ela.
    ''' </summary>
    Public Function BuscarUltimaDataBaixaPeloRobo(ByVal Centralizador As String, ByVal CaixaEntrada As String) As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        BuscarUltimaDataBaixaPeloRobo = ""
        Try
            Conexao.ConnectionString = My.Settings.ConnectionStringDB2
            Comando.Connection = Conexao
            If Conexao.State = ConnectionState.Closed Then Conexao.Open()
            Comando.CommandText = "select max(DataHoraProcessamento) from TbRoboBaixaChavesSATLOG with (nolock) where Centralizador = ? and CaixaEntrada = ?"
            Comando.Parameters.AddWithValue("@Centralizador", If(Centralizador, ""))
            Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            Dim Valor As Object = Comando.ExecuteScalar()
            If Valor IsNot Nothing AndAlso Not IsDBNull(Valor) Then
                BuscarUltimaDataBaixaPeloRobo = Format(CDate(Valor), "dd/MM/yyyy HH:mm:ss")
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Mensagem do Processamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lista na grid os CF-e SAT da Caixa de Entrada emitidos entre De e Ate, com o status ("&lt;" =
    ''' todos), o número de série do equipamento e o número do cupom quando informados ("" = todos).
    ''' </summary>
    Public Sub PopulaGridSAT(ByRef Grid As DataGridView, ByVal CaixaEntrada As String, ByVal Status As String, ByVal NSerieSAT As String,
                             ByVal NumeroEspecifico As String, ByVal De As Date, ByVal Ate As Date)
        Dim SQL As String = "select n.nserieSAT, n.NumeroNFE, n.DataEmissao, n.CnpjCpf, n.RazaoSocial, n.ValorTotal, n.ChaveAcessoNFE, n.Status," &
            " n.CFeCanc, n.DataHoraGravacao, n.DataHoraImpSPED, n.UsuarioImpSPED, n.DataHoraUltimaExclusao" &
            " from RFDSAT n with (nolock) where n.CaixaEntrada = ? and n.DataEmissao >= ? and n.DataEmissao < ?"
        Dim Comando As New OleDb.OleDbCommand
        Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
        Comando.Parameters.AddWithValue("@DataInicial", De.Date)
        Comando.Parameters.AddWithValue("@DataFinal", Ate.Date.AddDays(1))
        If Status <> "<" Then
            SQL &= " and n.Status = ?"
            Comando.Parameters.AddWithValue("@Status", If(Status, ""))
        End If
        If If(NSerieSAT, "").Trim.Length > 0 Then
            SQL &= " and n.nserieSAT = ?"
            Comando.Parameters.AddWithValue("@nserieSAT", NSerieSAT.Trim)
        End If
        If Val(NumeroEspecifico) > 0 Then
            SQL &= " and n.NumeroNFE = ?"
            Comando.Parameters.AddWithValue("@NumeroNFE", CInt(Val(NumeroEspecifico)))
        End If
        Comando.CommandText = SQL & " order by n.nserieSAT, n.NumeroNFE"
        PreencheGrid(Grid, Comando)
    End Sub

    ''' <summary>Lista na grid os itens do CF-e SAT da chave de acesso na Caixa de Entrada.</summary>
    Public Sub PopulaGridItensSAT(ByRef Grid As DataGridView, ByVal CaixaEntrada As String, ByVal ChaveAcessoNFE As String)
        Dim Comando As New OleDb.OleDbCommand("select * from RFDSATITEM with (nolock) where CaixaEntrada = ? and ChaveAcessoNFE = ?")
        Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
        Comando.Parameters.AddWithValue("@ChaveAcessoNFE", If(ChaveAcessoNFE, ""))
        PreencheGrid(Grid, Comando)
    End Sub

    Private Sub PreencheGrid(ByRef Grid As DataGridView, ByVal Comando As OleDb.OleDbCommand)
        Grid.DataSource = Nothing
        Grid.Columns.Clear()
        Dim Tabela As New DataTable("Tabela")
        Using Conexao As New OleDb.OleDbConnection(My.Settings.ConnectionStringDB)
            Comando.Connection = Conexao
            Dim Adaptador As New OleDb.OleDbDataAdapter(Comando)
            Adaptador.Fill(Tabela)
        End Using
        Grid.DataSource = Tabela
    End Sub

End Class
