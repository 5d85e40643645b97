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

End Class
