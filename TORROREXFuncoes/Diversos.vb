''' <summary>
''' Process-wide values of the library that the programs read as TORROREXFuncoes.Diversos.X.
''' 002 keeps its own session values in TorreNo.Diversos; these are the ones no part holds.
''' </summary>
Public Class Diversos

    ''' <summary>Connection string of the central (MYGASGER) base the program logged in; the program that logs in sets it.</summary>
    Public Shared ConnectionStringDB2 As String = ""

    ''' <summary>Folders where the federal and state PVA files are written.</summary>
    Public Shared PathGeracaoArquivoPVAFederal As String = ""
    Public Shared PathGeracaoArquivoPVASefaz As String = ""

    ''' <summary>verProc and tpAmb of the REINF events: the version of the program that makes
    ''' them, and the environment they are meant for (1 = produção).</summary>
    Public Shared Reinv_var_verProc As String = VersaoExecutavel()
    Public Shared Reinv_var_tpAmb As String = "1"

    ''' <summary>Logins, upper case and separated by "|", that may use the ITWORKS-only options;
    ''' callers look a login up with IndexOf.</summary>
    Public Shared ListaUsuariosExclusivosITWORKS As String = ""

    ''' <summary>
    ''' Password of the database logins the synchronisations use (taldato, usuario_sinc). No file
    ''' of the program holds it: it is read from TORROREX.INI in the program's folder, section
    ''' [RFDSINC], key taldatoSenha, where the programs keep their other settings; empty when
    ''' that key is missing.
    ''' </summary>
    Public Shared ReadOnly Property taldatoSenha() As String
        Get
            Return LerIni(AppDomain.CurrentDomain.BaseDirectory & "TORROREX.INI", "RFDSINC", "taldatoSenha")
        End Get
    End Property

    ''' <summary>
    ''' At login: when a notification was released for reading (TORROREXMatrizNotificacoes) after
    ''' the user last saw them in this system, shows the notifications and records when the user
    ''' saw them (TORROREXMatrizNotificacoesLeitura).
    ''' </summary>
    Public Shared Sub GerenciadorNotificacaoLogin(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, ByVal Sistema As String)
        Try
            Dim Novas As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
                "select Qtde = count(*) from TORROREXMatrizNotificacoes n (nolock)" & _
                " where n.DataHoraLiberadoLeitura is not null and n.DataHoraLiberadoLeitura <= getdate()" & _
                " and n.DataHoraLiberadoLeitura > isnull((select max(l.DataHoraLeitura) from TORROREXMatrizNotificacoesLeitura l (nolock)" & _
                " where l.Usuario = ? and l.Sistema = ?), '19000101')", If(UsuarioLogin, "").Trim, If(Sistema, "").Trim)
            If CInt(Novas.Rows(0)("Qtde")) = 0 Then Exit Sub

            Dim Tela As New frmTORROREXNotificacoes
            Tela.MySettingsConnectionStringDB2 = ConnectionStringDB2
            Tela.MySettingsUsuarioLogin = UsuarioLogin
            Tela.Sistema = Sistema
            Tela.Origem = "LOGIN"
            Tela.ShowDialog()

            AcessoBanco.Executar(ConnectionStringDB2, _
                "insert into TORROREXMatrizNotificacoesLeitura (Usuario, Sistema, DataHoraLeitura) values (?, ?, getdate())", _
                If(UsuarioLogin, "").Trim, If(Sistema, "").Trim)
        Catch ex As Exception
            MsgBox("Erro ao Verificar as Notificações: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>Version of the running program (Major.Minor.Build of the entry assembly).</summary>
    Public Shared Function VersaoExecutavel() As String
        Dim V As Version = VersaoAssembly()
        Return V.Major & "." & V.Minor & "." & V.Build
    End Function

    ''' <summary>Revision number of the running program's version.</summary>
    Public Shared Function VersaoBuildExecutavel() As String
        Return VersaoAssembly().Revision.ToString
    End Function

    Private Shared Function VersaoAssembly() As Version
        Dim Programa As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()
        If Programa Is Nothing Then Programa = System.Reflection.Assembly.GetExecutingAssembly()
        Dim V As Version = Programa.GetName().Version
        ' An assembly without a revision gives -1; it is shown as 0.
        Return New Version(V.Major, V.Minor, Math.Max(V.Build, 0), Math.Max(V.Revision, 0))
    End Function

    ''' <summary>Reads one key of an INI file; "" when the file, the section or the key is missing.</summary>
    Private Shared Function LerIni(ByVal Arquivo As String, ByVal Secao As String, ByVal Chave As String) As String
        If Not System.IO.File.Exists(Arquivo) Then Return ""
        Dim SecaoAtual As String = ""
        For Each Linha As String In System.IO.File.ReadAllLines(Arquivo)
            Dim L As String = Linha.Trim
            If L.StartsWith("[") AndAlso L.EndsWith("]") Then
                SecaoAtual = L.Substring(1, L.Length - 2).Trim
            ElseIf String.Equals(SecaoAtual, Secao, StringComparison.OrdinalIgnoreCase) AndAlso L.Contains("=") Then
                If String.Equals(L.Substring(0, L.IndexOf("=")).Trim, Chave, StringComparison.OrdinalIgnoreCase) Then
                    Return L.Substring(L.IndexOf("=") + 1).Trim
                End If
            End If
        Next
        Return ""
    End Function

End Class
