''' <summary>
''' 009's daily SAT contingency step: the SAT coupons (and their cancellations) stored in the SPED
''' databases of the economic group since the last run are written as XML files into the draft
''' folders (PathRascunho, PathRascunhoCanceladas), packed into one zip in PathArquivoZIP and,
''' when an FTP address is set, sent there with the FTP user and password.
''' </summary>
Public Class MelraVioContingenciaSAT

    Private Funcoes As New TORROREXMonitorFuncoes
    Private DB As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private TabelaBasesSPED As DataTable
    Private SQL As String = ""
    Private BaseSPEDComandando As String = ""
    Private CaixaEntradaBaseRelacionaProduto As String = ""
    Private ConnectionStringCENTRALIZADOR As String = ""
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringMYGASGER As String = ""

    ''' <summary>
    ''' Coupons stored (DataHoraImpSPED) from this date on are taken ("dd/MM/yyyy HH:mm:ss").
    ''' </summary>
    Public DataHoraUltimaConsulta As String = ""
    Public PathRascunho As String = ""
    Public PathRascunhoCanceladas As String = ""
    Public PathArquivoZIP As String = ""
    Public FTPEndereco As String = ""
    Public FTPUsuario As String = ""
    Public FTPSenha As String = ""

    Public Sub New(ByVal vConnectionStringCENTRALIZADOR As String, ByVal vConnectionStringSPED As String, ByVal vConnectionStringMYGASGER As String,
                   ByVal vTabelaBasesSPED As DataTable, ByVal vBaseSPEDComandando As String, ByVal vCaixaEntradaBaseRelacionaProduto As String)
        ConnectionStringCENTRALIZADOR = vConnectionStringCENTRALIZADOR
        ConnectionStringSPED = vConnectionStringSPED
        ConnectionStringMYGASGER = vConnectionStringMYGASGER
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        TabelaBasesSPED = vTabelaBasesSPED
        BaseSPEDComandando = vBaseSPEDComandando
        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto
    End Sub

    ''' <summary>
    ''' Runs the step; True when every base was read and the package was made (and sent). A
    ''' failure is written to ArquivoLogOperacao and returns False. Origem names the caller in the
    ''' log ("SPEDSINC" for the robot).
    ''' </summary>
    Public Function SpedSincContingenciaSAT(ByVal ArquivoLogOperacao As String, ByVal Origem As String) As Boolean
        Dim Retorno As Boolean = False
        cmd.Connection = DB
        cmd.CommandTimeout = 0
        Try
            If PathRascunho.Trim.Length = 0 Then Throw New Exception("PathRascunho não definido para a Contingência SAT.")
            If PathRascunhoCanceladas.Trim.Length = 0 Then PathRascunhoCanceladas = PathRascunho
            If PathArquivoZIP.Trim.Length = 0 Then Throw New Exception("PathArquivoZIP não definido para a Contingência SAT.")
            IO.Directory.CreateDirectory(PathRascunho)
            IO.Directory.CreateDirectory(PathRascunhoCanceladas)
            IO.Directory.CreateDirectory(PathArquivoZIP)

            Funcoes.GravaLogOperacao("", "", "Contingência SAT (" & Origem & "): XMLs armazenados desde " & DataHoraUltimaConsulta, ArquivoLogOperacao)

            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim Arquivos As New List(Of String)
            For R As Integer = 0 To TabelaBasesSPED.Rows.Count - 1
                Dim Base As String = "[" & TabelaBasesSPED.Rows(R)("NomeDatabaseSPED").ToString.Trim.Trim("["c, "]"c).Replace("]", "]]") & "]"
                SQL = "select s.ChaveAcessoNFE, ConteudoXML = isnull(x.ConteudoXML,''), ConteudoXMLCancel = isnull(x.ConteudoXMLCancel,'')"
                SQL &= " from " & Base & ".dbo.RFDSAT s (nolock)"
                SQL &= " join " & Base & ".dbo.SATXML x (nolock) on x.ChaveAcessoNFE = s.ChaveAcessoNFE"
                SQL &= " where s.DataHoraImpSPED >= ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@DataHoraImpSPED", CDate(DataHoraUltimaConsulta))
                Dim Tabela As New DataTable
                Using Adapta As New OleDb.OleDbDataAdapter(cmd)
                    Adapta.Fill(Tabela)
                End Using
                Arquivos.AddRange(GravaRascunhos(Tabela, PathRascunho, PathRascunhoCanceladas))
                Funcoes.GravaLogOperacao("", "", "Contingência SAT: " & Tabela.Rows.Count & " cupons na base " & Base, ArquivoLogOperacao)
            Next

            Dim Pacote As String = IO.Path.Combine(PathArquivoZIP, "ContingenciaSAT_" & Format(Now, "yyyyMMddHHmmss") & ".zip")
            Empacota(Arquivos, Pacote, PathRascunho, PathRascunhoCanceladas)
            Funcoes.GravaLogOperacao("", "", "Contingência SAT: pacote " & Pacote & " com " & Arquivos.Count & " arquivos.", ArquivoLogOperacao)

            If FTPEndereco.Trim.Length > 0 Then
                EnviaFTP(Pacote)
                Funcoes.GravaLogOperacao("", "", "Contingência SAT: pacote enviado para o FTP.", ArquivoLogOperacao)
            End If
            Retorno = True
        Catch ex As Exception
            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro na Contingência SAT: " & ex.Message & " - SQL: " & SQL, ArquivoLogOperacao)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Writes each coupon's XML as &lt;chave&gt;.xml into PathRascunho and, when the coupon was
    ''' cancelled, its cancellation XML under the same name into PathRascunhoCanceladas. Returns
    ''' the files written.
    ''' </summary>
    Public Shared Function GravaRascunhos(ByVal Tabela As DataTable, ByVal PathRascunho As String, ByVal PathRascunhoCanceladas As String) As List(Of String)
        Dim Gravados As New List(Of String)
        For Each Linha As DataRow In Tabela.Rows
            Dim Chave As String = Linha("ChaveAcessoNFE").ToString.Trim
            If Chave.Length = 0 Then Continue For
            If Linha("ConteudoXML").ToString.Trim.Length > 0 Then
                Dim Arquivo As String = IO.Path.Combine(PathRascunho, Chave & ".xml")
                IO.File.WriteAllText(Arquivo, Linha("ConteudoXML").ToString)
                Gravados.Add(Arquivo)
            End If
            If Linha("ConteudoXMLCancel").ToString.Trim.Length > 0 Then
                Dim Arquivo As String = IO.Path.Combine(PathRascunhoCanceladas, Chave & ".xml")
                If String.Equals(IO.Path.GetFullPath(PathRascunhoCanceladas), IO.Path.GetFullPath(PathRascunho), StringComparison.OrdinalIgnoreCase) Then
                    Arquivo = IO.Path.Combine(PathRascunhoCanceladas, Chave & "_canc.xml")
                End If
                IO.File.WriteAllText(Arquivo, Linha("ConteudoXMLCancel").ToString)
                Gravados.Add(Arquivo)
            End If
        Next
        Return Gravados
    End Function

    ''' <summary>
    ''' Packs the files into one zip: coupons under Rascunho/, cancellations under Canceladas/.
    ''' </summary>
    Public Shared Sub Empacota(ByVal Arquivos As List(Of String), ByVal Pacote As String, ByVal PathRascunho As String, ByVal PathRascunhoCanceladas As String)
        If IO.File.Exists(Pacote) Then IO.File.Delete(Pacote)
        Using Zip = IO.Compression.ZipFile.Open(Pacote, IO.Compression.ZipArchiveMode.Create)
            Dim PastaCanceladas As String = IO.Path.GetFullPath(PathRascunhoCanceladas).TrimEnd(IO.Path.DirectorySeparatorChar)
            Dim PastasIguais As Boolean = (PastaCanceladas = IO.Path.GetFullPath(PathRascunho).TrimEnd(IO.Path.DirectorySeparatorChar))
            For Each Arquivo As String In Arquivos
                Dim Cancelada As Boolean = If(PastasIguais, Arquivo.EndsWith("_canc.xml"), IO.Path.GetDirectoryName(IO.Path.GetFullPath(Arquivo)) = PastaCanceladas)
                Dim Pasta As String = If(Cancelada, "Canceladas/", "Rascunho/")
                IO.Compression.ZipFileExtensions.CreateEntryFromFile(Zip, Arquivo, Pasta & IO.Path.GetFileName(Arquivo))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Uploads the package to FTPEndereco (an ftp:// folder address) with the FTP user.
    ''' </summary>
    Private Sub EnviaFTP(ByVal Pacote As String)
        Dim Endereco As String = FTPEndereco.Trim
        If Not Endereco.ToLower.StartsWith("ftp://") Then Endereco = "ftp://" & Endereco
        Dim Pedido As Net.FtpWebRequest = CType(Net.WebRequest.Create(Endereco.TrimEnd("/"c) & "/" & IO.Path.GetFileName(Pacote)), Net.FtpWebRequest)
        Pedido.Method = Net.WebRequestMethods.Ftp.UploadFile
        Pedido.Credentials = New Net.NetworkCredential(FTPUsuario, FTPSenha)
        Dim Bytes As Byte() = IO.File.ReadAllBytes(Pacote)
        Using Fluxo As IO.Stream = Pedido.GetRequestStream()
            Fluxo.Write(Bytes, 0, Bytes.Length)
        End Using
        Using Resposta = Pedido.GetResponse()
        End Using
    End Sub

End Class
