''' <summary>
''' TalveZo.exe: a tela de configuração frmRFDMonitorConf, que lê e grava o RFD.INI da pasta do programa
''' (o mesmo que o frmLogin do TorreNo lê). Salvar termina o programa (End), e o RFD.INI fica na pasta do
''' executável: por isso abrir e salvar rodam num processo filho (o xunit.console com este teste), numa
''' pasta temporária com uma cópia dos binários dos testes.
''' </summary>
Public Class TalveZoConfiguracaoTests

    Private Const VariavelAcao As String = "TALVEZO_TESTE_ACAO"
    Private Const SenhaSuporte As String = "<SENHA_SUPORTE>"

#Region "Processo filho"

    ''' <summary>
    ''' Roda este teste no processo filho e devolve a saída. O runner e os binários dos testes são
    ''' copiados para a pasta, e o teste roda no domínio principal do runner (-noappdomain): a pasta
    ''' do programa (BaseDirectory) é então a pasta temporária, com a barra no fim, como a do TalveZo.exe.
    ''' </summary>
    Private Shared Function RodaNoProcessoFilho(ByVal NomeTeste As String, ByVal Pasta As String) As String
        Dim Runner As String = Environment.GetCommandLineArgs()(0)
        For Each Origem As String In {IO.Path.GetDirectoryName(Runner), AppDomain.CurrentDomain.BaseDirectory}
            For Each Arquivo As String In IO.Directory.GetFiles(Origem)
                Dim Extensao As String = IO.Path.GetExtension(Arquivo).ToLower
                If Extensao = ".dll" OrElse Extensao = ".exe" OrElse Extensao = ".config" Then
                    IO.File.Copy(Arquivo, IO.Path.Combine(Pasta, IO.Path.GetFileName(Arquivo)), True)
                End If
            Next
        Next
        Dim Inicio As New ProcessStartInfo("mono", """" & IO.Path.Combine(Pasta, IO.Path.GetFileName(Runner)) & """ """ & IO.Path.Combine(Pasta, "Tests.dll") &
                                           """ -noshadow -noappdomain -method """ & GetType(TalveZoConfiguracaoTests).FullName & "." & NomeTeste & """")
        Inicio.UseShellExecute = False
        Inicio.RedirectStandardOutput = True
        Inicio.RedirectStandardError = True
        Inicio.EnvironmentVariables(VariavelAcao) = NomeTeste
        Inicio.EnvironmentVariables("LANG") = "pt_BR.UTF-8"
        Inicio.EnvironmentVariables("XDG_DATA_HOME") = IO.Path.Combine(Pasta, "dados")
        Using Filho As Process = Process.Start(Inicio)
            Dim Erros = Filho.StandardError.ReadToEndAsync()
            Dim Saida As String = Filho.StandardOutput.ReadToEnd()
            If Not Filho.WaitForExit(180000) Then Filho.Kill()
            Return Saida & Erros.Result
        End Using
    End Function

    Private Shared ReadOnly Property NoProcessoFilho(ByVal NomeTeste As String) As Boolean
        Get
            Return Environment.GetEnvironmentVariable(VariavelAcao) = NomeTeste
        End Get
    End Property

    Private Shared Function PastaTemporaria() As String
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "talvezo_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        Return Pasta
    End Function

#End Region

#Region "Tela e mensagens"

    Private Shared Function Controle(Of T As Control)(ByVal Tela As Form, ByVal Nome As String) As T
        Return DirectCast(Tela.Controls.Find(Nome, True)(0), T)
    End Function

    Private Shared Function Botao(ByVal Tela As Form, ByVal Nome As String) As ToolStripItem
        Return Controle(Of ToolStrip)(Tela, "ToolStrip1").Items(Nome)
    End Function

    ''' <summary>
    ''' Responde cada caixa de mensagem (MsgBox) aberta por esta thread com Resposta, guardando o texto
    ''' dela em Mensagens. O texto é lido do campo interno da caixa de mensagem do Mono.
    ''' </summary>
    Private NotInheritable Class RespostasMensagens
        Implements IDisposable

        Public ReadOnly Mensagens As New List(Of String)
        Private ReadOnly Relogio As New Timer With {.Interval = 100}
        Private ReadOnly Resposta As Func(Of String, DialogResult)

        Public Sub New(ByVal Resposta As Func(Of String, DialogResult))
            Me.Resposta = Resposta
            AddHandler Relogio.Tick, AddressOf Responde
            Relogio.Start()
        End Sub

        Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Caixa.InvokeRequired OrElse Not Caixa.Modal OrElse Caixa.GetType.Name <> "MessageBoxForm" Then Continue For
                Dim Campo = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Dim Texto As String = If(Campo Is Nothing, "", CStr(Campo.GetValue(Caixa)))
                Mensagens.Add(Texto)
                Caixa.DialogResult = Resposta(Texto)
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ''' <summary>Abre a tela (o Load exige datas dd/MM/yyyy, como no Windows em português).</summary>
    Private Shared Function AbreTela() As TalveZo.frmRFDMonitorConf
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Dim Tela As New TalveZo.frmRFDMonitorConf
            Tela.Show()
            Application.DoEvents()
            Return Tela
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Function

    ''' <summary>Os campos que o Salvar exige, com a senha de suporte e o agendamento das 08:00 às 18:00.</summary>
    Private Shared Sub PreencheCamposObrigatorios(ByVal Tela As Form)
        Controle(Of TextBox)(Tela, "txtSenhaSuporte").Text = SenhaSuporte
        Controle(Of DateTimePicker)(Tela, "txtInicioTarefa").Value = Today.AddHours(8)
        Controle(Of DateTimePicker)(Tela, "txtFinalTarefa").Value = Today.AddHours(18)
        Controle(Of NumericUpDown)(Tela, "txtIntervaloTarefa").Value = 30
        Controle(Of TextBox)(Tela, "txtSenhaTarefa").Text = "tarefa"
        Controle(Of TextBox)(Tela, "txtConfSenhaTarefa").Text = "tarefa"
    End Sub

#End Region

#Region "Trabalhos: salvar e abrir"

    <Fact>
    Public Sub Salvar_SemRFDINIGravaAsSecoesEChavesQueOLoginDoTorreNoLe()
        If NoProcessoFilho(NameOf(Salvar_SemRFDINIGravaAsSecoesEChavesQueOLoginDoTorreNoLe)) Then
            ' Processo filho: preenche e salva; o Salvar termina o processo depois de gravar.
            Using Respostas As New RespostasMensagens(Function(Texto) DialogResult.Yes)
                Dim Tela = AbreTela()
                PreencheCamposObrigatorios(Tela)
                Controle(Of TextBox)(Tela, "txtCertificadoSerial").Text = "4F3A21"
                Controle(Of TextBox)(Tela, "txtCertificadoSubject").Text = "CN=EMPRESA TESTE:12345678000195"
                Controle(Of CheckBox)(Tela, "chkOpcaoCertificadoPublico").Checked = False
                Controle(Of ComboBox)(Tela, "cmbSistemaFiscal").SelectedItem = "PROSOFT"
                Try
                    Botao(Tela, "btnSalvar").PerformClick()
                Finally
                    Console.WriteLine("MENSAGENS: " & String.Join(" | ", Respostas.Mensagens))
                End Try
            End Using
            Return
        End If

        Dim Pasta As String = PastaTemporaria()
        Try
            Dim Saida As String = RodaNoProcessoFilho(NameOf(Salvar_SemRFDINIGravaAsSecoesEChavesQueOLoginDoTorreNoLe), Pasta)
            Dim Ini As String = IO.Path.Combine(Pasta, "RFD.INI")
            Assert.True(IO.File.Exists(Ini), "RFD.INI não gravado. Saída do processo filho:" & vbLf & Saida)
            Dim Le = Function(Secao As String, Chave As String) TORROREXFuncoes.TORROREXMonitorFuncoes.INIRead(Ini, Secao, Chave, "(faltando)")

            ' O que o frmLogin do TorreNo lê do RFD.INI.
            Assert.Equal("sql.servidor.example", Le("RFDMONITORSERVICES", "ServidorTelveza"))
            Assert.Equal(Pasta & IO.Path.DirectorySeparatorChar & "RFDNFE\XML", Le("RFDMONITORSERVICES", "PathNFeXML"))
            Assert.True(IO.Directory.Exists(Le("RFDMONITORSERVICES", "PathNFeXML")))
            Assert.Equal("4F3A21", Le("NFE", "CertificadoSerial"))
            Assert.Equal("N", Le("NFE", "OpcaoCertificadoPublico"))

            ' O restante da tela, como o RFDMonitor o lê.
            Assert.Equal("CN=EMPRESA TESTE:12345678000195", Le("NFE", "CertificadoSubject"))
            Assert.Equal("PROSOFT", Le("RFDMONITORSERVICES", "SistemaFiscal"))
            Assert.Equal(Pasta & IO.Path.DirectorySeparatorChar & "CAT52", Le("RFDMONITORSERVICES", "PathCaixaEntrada"))
            Assert.True(IO.Directory.Exists(Le("RFDMONITORSERVICES", "PathCaixaEntrada")))
            Assert.Equal("08:00", Le("RFDMONITORSERVICES", "InicioTarefa"))
            Assert.Equal("18:00", Le("RFDMONITORSERVICES", "FinalTarefa"))
            Assert.Equal("30", Le("RFDMONITORSERVICES", "IntervaloTarefa"))
            Assert.Equal("1", Le("RFDMONITORSERVICES", "DestinoEnvioModo"))
            Assert.Equal("N", Le("POP", "XML"))
            Assert.Equal("N", Le("DOWNLOADXML", "XML"))
            Assert.Equal("N", Le("DOWNLOADSATNFC", "SATNFC"))
            Assert.Equal("I", Le("CONTROLEINSTALL", "OrigemCliente"))
        Finally
            IO.Directory.Delete(Pasta, True)
        End Try
    End Sub

    <Fact>
    Public Sub Abrir_MostraAConfiguracaoDoRFDINIExistente()
        If NoProcessoFilho(NameOf(Abrir_MostraAConfiguracaoDoRFDINIExistente)) Then
            ' Processo filho: abre a tela e escreve os campos em CAMPOS.TXT.
            Using Respostas As New RespostasMensagens(Function(Texto) DialogResult.OK)
                Using Tela = AbreTela()
                    Dim Campos As New List(Of String) From {
                        Controle(Of TextBox)(Tela, "txtPathCaixaEntrada").Text,
                        Controle(Of ComboBox)(Tela, "cmbSistemaFiscal").Text,
                        Controle(Of ComboBox)(Tela, "cmbDestinoEnvioModo").Text,
                        Controle(Of TextBox)(Tela, "txtMoverPathDestino").Text,
                        Controle(Of TextBox)(Tela, "txtQtdeTentativaReenvio").Text,
                        CStr(Controle(Of TrackBar)(Tela, "TrackBarTentativas").Value),
                        Format(Controle(Of DateTimePicker)(Tela, "txtInicioTarefa").Value, "HH:mm"),
                        CStr(Controle(Of NumericUpDown)(Tela, "txtIntervaloTarefa").Value),
                        Controle(Of TextBox)(Tela, "txtCertificadoSerial").Text,
                        CStr(Controle(Of CheckBox)(Tela, "chkOpcaoCertificadoPublico").Checked),
                        CStr(Controle(Of CheckBox)(Tela, "chkDownloadXML").Checked),
                        CStr(Controle(Of RadioButton)(Tela, "optDownloadDestinoEmail").Checked),
                        Controle(Of TextBox)(Tela, "txtDownloadEmail").Text,
                        String.Join(" | ", Respostas.Mensagens)}
                    IO.File.WriteAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CAMPOS.TXT"), Campos)
                    Tela.Close()
                End Using
            End Using
            Return
        End If

        Dim Pasta As String = PastaTemporaria()
        Try
            IO.File.WriteAllLines(IO.Path.Combine(Pasta, "RFD.INI"), {
                "[RFDMONITORSERVICES]",
                "ServidorTelveza=sql.teste.example",
                "PathCaixaEntrada=/dados/entrada",
                "SistemaFiscal=PROSOFT",
                "DestinoEnvioModo=3",
                "MoverPathDestino=/dados/mover",
                "QtdeTentativaReenvio=05",
                "InicioTarefa=08:30",
                "IntervaloTarefa=15",
                "[NFE]",
                "CertificadoSerial=4F3A21",
                "OpcaoCertificadoPublico=N",
                "[DOWNLOADXML]",
                "XML=S",
                "DownloadDestino=EMAIL",
                "DownloadEmail=fiscal@empresa.example"})
            Dim Saida As String = RodaNoProcessoFilho(NameOf(Abrir_MostraAConfiguracaoDoRFDINIExistente), Pasta)
            Dim Arquivo As String = IO.Path.Combine(Pasta, "CAMPOS.TXT")
            Assert.True(IO.File.Exists(Arquivo), "A tela não abriu. Saída do processo filho:" & vbLf & Saida)
            Assert.Equal(New String() {"/dados/entrada", "PROSOFT", "3-Mover Para a Pasta ......", "/dados/mover", "05", "5", "08:30", "15",
                                       "4F3A21", "False", "True", "True", "fiscal@empresa.example", ""},
                         IO.File.ReadAllLines(Arquivo))
        Finally
            IO.Directory.Delete(Pasta, True)
        End Try
    End Sub

#End Region

#Region "Regras da tela"

    ''' <summary>Cada validação do Salvar avisa e para antes da confirmação (que aqui responderia Não).</summary>
    <Theory>
    <InlineData("senha de suporte errada", "Senha Invalida!")>
    <InlineData("horário final antes do inicial", "Horario Final para o Agendamento do Serviço Deve Ser Maior que o Horário Inicial")>
    <InlineData("intervalo zero", "Intervalo em Minutos para o Agendamento do Serviço Deve Ser Maior que Zero")>
    <InlineData("confirmação da senha diferente", "Senha Usuário para a Execução do Serviço Não Coincide com a Confirmação da Senha Digitada")>
    <InlineData("modo 3 sem pasta", "Pasta para onde será Movido os XMLs Não Informado ou Inválida!")>
    Public Sub Salvar_ValidacaoFalhaAvisaEParaAntesDeGravar(ByVal Caso As String, ByVal Mensagem As String)
        Using Respostas As New RespostasMensagens(Function(Texto) DialogResult.No)
            Using Tela = AbreTela()
                PreencheCamposObrigatorios(Tela)
                Select Case Caso
                    Case "senha de suporte errada" : Controle(Of TextBox)(Tela, "txtSenhaSuporte").Text = "outra"
                    Case "horário final antes do inicial" : Controle(Of DateTimePicker)(Tela, "txtFinalTarefa").Value = Today.AddHours(7)
                    Case "intervalo zero" : Controle(Of NumericUpDown)(Tela, "txtIntervaloTarefa").Value = 0
                    Case "confirmação da senha diferente" : Controle(Of TextBox)(Tela, "txtConfSenhaTarefa").Text = "outra"
                    Case "modo 3 sem pasta" : Controle(Of ComboBox)(Tela, "cmbDestinoEnvioModo").SelectedIndex = 2
                End Select
                Botao(Tela, "btnSalvar").PerformClick()
                Assert.Equal(New String() {Mensagem}, Respostas.Mensagens.ToArray())
                Tela.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DestinoEnvioModo_SoOModo3MostraAPastaDeDestino()
        Using Respostas As New RespostasMensagens(Function(Texto) DialogResult.OK)
            Using Tela = AbreTela()
                Dim Modo = Controle(Of ComboBox)(Tela, "cmbDestinoEnvioModo")
                Dim PastaDestino = Controle(Of TextBox)(Tela, "txtMoverPathDestino")
                Controle(Of TabControl)(Tela, "TabControl1").SelectedTab = DirectCast(PastaDestino.Parent, TabPage)
                Modo.SelectedIndex = 2
                Assert.True(PastaDestino.Visible)
                PastaDestino.Text = "/dados/mover"
                Modo.SelectedIndex = 1
                Assert.False(PastaDestino.Visible)
                Assert.Equal("", PastaDestino.Text)
                Tela.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub QtdeTentativaReenvio_FicaEntre0e10EMoveATrackBar()
        Using Respostas As New RespostasMensagens(Function(Texto) DialogResult.OK)
            Using Tela = AbreTela()
                Dim Qtde = Controle(Of TextBox)(Tela, "txtQtdeTentativaReenvio")
                Dim Barra = Controle(Of TrackBar)(Tela, "TrackBarTentativas")
                Qtde.Focus()
                Qtde.Text = "15"
                Barra.Focus()
                Application.DoEvents()
                Assert.Equal("10", Qtde.Text)
                Assert.Equal(10, Barra.Value)
                Qtde.Focus()
                Qtde.Text = "3"
                Barra.Focus()
                Application.DoEvents()
                Assert.Equal("03", Qtde.Text)
                Assert.Equal(3, Barra.Value)
                Tela.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DownloadXML_DesmarcarDesabilitaEApagaOsDadosDoDownload()
        Using Respostas As New RespostasMensagens(Function(Texto) DialogResult.OK)
            Using Tela = AbreTela()
                Dim Download = Controle(Of CheckBox)(Tela, "chkDownloadXML")
                Download.Checked = True
                Assert.True(Controle(Of GroupBox)(Tela, "grpDownloadXML").Enabled)
                Assert.True(Controle(Of RadioButton)(Tela, "optDownloadDestinoPath").Checked)
                Controle(Of TextBox)(Tela, "txtDownloadPath").Text = "/dados/xml"
                Controle(Of TextBox)(Tela, "txtDownloadUsuario").Text = "usuario"
                Download.Checked = False
                Assert.False(Controle(Of GroupBox)(Tela, "grpDownloadXML").Enabled)
                Assert.False(Controle(Of RadioButton)(Tela, "optDownloadDestinoPath").Checked)
                Assert.Equal("", Controle(Of TextBox)(Tela, "txtDownloadPath").Text)
                Assert.Equal("", Controle(Of TextBox)(Tela, "txtDownloadUsuario").Text)
                Tela.Close()
            End Using
        End Using
    End Sub

#End Region

End Class
