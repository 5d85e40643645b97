
''' <summary>
''' Digital certificates (ICP-Brasil A1): the holder's CNPJ and name, and the certificates kept
''' in the central base (the client's own ones in RFDCertificadosPublicosClientes, the company's
''' public one in RFDCertificadosPublicos), read back as X509Certificate2 with their key.
''' </summary>
Partial Public Class TORROREXMonitorFuncoes

    ''' <summary>
    ''' The holder of an ICP-Brasil certificate: its common name reads "NAME:CNPJ" (e-CNPJ) or
    ''' "NAME:CPF" (e-CPF); Nome gets the name and CNPJ the digits. A common name without the
    ''' number gives the name, and the first 14-digit number of the subject, if any, as CNPJ.
    ''' Returns False when the certificate gives no CNPJ/CPF.
    ''' </summary>
    Public Shared Function RecuperaCNPJeNomeCertificadoDigital(ByVal Certificado As X509Certificate2, ByRef CNPJ As String, ByRef Nome As String) As Boolean
        CNPJ = ""
        Nome = ""
        If Certificado Is Nothing Then Return False
        Dim NomeComum As String = Certificado.GetNameInfo(X509NameType.SimpleName, False).Trim
        Dim Separador As Integer = NomeComum.LastIndexOf(":"c)
        If Separador > 0 AndAlso Regex.IsMatch(NomeComum.Substring(Separador + 1).Trim, "^[0-9]{11}([0-9]{3})?$") Then
            Nome = NomeComum.Substring(0, Separador).Trim
            CNPJ = NomeComum.Substring(Separador + 1).Trim
            Return True
        End If
        Nome = NomeComum
        Dim Numero As Match = Regex.Match(Certificado.Subject, "(?<![0-9])[0-9]{14}(?![0-9])")
        If Numero.Success Then CNPJ = Numero.Value
        Return CNPJ.Length <> 0
    End Function

    ''' <summary>
    ''' The client's own certificate kept in the central base for the CNPJ root (first 8 digits)
    ''' of the inbox, valid today, of the centralizer; SerialNumber, when given, picks that one.
    ''' Of several, the one of the lowest CNPJ with the latest expiry. The key stays with the
    ''' certificate, for signing. A certificate that is not found raises an error naming the inbox.
    ''' </summary>
    Public Shared Sub RecuperaCertificadoProprioNoServidor(ByVal GCD As String, ByRef Certificado As X509Certificate2, ByVal IDCentralizador As String,
                                                           ByVal CNPJRaiz As String, ByVal SerialNumber As String, ByVal ConnectionStringDB2 As String,
                                                           ByVal Identificacao As String)
        Dim SQL As String = "select top 1 Certificado, Senha from RFDCertificadosPublicosClientes with (nolock)" &
                            " where DataFinalValidade >= getdate() and DataInicioValidade <= getdate() and CaixaEntrada = ?"
        Dim Valores As New List(Of Object) From {Left(If(CNPJRaiz, "").Trim, 8)}
        If If(IDCentralizador, "").Trim.Length <> 0 Then
            SQL &= " and IDCentralizador = ?"
            Valores.Add(IDCentralizador.Trim)
        End If
        If If(SerialNumber, "").Trim.Length <> 0 Then
            SQL &= " and SerialNumber = ?"
            Valores.Add(SerialNumber.Trim)
        End If
        SQL &= " order by CNPJ, DataFinalValidade desc"
        Certificado = CertificadoDaBase(ConnectionStringDB2, SQL, Valores)
        If Certificado Is Nothing Then
            Throw New Exception("Certificado Digital Válido Não Localizado no Servidor para a Caixa de Entrada " & Identificacao & " (CNPJ Base " & CNPJRaiz & ").")
        End If
    End Sub

    ''' <summary>
    ''' The company's public certificate, used to consult the SEFAZ on behalf of the clients:
    ''' the one valid today with the latest expiry, or the one of SerialNumber when given.
    ''' </summary>
    Public Shared Sub RecuperaCertificadoPublicoTelveza(ByRef Certificado As X509Certificate2, ByVal SerialNumber As String, ByVal ConnectionStringDB2 As String)
        Dim SQL As String = "select top 1 Certificado, Senha from RFDCertificadosPublicos with (nolock)" &
                            " where DataFinalValidade >= getdate() and DataInicioValidade <= getdate()"
        Dim Valores As New List(Of Object)
        If If(SerialNumber, "").Trim.Length <> 0 Then
            SQL &= " and SerialNumber = ?"
            Valores.Add(SerialNumber.Trim)
        End If
        SQL &= " order by DataFinalValidade desc"
        Certificado = CertificadoDaBase(ConnectionStringDB2, SQL, Valores)
        If Certificado Is Nothing Then Throw New Exception("Certificado Digital Público Válido Não Localizado no Servidor.")
    End Sub

    ' The certificate (column Certificado, PFX bytes, opened with Senha) of the first row, or Nothing.
    Private Shared Function CertificadoDaBase(ByVal ConnectionString As String, ByVal SQL As String, ByVal Valores As List(Of Object)) As X509Certificate2
        Using Conexao As New OleDbConnection(ConnectionString)
            Using Comando As New OleDbCommand(SQL, Conexao)
                For i As Integer = 0 To Valores.Count - 1
                    Comando.Parameters.AddWithValue("@p" & i, Valores(i))
                Next
                Conexao.Open()
                Using Leitor As OleDbDataReader = Comando.ExecuteReader()
                    If Not Leitor.Read() Then Return Nothing
                    Dim Bytes As Byte() = DirectCast(Leitor("Certificado"), Byte())
                    Dim Senha As String = Convert.ToString(Leitor("Senha"))
                    Return New X509Certificate2(Bytes, Senha, X509KeyStorageFlags.MachineKeySet Or X509KeyStorageFlags.PersistKeySet Or X509KeyStorageFlags.Exportable)
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Keeps the client's certificate (PFX bytes and password) in the central base for the CNPJ
    ''' root of the inbox. The certificate must open with the password. On success returns True
    ''' and the new record's id in UNIQUE_INDEX_CERTIF; otherwise False and the reason in it.
    ''' </summary>
    Public Shared Function SalvarCertificado(ByRef UNIQUE_INDEX_CERTIF As String, ByVal ConnectionStringDB2 As String, ByVal ConnectionStringDB As String,
                                             ByVal TipoCertificado As String, ByVal SerialNumber As String, ByVal DataInicioValidade As String,
                                             ByVal DataFinalValidade As String, ByVal Subject As String, ByVal Senha As String, ByVal Certificado As Byte(),
                                             ByVal IDCentralizador As String, ByVal CaixaEntrada As String, ByVal CaixaEntradaMatriz As String,
                                             ByVal CNPJ As String, ByVal WorkStation As String, ByVal UsuarioLogin As String) As Boolean
        Try
            If Certificado Is Nothing OrElse Certificado.Length = 0 Then Throw New ArgumentException("Arquivo do Certificado Vazio.")
            Dim Aberto As New X509Certificate2(Certificado, Senha, X509KeyStorageFlags.Exportable)
            If Not Aberto.HasPrivateKey Then Throw New ArgumentException("Certificado Não Possui a Chave Privada.")
            Dim Inicio As Date, Fim As Date
            If Not LeDataDoValor(DataInicioValidade, Inicio) Then Inicio = Aberto.NotBefore
            If Not LeDataDoValor(DataFinalValidade, Fim) Then Fim = Aberto.NotAfter

            Using Conexao As New OleDbConnection(ConnectionStringDB2)
                Using Comando As New OleDbCommand("insert into RFDCertificadosPublicosClientes" &
                                                  " (IDCentralizador, CaixaEntrada, CaixaEntradaMatriz, TipoCertificado, SerialNumber, DataInicioValidade, DataFinalValidade," &
                                                  " Subject, Emissor, Senha, Certificado, CNPJ, DataManutencao, WorkStation, Usuario)" &
                                                  " values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, getdate(), ?, ?);" &
                                                  " select convert(varchar(20), scope_identity())", Conexao)
                    Comando.Parameters.AddWithValue("@IDCentralizador", If(IDCentralizador, "").Trim)
                    Comando.Parameters.AddWithValue("@CaixaEntrada", Left(If(CaixaEntrada, "").Trim, 8))
                    Comando.Parameters.AddWithValue("@CaixaEntradaMatriz", If(CaixaEntradaMatriz, "").Trim)
                    Comando.Parameters.AddWithValue("@TipoCertificado", If(If(TipoCertificado, "").Trim = "", "A1", TipoCertificado.Trim))
                    Comando.Parameters.AddWithValue("@SerialNumber", If(If(SerialNumber, "").Trim = "", Aberto.SerialNumber, SerialNumber.Trim))
                    Comando.Parameters.AddWithValue("@DataInicioValidade", Inicio)
                    Comando.Parameters.AddWithValue("@DataFinalValidade", Fim)
                    Comando.Parameters.AddWithValue("@Subject", If(If(Subject, "").Trim = "", Aberto.Subject, Subject.Trim))
                    Comando.Parameters.AddWithValue("@Emissor", Aberto.Issuer)
                    Comando.Parameters.AddWithValue("@Senha", Senha)
                    Comando.Parameters.Add("@Certificado", OleDbType.VarBinary, Certificado.Length).Value = Certificado
                    Comando.Parameters.AddWithValue("@CNPJ", If(CNPJ, "").Trim)
                    Comando.Parameters.AddWithValue("@WorkStation", If(WorkStation, "").Trim)
                    Comando.Parameters.AddWithValue("@Usuario", If(UsuarioLogin, "").Trim)
                    Conexao.Open()
                    UNIQUE_INDEX_CERTIF = Convert.ToString(Comando.ExecuteScalar())
                End Using
            End Using
            Return True
        Catch ex As Exception
            UNIQUE_INDEX_CERTIF = ex.Message
            Return False
        End Try
    End Function

End Class
