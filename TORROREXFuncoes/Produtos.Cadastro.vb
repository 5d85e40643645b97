''' <summary>
''' Checking and saving of the product held in the fields (the integration robots fill them
''' from the ERP), its log (Produtos_Log) and the removal of its taxes.
''' </summary>
Partial Public Class Produtos

    ''' <summary>The item types of the SPED register 0200 (TIPO_ITEM).</summary>
    Public Shared ReadOnly TiposItemValidos As String() = {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "99"}

    ''' <summary>
    ''' Checks the product held in the fields before SalvarRegistros. False, with the faults one
    ''' a line in Mensagem, when a rule fails; True with Mensagem "" when the product may be
    ''' saved. A failure of the NCM look-up itself comes back as True with its message, so the
    ''' caller neither saves nor counts the product as wrong. Each "S" flag switches on one
    ''' group of rules: the NCM (8 digits, standing in the matrix; services, type 09, have
    ''' none), the stock unit and conversion factor, the accounting account, the service code of
    ''' services, the EAN check digit of the bar code, the referential (it begins with the
    ''' NCM), the item type. Code and description are always required. Outside background mode
    ''' the faults are also shown. Tela, Controle, GridFederal and GridSefaz are the screen's
    ''' parts, which the robots do not have (Nothing); the rules do not read them.
    ''' </summary>
    Public Function Consistencia(ByVal Salvando As Boolean, ByRef Mensagem As String, ByVal Tela As Object,
                                 ByVal ValidarNCM As String, ByVal ValidarUnidade As String, ByVal ValidarContaContabil As String,
                                 ByVal ValidarCodigoServico As String, ByVal ValidarEAN As String, ByVal Controle As Object,
                                 ByVal GridFederal As Object, ByVal GridSefaz As Object, ByVal ValidarReferencial As String,
                                 ByVal CaixaEntrada As String, ByVal ValidarTipoItem As String) As Boolean
        Mensagem = ""
        Dim Erros As List(Of String) = RegrasCadastro(ValidarNCM, ValidarUnidade, ValidarContaContabil, ValidarCodigoServico,
                                                      ValidarEAN, ValidarReferencial, ValidarTipoItem)
        Dim Resultado As Boolean = True
        Try
            If Erros.Count = 0 AndAlso ValidarNCM = "S" AndAlso TipoItem.Trim <> "09" Then
                If Not ValidaNCM(Capitulo, ItemNCM, "") Then Erros.Add("NCM " & Capitulo.Trim & ItemNCM.Trim & " Não Cadastrado na Matriz de NCM.")
            End If
            Mensagem = String.Join(vbCrLf, Erros)
            Resultado = (Erros.Count = 0)
        Catch ex As Exception
            Mensagem = "Erro na Consistência do Produto " & Produto.Trim & ": " & ex.Message
            Resultado = True
        End Try
        If Mensagem.Length <> 0 AndAlso Not modoBackground Then MsgBox(Mensagem, MsgBoxStyle.Information, "MENSAGEM")
        Return Resultado
    End Function

    ''' <summary>The rules of Consistencia that need no base: one message per fault.</summary>
    Friend Function RegrasCadastro(ByVal ValidarNCM As String, ByVal ValidarUnidade As String, ByVal ValidarContaContabil As String,
                                   ByVal ValidarCodigoServico As String, ByVal ValidarEAN As String, ByVal ValidarReferencial As String,
                                   ByVal ValidarTipoItem As String) As List(Of String)
        Dim Erros As New List(Of String)
        Dim Codigo As String = If(Produto, "").Trim
        Dim Tipo As String = If(TipoItem, "").Trim
        Dim CodigoNCM As String = If(Capitulo, "").Trim & If(ItemNCM, "").Trim

        If Codigo.Length = 0 Then
            Erros.Add("Código do Produto Não Informado.")
        ElseIf Codigo.Length > 60 Then
            ' COD_ITEM of the SPED holds at most 60 characters.
            Erros.Add("Código do Produto com mais de 60 caracteres.")
        End If
        If If(Descricao, "").Trim.Length = 0 Then Erros.Add("Descrição Não Informada.")

        If ValidarTipoItem = "S" AndAlso Array.IndexOf(TiposItemValidos, Tipo) < 0 Then
            Erros.Add("Tipo do Item Inválido: '" & Tipo & "'.")
        End If

        If ValidarUnidade = "S" Then
            If If(UnidadeEstoque, "").Trim.Length = 0 Then
                Erros.Add("Unidade de Estoque Não Informada.")
            ElseIf UnidadeEstoque.Trim.Length > 6 Then
                Erros.Add("Unidade de Estoque com mais de 6 caracteres.")
            End If
            Dim Fator As Double
            If If(FatorConvComercial, "").Trim.Length <> 0 AndAlso
               Not (Double.TryParse(FatorConvComercial.Trim.Replace(",", "."), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Fator) AndAlso Fator > 0) Then
                Erros.Add("Fator de Conversão Comercial Inválido: '" & FatorConvComercial.Trim & "'.")
            End If
        End If

        Dim Origem As String = If(OrigemMercadoria, "").Trim
        If Origem.Length <> 0 AndAlso (Origem.Length > 1 OrElse "012345678".IndexOf(Origem) < 0) Then
            Erros.Add("Origem da Mercadoria Inválida: '" & Origem & "'.")
        End If

        If ValidarNCM = "S" AndAlso Tipo <> "09" AndAlso Not FormatoNCMValido(Capitulo, ItemNCM) Then
            Erros.Add("NCM Inválido: '" & CodigoNCM & "'. Deve ter '8' digitos.")
        End If

        If ValidarContaContabil = "S" AndAlso If(ContaContabil, "").Trim.Length = 0 Then
            Erros.Add("Conta Contábil Não Informada.")
        End If

        If ValidarCodigoServico = "S" AndAlso Tipo = "09" AndAlso TORROREXMonitorFuncoes.MyVal(CodigoServico) = 0 Then
            Erros.Add("Código de Serviço Não Informado para o Tipo do Item 09.")
        End If

        If ValidarEAN = "S" AndAlso If(CB, "").Trim.Length <> 0 AndAlso Not EANValido(CB) Then
            Erros.Add("Código de Barras (EAN) Inválido: '" & CB.Trim & "'.")
        End If

        If ValidarReferencial = "S" Then
            Dim Referencial As String = If(ProdutoReferencialSPED, "").Trim
            If Referencial.Length = 0 Then
                Erros.Add("Produto Referencial SPED Não Informado.")
            ElseIf Not Referencial.StartsWith(CodigoNCM) Then
                Erros.Add("Produto Referencial SPED " & Referencial & " Não Pertence ao NCM " & CodigoNCM & ".")
            End If
        End If
        Return Erros
    End Function

    ''' <summary>True for an EAN/GTIN of 8, 12, 13 or 14 digits whose last digit is its check digit.</summary>
    Public Shared Function EANValido(ByVal Codigo As String) As Boolean
        Dim Valor As String = If(Codigo, "").Trim
        If Not (Valor.Length = 8 OrElse Valor.Length = 12 OrElse Valor.Length = 13 OrElse Valor.Length = 14) Then Return False
        If Not Valor.All(Function(c) Char.IsDigit(c)) Then Return False
        Return TORROREXMonitorFuncoes.CalculaDigitoEAN(Valor) = Valor.Substring(Valor.Length - 1)
    End Function

    ''' <summary>
    ''' Saves the product held in the fields in Produtos of the SPED base: Acao "I" inserts it,
    ''' "A" updates it (shared register, CNPJ 99999999999999, unless CnpjCpfMandatorio is given).
    ''' AtualizarDataCadastramento "S" stamps DataCadastramento, which the synchronisation of the
    ''' stores reads; SalvarImpostosFederal "S" also writes the federal taxes of the fields for
    ''' VigenciaInicio..VigenciaFinal; AtualizarProdutosCB "S" links the bar code; SincronizarImpostos
    ''' "S" then brings the matrix taxes of its referential; GravarLog "S" writes Produtos_Log
    ''' (with Motivo, or the origin and base). With PerguntarConfirmacao, outside background mode,
    ''' the user confirms first. An error is thrown to the caller when RetornarErro, otherwise
    ''' shown, and the result is False. Telas, GridFederal and GridSefaz are screen parts the
    ''' robots do not have; UF is not read by the save.
    ''' </summary>
    Public Function SalvarRegistros(ByVal CnpjCpfMandatorio As String, ByVal Acao As String, ByVal Tela As Object, ByVal GridFederal As Object,
                                    ByVal GridSefaz As Object, ByVal SalvarImpostosFederal As String, ByVal GravarLog As String,
                                    ByVal AtualizarProdutosCB As String, ByVal SincronizarImpostos As String, ByVal AtualizarDataCadastramento As String,
                                    ByVal PerguntarConfirmacao As Boolean, ByVal NomeDatabaseSPED As String, ByVal UF As String,
                                    ByVal Motivo As String, ByVal RetornarErro As Boolean) As Boolean
        Dim Mandatorio As String = If(If(CnpjCpfMandatorio, "").Trim.Length = 0, CnpjCpfMandatorioPadrao, CnpjCpfMandatorio.Trim)
        Dim Operacao As String = If(Acao, "").Trim.ToUpper
        If Operacao <> "I" AndAlso Operacao <> "A" Then Throw New ArgumentException("Ação de Gravação Inválida: '" & Acao & "'. Use 'I' ou 'A'.")
        If PerguntarConfirmacao AndAlso Not modoBackground Then
            If MsgBox("Confirma a Gravação do Produto " & Produto.Trim & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Return False
        End If

        Try
            Dim Campos As List(Of KeyValuePair(Of String, Object)) = CamposCadastro()
            Dim Usuario As String = If(MySettingsUsuarioLogin, "").Trim
            If Operacao = "I" Then
                Dim Nomes As String = "cnpjcpfMandatorio, Produto, " & String.Join(", ", Campos.Select(Function(c) c.Key)) & ", UsuarioAlteracao, DataCriacao, UsuarioCriacao" &
                    If(AtualizarDataCadastramento = "S", ", DataCadastramento", "")
                Dim Marcas As String = "?, ?, " & String.Join(", ", Campos.Select(Function(c) "?")) & ", ?, GETDATE(), ?" & If(AtualizarDataCadastramento = "S", ", GETDATE()", "")
                Dim Valores As New List(Of Object) From {Mandatorio, Produto.Trim}
                Valores.AddRange(Campos.Select(Function(c) c.Value))
                Valores.Add(Usuario) : Valores.Add(Usuario)
                AcessoBanco.Executar(ConnectionStringSPED, "INSERT Produtos (" & Nomes & ") VALUES (" & Marcas & ")", Valores.ToArray)
            Else
                Dim Atribuicoes As String = String.Join(", ", Campos.Select(Function(c) c.Key & " = ?")) & ", UsuarioAlteracao = ?" &
                    If(AtualizarDataCadastramento = "S", ", DataCadastramento = GETDATE()", "")
                Dim Valores As New List(Of Object)(Campos.Select(Function(c) c.Value))
                Valores.Add(Usuario) : Valores.Add(Mandatorio) : Valores.Add(Produto.Trim)
                AcessoBanco.Executar(ConnectionStringSPED, "UPDATE Produtos SET " & Atribuicoes & " WHERE cnpjcpfMandatorio = ? AND Produto = ?", Valores.ToArray)
            End If

            If SalvarImpostosFederal = "S" AndAlso If(VigenciaInicio, "").Trim.Length <> 0 Then SalvarImpostosFederais(Mandatorio)

            If AtualizarProdutosCB = "S" AndAlso If(CB, "").Trim.Length <> 0 Then
                AcessoBanco.Executar(ConnectionStringSPED,
                    "IF NOT EXISTS (SELECT 1 FROM ProdutosCB WITH (NOLOCK) WHERE cnpjcpfMandatorio = ? AND Produto = ? AND CB = ?)" &
                    " INSERT ProdutosCB (cnpjcpfMandatorio, Produto, CB, FatorConvComercial) VALUES (?, ?, ?, ?)",
                    Mandatorio, Produto.Trim, CB.Trim, Mandatorio, Produto.Trim, CB.Trim, NumeroOuNulo(FatorConvComercial))
            End If

            If SincronizarImpostos = "S" Then SincronizaImpostos3(True, True, Usuario, GravarLog = "S", "", Produto.Trim, Nothing)

            If GravarLog = "S" Then
                Dim Texto As String = If(If(Motivo, "").Trim.Length <> 0, Motivo.Trim,
                    "Produto " & If(Operacao = "I", "Incluído", "Alterado") & If(If(OrigemProcesso, "").Trim.Length <> 0, " - Origem " & OrigemProcesso.Trim, "") &
                    If(If(NomeDatabaseSPED, "").Trim.Length <> 0, " - Base " & NomeDatabaseSPED.Trim, ""))
                AcessoBanco.Executar(ConnectionStringSPED, SQLLogProduto(False), Produto.Trim, Descricao.Trim, Usuario, Operacao, Texto)
            End If
            Return True
        Catch ex As Exception
            If RetornarErro Then Throw
            MsgBox("Erro ao Salvar o Produto " & Produto.Trim & ": " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>The columns of Produtos that SalvarRegistros writes, with the values of the fields (numbers and dates as numbers, "" as NULL).</summary>
    Friend Function CamposCadastro() As List(Of KeyValuePair(Of String, Object))
        Dim Campos As New List(Of KeyValuePair(Of String, Object))
        Dim Texto = Sub(Nome As String, Valor As String) Campos.Add(New KeyValuePair(Of String, Object)(Nome, TextoOuNulo(Valor)))
        Dim Numero = Sub(Nome As String, Valor As String) Campos.Add(New KeyValuePair(Of String, Object)(Nome, NumeroOuNulo(Valor)))
        Texto("CB", CB) : Texto("Apelido", Apelido) : Numero("QtdeUnitICMSValorPauta", QtdeUnitICMSValorPauta)
        Texto("ProdutoRegistroSped", ProdutoRegistroSped) : Texto("Descricao", Descricao) : Texto("DescricaoFiscal", DescricaoFiscal)
        Texto("IgnorarDivergICMS", IgnorarDivergICMS) : Texto("UnidadeEstoque", UnidadeEstoque) : Texto("UnidadeComercial", UnidadeComercial)
        Numero("FatorConvComercial", FatorConvComercial) : Texto("TipoItem", TipoItem) : Texto("GeneroItem", GeneroItem)
        Numero("CodigoServico", CodigoServico) : Texto("CodigoServicoPrestados", CodigoServicoPrestados) : Texto("OrigemMercadoria", OrigemMercadoria)
        Texto("ContaContabil", ContaContabil) : Texto("ContaContabilEntradas", ContaContabilEntradas) : Texto("EX_IPI", EX_IPI)
        Texto("Capitulo", Capitulo) : Texto("Item", ItemNCM) : Texto("IndicadorPropriedade", IndicadorPropriedade)
        Texto("CnpjCpfPropriedade", CnpjCpfPropriedade) : Texto("ProdutoReferencialSPED", ProdutoReferencialSPED) : Texto("FlagCombustivel", FlagCombustivel)
        Texto("cProdANP", cProdANP) : Texto("FormulacaoDireta", FormulacaoDireta) : Texto("ArmazemSped", ArmazemSped)
        Texto("Desativado", Desativado) : Texto("NaoSincBuffer", NaoSincBuffer) : Texto("BloqueadoImpSped", BloqueadoImpSPED)
        Texto("FlagGenerico", FlagGenerico) : Texto("FlagControlaEstoque", FlagControlaEstoque)
        Numero("Departamento", Departamento) : Numero("Setor", Setor) : Numero("Grupo", Grupo) : Numero("SubGrupo", SubGrupo) : Numero("Familia", Familia)
        Texto("ProdutoEssencial", ProdutoEssencial)
        Return Campos
    End Function

    Private Shared Function TextoOuNulo(ByVal Valor As String) As Object
        Dim Texto As String = If(Valor, "").Trim
        If Texto.Length = 0 Then Return DBNull.Value
        Return Texto
    End Function

    ''' <summary>"" as NULL; otherwise the number the text holds, with comma or point as the decimal separator.</summary>
    Friend Shared Function NumeroOuNulo(ByVal Valor As String) As Object
        Dim Texto As String = If(Valor, "").Trim
        If Texto.Length = 0 Then Return DBNull.Value
        Return CDec(TORROREXMonitorFuncoes.MyVal(Texto))
    End Function

    ''' <summary>Writes the federal taxes held in the fields as the product's row of ProdutosFederal for its validity.</summary>
    Private Sub SalvarImpostosFederais(ByVal Mandatorio As String)
        Dim Campos As New List(Of KeyValuePair(Of String, Object))
        Dim Texto = Sub(Nome As String, Valor As String) Campos.Add(New KeyValuePair(Of String, Object)(Nome, TextoOuNulo(Valor)))
        Dim Numero = Sub(Nome As String, Valor As String) Campos.Add(New KeyValuePair(Of String, Object)(Nome, NumeroOuNulo(Valor)))
        Texto("CSTIpi", CSTIpi) : Numero("IPI", IPI) : Texto("cEnq", cEnq) : Numero("ValorIPIPauta", ValorIPIPauta)
        Texto("IndicadorApuracaoIPI", IndicadorApuracaoIPI) : Texto("LeiIPI", LeiIPI)
        Texto("CSTPis", CSTPis) : Texto("CSTPisSaida", CSTPisSaida) : Numero("LRealPISAliq", LRealPISAliq) : Numero("LRealPISAliqSaida", LRealPISAliqSaida)
        Numero("LRealPISValor", LRealPISValor) : Texto("LRealPISMonofasico", LRealPISMonofasico) : Numero("LPresPISAliq", LPresPISAliq)
        Numero("LPresPISValor", LPresPISValor) : Texto("LPresPISMonofasico", LPresPISMonofasico) : Texto("LeiPIS", LeiPIS)
        Texto("NatRecPIS", NatRecPIS) : Texto("NatRecPIS0", NatRecPIS0)
        Texto("CSTCofins", CSTCofins) : Texto("CSTCofinsSaida", CSTCofinsSaida) : Numero("LRealCOFINSAliq", LRealCOFINSAliq)
        Numero("LRealCOFINSAliqSaida", LRealCOFINSAliqSaida) : Numero("LRealCOFINSValor", LRealCOFINSValor) : Texto("LRealCOFINSMonofasico", LRealCOFINSMonofasico)
        Numero("LPresCOFINSAliq", LPresCOFINSAliq) : Numero("LPresCOFINSValor", LPresCOFINSValor) : Texto("LPresCOFINSMonofasico", LPresCOFINSMonofasico)
        Texto("LeiCOFINS", LeiCOFINS) : Texto("NatRecCOFINS", NatRecCOFINS) : Texto("NatRecCOFINS0", NatRecCOFINS0) : Texto("UnidPISCofins", UnidPISCofins)
        Texto("ICMSPauta", ICMSPauta) : Numero("ValorICMSPauta", ValorICMSPauta) : Texto("LeiICMSPauta", LeiICMSPauta)
        Texto("CSTPisLP", CSTPisLP) : Texto("CSTPisSaidaLP", CSTPisSaidaLP) : Texto("CSTCofinsLP", CSTCofinsLP) : Texto("CSTCofinsSaidaLP", CSTCofinsSaidaLP)

        Dim Inicio As Date = CDate(VigenciaInicio.Trim)
        Dim Fim As Date = If(If(VigenciaFinal, "").Trim.Length = 0, New Date(2078, 12, 31), CDate(VigenciaFinal.Trim))
        AcessoBanco.Executar(ConnectionStringSPED,
            "DELETE ProdutosFederal WHERE cnpjcpfMandatorio = ? AND Produto = ? AND VigenciaInicio = ?", Mandatorio, Produto.Trim, Inicio)
        Dim Valores As New List(Of Object) From {Mandatorio, Produto.Trim, Inicio, Fim}
        Valores.AddRange(Campos.Select(Function(c) c.Value))
        AcessoBanco.Executar(ConnectionStringSPED,
            "INSERT ProdutosFederal (cnpjcpfMandatorio, Produto, VigenciaInicio, VigenciaFinal, " & String.Join(", ", Campos.Select(Function(c) c.Key)) &
            ") VALUES (?, ?, ?, ?, " & String.Join(", ", Campos.Select(Function(c) "?")) & ")", Valores.ToArray)
    End Sub

    ''' <summary>The insert of one line of Produtos_Log: Produto, Descricao, Usuario, AcaoExecutada, Texto; with AlteracaoTela also the screen's user.</summary>
    Friend Shared Function SQLLogProduto(ByVal AlteracaoTela As Boolean) As String
        Return "INSERT Produtos_Log (Produto, Descricao, DataHora, Usuario, AcaoExecutada, Sinc, Texto, DataAlteracaoTela, UsuarioAlteracaoTela)" &
               " VALUES (?, ?, GETDATE(), ?, ?, 'N', ?, " & If(AlteracaoTela, "GETDATE(), ?", "NULL, NULL") & ")"
    End Function

    ''' <summary>
    ''' Writes one line of Produtos_Log through the caller's command (its connection open, its
    ''' transaction if any): who changed the product, the action (I, A, E) and why. AlteracaoTela
    ''' marks a change made on the product screen, which the log keeps with date and user.
    ''' </summary>
    Public Sub GravarLOGProduto(ByVal Comando As System.Data.OleDb.OleDbCommand, ByVal CodigoProduto As String, ByVal DescricaoProduto As String,
                                ByVal Usuario As String, ByVal Texto As String, ByVal AcaoExecutada As String, ByVal AlteracaoTela As Boolean)
        Comando.Parameters.Clear()
        Comando.CommandText = SQLLogProduto(AlteracaoTela)
        For Each Valor As String In New String() {CodigoProduto, DescricaoProduto, Usuario, AcaoExecutada, Texto}
            Comando.Parameters.AddWithValue("?", If(Valor, "").Trim)
        Next
        If AlteracaoTela Then Comando.Parameters.AddWithValue("?", If(Usuario, "").Trim)
        Try
            Comando.ExecuteNonQuery()
        Finally
            Comando.Parameters.Clear()
        End Try
    End Sub

    ''' <summary>Removes the federal and state taxes of the product (ProdutosFederal and ProdutosSefaz) from the SPED base.</summary>
    Public Sub ExcluirImposto_DORMENIA_VIEWS(ByVal CodigoProduto As String)
        Dim Codigo As String = If(CodigoProduto, "").Trim
        AcessoBanco.Executar(ConnectionStringSPED,
            "DELETE ProdutosFederal WHERE cnpjcpfMandatorio = ? AND Produto = ?; DELETE ProdutosSefaz WHERE cnpjcpfMandatorio = ? AND Produto = ?",
            CnpjCpfMandatorioPadrao, Codigo, CnpjCpfMandatorioPadrao, Codigo)
    End Sub

End Class
