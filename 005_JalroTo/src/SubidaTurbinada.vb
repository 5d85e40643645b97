''' <summary>
''' The run that JalroTo makes when it is started with a command line ("MODO;p1;p2;p3[;pasta]"):
''' the upload of the XML files (NF-e, CT-e, NFC-e, SAT) of one folder to the centralizers, through
''' the same processing as the XML step of the normal pass (BACALHAU_ProcessarXML), with the
''' settings read from RFD.INI. TURBINADO and RETROATIVO take the installation's XML inbox
''' (PathCaixaEntradaXML); PEINERAR takes the folder of the fifth field. The three middle fields
''' are written to the log with the mode.
''' </summary>
Public Class SubidaTurbinada

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public ReadOnly Modo As String
    Public ReadOnly Parametro1 As String
    Public ReadOnly Parametro2 As String
    Public ReadOnly Parametro3 As String
    Public ReadOnly Diretorio As String

    Public Sub New(ByVal Modo As String, ByVal Parametro1 As String, ByVal Parametro2 As String, ByVal Parametro3 As String, ByVal Diretorio As String)
        Me.Modo = If(Modo, "").Trim.ToUpper
        Me.Parametro1 = If(Parametro1, "").Trim
        Me.Parametro2 = If(Parametro2, "").Trim
        Me.Parametro3 = If(Parametro3, "").Trim
        Me.Diretorio = If(Diretorio, "").Trim
    End Sub

    ''' <summary>The folder the mode uploads from: PEINERAR's own folder, otherwise the XML inbox of the INI.</summary>
    Public Function PastaDaSubida() As String
        If Modo = "PEINERAR" Then Return Diretorio
        Return PathCaixaEntradaXML.Trim
    End Function

    Public Sub Executar()

        Dim tLogOperacao As String = "LogOperacao_" & Format(Now, "yyyyMMdd") & ".txt"
        Dim Pasta As String = PastaDaSubida()

        Funcoes.GravaLogOperacao("", "", "SubidaTurbinada - Modo: " & Modo & " - Parametros: " & Parametro1 & ";" & Parametro2 & ";" & Parametro3 & " - Pasta: " & Pasta, tLogOperacao)

        If Pasta.Length = 0 OrElse Not IO.Directory.Exists(Pasta) Then
            Funcoes.GravaLogOperacao("", "", "SubidaTurbinada - Pasta Não Localizada: " & Pasta & ". Processamento Interrompido.", tLogOperacao)
            Exit Sub
        End If

        Dim SomenteBase As String = If(DestinoEnvioModo = "2", "S", "N")
        Dim NroArquivos As Integer = 0
        Dim processar As New RaldaTor.BACALHAU_ProcessarXML
        processar.ProcessaXMLNFe(Pasta, "", False, IDServidorAPP, _
                                 tLogOperacao, QtdeLimiteArquivosXMLSubir, RodandoLocalmenteTelveza, PathErros, _
                                 SubPastaErros, PathBackupEnviados, SubPastaBackupEnviados, EmailGerenciamentoDestinatario, TORROREXFuncoes.Diversos.VersaoExecutavel(), ServidorTelveza, _
                                 Microcomputador, ConnectionStringDBCentralizador, ConnectionStringMYGASGER, "", IDCentralizador, TSPED, EmailDoCentralizador, _
                                 NomeCentralizador, ServidorLocalCentralizador, PortaIP, NotificacaoEmail, EmailDoCliente, NomeDoCliente, _
                                 TipoArmazenagemECF, UF, DataInicioEnvioXML, DataInicioEnvioECF, DataInicioEnvioNFCSAT, SistemaFiscalUsado, _
                                 UsuarioSefaz, SenhaSefaz, CategoriaUsuarioSefaz, SubirSefaz, ChaveApocrifa, AssinanteTrial, _
                                 False, NroArquivos, SomenteBase, GuardarXmlRepositorioSomente, False)

        Funcoes.GravaLogOperacao("", "", "SubidaTurbinada - Concluída - Modo: " & Modo, tLogOperacao)

    End Sub

End Class
