''' <summary>
''' The typed DataSet of the 003 reports (ZALSALIX_Relatorios): one table per report, filled by the
''' screens and handed to the Crystal report classes with SetDataSource. Every column is text.
''' </summary>
<Serializable()>
Partial Public Class ZALSALIX_Relatorios
    Inherits DataSet

    ''' <summary>The report table CadastroEmitente.</summary>
    Partial Public Class ZALSALIX_CadastroEmitenteDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("CadastroEmitente")
            Columns.Add("Bairro", GetType(String))
            Columns.Add("BairroDestinatario", GetType(String))
            Columns.Add("CEP", GetType(String))
            Columns.Add("CepDestinatario", GetType(String))
            Columns.Add("ChaveAcesso", GetType(String))
            Columns.Add("CNPJ", GetType(String))
            Columns.Add("CNPJDestinatario", GetType(String))
            Columns.Add("Complemento", GetType(String))
            Columns.Add("ComplementoDestinatario", GetType(String))
            Columns.Add("consultacademitxml", GetType(String))
            Columns.Add("DataEmissao", GetType(String))
            Columns.Add("DataHoraConsulta", GetType(String))
            Columns.Add("Endereco", GetType(String))
            Columns.Add("IndCredSitNfe", GetType(String))
            Columns.Add("LogradouroDestinatario", GetType(String))
            Columns.Add("Municipio", GetType(String))
            Columns.Add("MunicipioDestinario", GetType(String))
            Columns.Add("NumDestinatario", GetType(String))
            Columns.Add("NumEndereco", GetType(String))
            Columns.Add("Numero", GetType(String))
            Columns.Add("Participante", GetType(String))
            Columns.Add("RazaoSocialDestinatario", GetType(String))
            Columns.Add("SER", GetType(String))
            Columns.Add("SitCadastralEmit", GetType(String))
            Columns.Add("UF", GetType(String))
            Columns.Add("UFDestinatario", GetType(String))
            Columns.Add("ValorTotal", GetType(String))
        End Sub

        Public Function NewZALSALIX_CadastroEmitenteRow() As ZALSALIX_CadastroEmitenteRow
            Return CType(NewRow(), ZALSALIX_CadastroEmitenteRow)
        End Function

        Public Sub AddZALSALIX_CadastroEmitenteRow(ByVal row As ZALSALIX_CadastroEmitenteRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_CadastroEmitenteRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_CadastroEmitenteRow)
        End Function
    End Class

    ''' <summary>A row of CadastroEmitente; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_CadastroEmitenteRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Bairro() As String
            Get
                Return If(IsNull("Bairro"), Nothing, CStr(Me("Bairro")))
            End Get
            Set(ByVal value As String)
                Me("Bairro") = value
            End Set
        End Property

        Public Property BairroDestinatario() As String
            Get
                Return If(IsNull("BairroDestinatario"), Nothing, CStr(Me("BairroDestinatario")))
            End Get
            Set(ByVal value As String)
                Me("BairroDestinatario") = value
            End Set
        End Property

        Public Property CEP() As String
            Get
                Return If(IsNull("CEP"), Nothing, CStr(Me("CEP")))
            End Get
            Set(ByVal value As String)
                Me("CEP") = value
            End Set
        End Property

        Public Property CepDestinatario() As String
            Get
                Return If(IsNull("CepDestinatario"), Nothing, CStr(Me("CepDestinatario")))
            End Get
            Set(ByVal value As String)
                Me("CepDestinatario") = value
            End Set
        End Property

        Public Property ChaveAcesso() As String
            Get
                Return If(IsNull("ChaveAcesso"), Nothing, CStr(Me("ChaveAcesso")))
            End Get
            Set(ByVal value As String)
                Me("ChaveAcesso") = value
            End Set
        End Property

        Public Property CNPJ() As String
            Get
                Return If(IsNull("CNPJ"), Nothing, CStr(Me("CNPJ")))
            End Get
            Set(ByVal value As String)
                Me("CNPJ") = value
            End Set
        End Property

        Public Property CNPJDestinatario() As String
            Get
                Return If(IsNull("CNPJDestinatario"), Nothing, CStr(Me("CNPJDestinatario")))
            End Get
            Set(ByVal value As String)
                Me("CNPJDestinatario") = value
            End Set
        End Property

        Public Property Complemento() As String
            Get
                Return If(IsNull("Complemento"), Nothing, CStr(Me("Complemento")))
            End Get
            Set(ByVal value As String)
                Me("Complemento") = value
            End Set
        End Property

        Public Property ComplementoDestinatario() As String
            Get
                Return If(IsNull("ComplementoDestinatario"), Nothing, CStr(Me("ComplementoDestinatario")))
            End Get
            Set(ByVal value As String)
                Me("ComplementoDestinatario") = value
            End Set
        End Property

        Public Property consultacademitxml() As String
            Get
                Return If(IsNull("consultacademitxml"), Nothing, CStr(Me("consultacademitxml")))
            End Get
            Set(ByVal value As String)
                Me("consultacademitxml") = value
            End Set
        End Property

        Public Property DataEmissao() As String
            Get
                Return If(IsNull("DataEmissao"), Nothing, CStr(Me("DataEmissao")))
            End Get
            Set(ByVal value As String)
                Me("DataEmissao") = value
            End Set
        End Property

        Public Property DataHoraConsulta() As String
            Get
                Return If(IsNull("DataHoraConsulta"), Nothing, CStr(Me("DataHoraConsulta")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraConsulta") = value
            End Set
        End Property

        Public Property Endereco() As String
            Get
                Return If(IsNull("Endereco"), Nothing, CStr(Me("Endereco")))
            End Get
            Set(ByVal value As String)
                Me("Endereco") = value
            End Set
        End Property

        Public Property IndCredSitNfe() As String
            Get
                Return If(IsNull("IndCredSitNfe"), Nothing, CStr(Me("IndCredSitNfe")))
            End Get
            Set(ByVal value As String)
                Me("IndCredSitNfe") = value
            End Set
        End Property

        Public Property LogradouroDestinatario() As String
            Get
                Return If(IsNull("LogradouroDestinatario"), Nothing, CStr(Me("LogradouroDestinatario")))
            End Get
            Set(ByVal value As String)
                Me("LogradouroDestinatario") = value
            End Set
        End Property

        Public Property Municipio() As String
            Get
                Return If(IsNull("Municipio"), Nothing, CStr(Me("Municipio")))
            End Get
            Set(ByVal value As String)
                Me("Municipio") = value
            End Set
        End Property

        Public Property MunicipioDestinario() As String
            Get
                Return If(IsNull("MunicipioDestinario"), Nothing, CStr(Me("MunicipioDestinario")))
            End Get
            Set(ByVal value As String)
                Me("MunicipioDestinario") = value
            End Set
        End Property

        Public Property NumDestinatario() As String
            Get
                Return If(IsNull("NumDestinatario"), Nothing, CStr(Me("NumDestinatario")))
            End Get
            Set(ByVal value As String)
                Me("NumDestinatario") = value
            End Set
        End Property

        Public Property NumEndereco() As String
            Get
                Return If(IsNull("NumEndereco"), Nothing, CStr(Me("NumEndereco")))
            End Get
            Set(ByVal value As String)
                Me("NumEndereco") = value
            End Set
        End Property

        Public Property Numero() As String
            Get
                Return If(IsNull("Numero"), Nothing, CStr(Me("Numero")))
            End Get
            Set(ByVal value As String)
                Me("Numero") = value
            End Set
        End Property

        Public Property Participante() As String
            Get
                Return If(IsNull("Participante"), Nothing, CStr(Me("Participante")))
            End Get
            Set(ByVal value As String)
                Me("Participante") = value
            End Set
        End Property

        Public Property RazaoSocialDestinatario() As String
            Get
                Return If(IsNull("RazaoSocialDestinatario"), Nothing, CStr(Me("RazaoSocialDestinatario")))
            End Get
            Set(ByVal value As String)
                Me("RazaoSocialDestinatario") = value
            End Set
        End Property

        Public Property SER() As String
            Get
                Return If(IsNull("SER"), Nothing, CStr(Me("SER")))
            End Get
            Set(ByVal value As String)
                Me("SER") = value
            End Set
        End Property

        Public Property SitCadastralEmit() As String
            Get
                Return If(IsNull("SitCadastralEmit"), Nothing, CStr(Me("SitCadastralEmit")))
            End Get
            Set(ByVal value As String)
                Me("SitCadastralEmit") = value
            End Set
        End Property

        Public Property UF() As String
            Get
                Return If(IsNull("UF"), Nothing, CStr(Me("UF")))
            End Get
            Set(ByVal value As String)
                Me("UF") = value
            End Set
        End Property

        Public Property UFDestinatario() As String
            Get
                Return If(IsNull("UFDestinatario"), Nothing, CStr(Me("UFDestinatario")))
            End Get
            Set(ByVal value As String)
                Me("UFDestinatario") = value
            End Set
        End Property

        Public Property ValorTotal() As String
            Get
                Return If(IsNull("ValorTotal"), Nothing, CStr(Me("ValorTotal")))
            End Get
            Set(ByVal value As String)
                Me("ValorTotal") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table CupomSAT.</summary>
    Partial Public Class ZALSALIX_CupomSATDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("CupomSAT")
            Columns.Add("CHAVE", GetType(String))
            Columns.Add("CNPJ_CONSUMIDOR", GetType(String))
            Columns.Add("CNPJCPF", GetType(String))
            Columns.Add("CODIGO", GetType(String))
            Columns.Add("ConteudoAnterior", GetType(String))
            Columns.Add("ConteudoAtual", GetType(String))
            Columns.Add("ConteudoCadastro", GetType(String))
            Columns.Add("COO", GetType(String))
            Columns.Add("CPF", GetType(String))
            Columns.Add("DATAHORA", GetType(String))
            Columns.Add("DataHoraAlteracao", GetType(String))
            Columns.Add("DataHoraProcessamentoSefaz", GetType(String))
            Columns.Add("DataHoraRecepcao", GetType(String))
            Columns.Add("DataMovimento", GetType(String))
            Columns.Add("DataMovimentoAte", GetType(String))
            Columns.Add("DESCRICAO", GetType(String))
            Columns.Add("DescricaoProduto", GetType(String))
            Columns.Add("ENDERECO", GetType(String))
            Columns.Add("EXTRATO", GetType(String))
            Columns.Add("Identificacao", GetType(String))
            Columns.Add("IE", GetType(String))
            Columns.Add("IM", GetType(String))
            Columns.Add("ImpostoAnterior", GetType(String))
            Columns.Add("ImpostoAtual", GetType(String))
            Columns.Add("Modelo", GetType(String))
            Columns.Add("Nome", GetType(String))
            Columns.Add("NOME_CONSUMIDOR", GetType(String))
            Columns.Add("NOME_FANTASIA", GetType(String))
            Columns.Add("NOME_RAZAOSOCIAL", GetType(String))
            Columns.Add("NomeArquivo", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("OBS_CONTRIBUINTE", GetType(String))
            Columns.Add("Produto", GetType(String))
            Columns.Add("ProtocoloSefaz", GetType(String))
            Columns.Add("QTDE", GetType(String))
            Columns.Add("QtdeCupomProcesadoSefaz", GetType(String))
            Columns.Add("QtdeRegistros", GetType(String))
            Columns.Add("SEQ_ITEM", GetType(String))
            Columns.Add("SeqRecepcao", GetType(String))
            Columns.Add("SERIE", GetType(String))
            Columns.Add("TIPODOCUMENTO", GetType(String))
            Columns.Add("UltimaMensagemSefaz", GetType(String))
            Columns.Add("UNIDADE", GetType(String))
            Columns.Add("UsuarioAlteracao", GetType(String))
            Columns.Add("VAL_ACRESCIMO", GetType(String))
            Columns.Add("VAL_DESCONTO", GetType(String))
            Columns.Add("VAL_DINHEIRO", GetType(String))
            Columns.Add("VAL_ITEM", GetType(String))
            Columns.Add("VAL_TOTAL_ITEM", GetType(String))
            Columns.Add("VAL_TOTAL_NF", GetType(String))
            Columns.Add("VAL_TR", GetType(String))
            Columns.Add("VAL_TRIBUTOS", GetType(String))
            Columns.Add("VAL_TROCO", GetType(String))
            Columns.Add("ValorItem", GetType(String))
            Columns.Add("ValorLiq", GetType(String))
        End Sub

        Public Function NewZALSALIX_CupomSATRow() As ZALSALIX_CupomSATRow
            Return CType(NewRow(), ZALSALIX_CupomSATRow)
        End Function

        Public Sub AddZALSALIX_CupomSATRow(ByVal row As ZALSALIX_CupomSATRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_CupomSATRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_CupomSATRow)
        End Function
    End Class

    ''' <summary>A row of CupomSAT; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_CupomSATRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CHAVE() As String
            Get
                Return If(IsNull("CHAVE"), Nothing, CStr(Me("CHAVE")))
            End Get
            Set(ByVal value As String)
                Me("CHAVE") = value
            End Set
        End Property

        Public Property CNPJ_CONSUMIDOR() As String
            Get
                Return If(IsNull("CNPJ_CONSUMIDOR"), Nothing, CStr(Me("CNPJ_CONSUMIDOR")))
            End Get
            Set(ByVal value As String)
                Me("CNPJ_CONSUMIDOR") = value
            End Set
        End Property

        Public Property CNPJCPF() As String
            Get
                Return If(IsNull("CNPJCPF"), Nothing, CStr(Me("CNPJCPF")))
            End Get
            Set(ByVal value As String)
                Me("CNPJCPF") = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Return If(IsNull("CODIGO"), Nothing, CStr(Me("CODIGO")))
            End Get
            Set(ByVal value As String)
                Me("CODIGO") = value
            End Set
        End Property

        Public Property ConteudoAnterior() As String
            Get
                Return If(IsNull("ConteudoAnterior"), Nothing, CStr(Me("ConteudoAnterior")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoAnterior") = value
            End Set
        End Property

        Public Property ConteudoAtual() As String
            Get
                Return If(IsNull("ConteudoAtual"), Nothing, CStr(Me("ConteudoAtual")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoAtual") = value
            End Set
        End Property

        Public Property ConteudoCadastro() As String
            Get
                Return If(IsNull("ConteudoCadastro"), Nothing, CStr(Me("ConteudoCadastro")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoCadastro") = value
            End Set
        End Property

        Public Property COO() As String
            Get
                Return If(IsNull("COO"), Nothing, CStr(Me("COO")))
            End Get
            Set(ByVal value As String)
                Me("COO") = value
            End Set
        End Property

        Public Property CPF() As String
            Get
                Return If(IsNull("CPF"), Nothing, CStr(Me("CPF")))
            End Get
            Set(ByVal value As String)
                Me("CPF") = value
            End Set
        End Property

        Public Property DATAHORA() As String
            Get
                Return If(IsNull("DATAHORA"), Nothing, CStr(Me("DATAHORA")))
            End Get
            Set(ByVal value As String)
                Me("DATAHORA") = value
            End Set
        End Property

        Public Property DataHoraAlteracao() As String
            Get
                Return If(IsNull("DataHoraAlteracao"), Nothing, CStr(Me("DataHoraAlteracao")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraAlteracao") = value
            End Set
        End Property

        Public Property DataHoraProcessamentoSefaz() As String
            Get
                Return If(IsNull("DataHoraProcessamentoSefaz"), Nothing, CStr(Me("DataHoraProcessamentoSefaz")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraProcessamentoSefaz") = value
            End Set
        End Property

        Public Property DataHoraRecepcao() As String
            Get
                Return If(IsNull("DataHoraRecepcao"), Nothing, CStr(Me("DataHoraRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraRecepcao") = value
            End Set
        End Property

        Public Property DataMovimento() As String
            Get
                Return If(IsNull("DataMovimento"), Nothing, CStr(Me("DataMovimento")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimento") = value
            End Set
        End Property

        Public Property DataMovimentoAte() As String
            Get
                Return If(IsNull("DataMovimentoAte"), Nothing, CStr(Me("DataMovimentoAte")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimentoAte") = value
            End Set
        End Property

        Public Property DESCRICAO() As String
            Get
                Return If(IsNull("DESCRICAO"), Nothing, CStr(Me("DESCRICAO")))
            End Get
            Set(ByVal value As String)
                Me("DESCRICAO") = value
            End Set
        End Property

        Public Property DescricaoProduto() As String
            Get
                Return If(IsNull("DescricaoProduto"), Nothing, CStr(Me("DescricaoProduto")))
            End Get
            Set(ByVal value As String)
                Me("DescricaoProduto") = value
            End Set
        End Property

        Public Property ENDERECO() As String
            Get
                Return If(IsNull("ENDERECO"), Nothing, CStr(Me("ENDERECO")))
            End Get
            Set(ByVal value As String)
                Me("ENDERECO") = value
            End Set
        End Property

        Public Property EXTRATO() As String
            Get
                Return If(IsNull("EXTRATO"), Nothing, CStr(Me("EXTRATO")))
            End Get
            Set(ByVal value As String)
                Me("EXTRATO") = value
            End Set
        End Property

        Public Property Identificacao() As String
            Get
                Return If(IsNull("Identificacao"), Nothing, CStr(Me("Identificacao")))
            End Get
            Set(ByVal value As String)
                Me("Identificacao") = value
            End Set
        End Property

        Public Property IE() As String
            Get
                Return If(IsNull("IE"), Nothing, CStr(Me("IE")))
            End Get
            Set(ByVal value As String)
                Me("IE") = value
            End Set
        End Property

        Public Property IM() As String
            Get
                Return If(IsNull("IM"), Nothing, CStr(Me("IM")))
            End Get
            Set(ByVal value As String)
                Me("IM") = value
            End Set
        End Property

        Public Property ImpostoAnterior() As String
            Get
                Return If(IsNull("ImpostoAnterior"), Nothing, CStr(Me("ImpostoAnterior")))
            End Get
            Set(ByVal value As String)
                Me("ImpostoAnterior") = value
            End Set
        End Property

        Public Property ImpostoAtual() As String
            Get
                Return If(IsNull("ImpostoAtual"), Nothing, CStr(Me("ImpostoAtual")))
            End Get
            Set(ByVal value As String)
                Me("ImpostoAtual") = value
            End Set
        End Property

        Public Property Modelo() As String
            Get
                Return If(IsNull("Modelo"), Nothing, CStr(Me("Modelo")))
            End Get
            Set(ByVal value As String)
                Me("Modelo") = value
            End Set
        End Property

        Public Property Nome() As String
            Get
                Return If(IsNull("Nome"), Nothing, CStr(Me("Nome")))
            End Get
            Set(ByVal value As String)
                Me("Nome") = value
            End Set
        End Property

        Public Property NOME_CONSUMIDOR() As String
            Get
                Return If(IsNull("NOME_CONSUMIDOR"), Nothing, CStr(Me("NOME_CONSUMIDOR")))
            End Get
            Set(ByVal value As String)
                Me("NOME_CONSUMIDOR") = value
            End Set
        End Property

        Public Property NOME_FANTASIA() As String
            Get
                Return If(IsNull("NOME_FANTASIA"), Nothing, CStr(Me("NOME_FANTASIA")))
            End Get
            Set(ByVal value As String)
                Me("NOME_FANTASIA") = value
            End Set
        End Property

        Public Property NOME_RAZAOSOCIAL() As String
            Get
                Return If(IsNull("NOME_RAZAOSOCIAL"), Nothing, CStr(Me("NOME_RAZAOSOCIAL")))
            End Get
            Set(ByVal value As String)
                Me("NOME_RAZAOSOCIAL") = value
            End Set
        End Property

        Public Property NomeArquivo() As String
            Get
                Return If(IsNull("NomeArquivo"), Nothing, CStr(Me("NomeArquivo")))
            End Get
            Set(ByVal value As String)
                Me("NomeArquivo") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property OBS_CONTRIBUINTE() As String
            Get
                Return If(IsNull("OBS_CONTRIBUINTE"), Nothing, CStr(Me("OBS_CONTRIBUINTE")))
            End Get
            Set(ByVal value As String)
                Me("OBS_CONTRIBUINTE") = value
            End Set
        End Property

        Public Property Produto() As String
            Get
                Return If(IsNull("Produto"), Nothing, CStr(Me("Produto")))
            End Get
            Set(ByVal value As String)
                Me("Produto") = value
            End Set
        End Property

        Public Property ProtocoloSefaz() As String
            Get
                Return If(IsNull("ProtocoloSefaz"), Nothing, CStr(Me("ProtocoloSefaz")))
            End Get
            Set(ByVal value As String)
                Me("ProtocoloSefaz") = value
            End Set
        End Property

        Public Property QTDE() As String
            Get
                Return If(IsNull("QTDE"), Nothing, CStr(Me("QTDE")))
            End Get
            Set(ByVal value As String)
                Me("QTDE") = value
            End Set
        End Property

        Public Property QtdeCupomProcesadoSefaz() As String
            Get
                Return If(IsNull("QtdeCupomProcesadoSefaz"), Nothing, CStr(Me("QtdeCupomProcesadoSefaz")))
            End Get
            Set(ByVal value As String)
                Me("QtdeCupomProcesadoSefaz") = value
            End Set
        End Property

        Public Property QtdeRegistros() As String
            Get
                Return If(IsNull("QtdeRegistros"), Nothing, CStr(Me("QtdeRegistros")))
            End Get
            Set(ByVal value As String)
                Me("QtdeRegistros") = value
            End Set
        End Property

        Public Property SEQ_ITEM() As String
            Get
                Return If(IsNull("SEQ_ITEM"), Nothing, CStr(Me("SEQ_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("SEQ_ITEM") = value
            End Set
        End Property

        Public Property SeqRecepcao() As String
            Get
                Return If(IsNull("SeqRecepcao"), Nothing, CStr(Me("SeqRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("SeqRecepcao") = value
            End Set
        End Property

        Public Property SERIE() As String
            Get
                Return If(IsNull("SERIE"), Nothing, CStr(Me("SERIE")))
            End Get
            Set(ByVal value As String)
                Me("SERIE") = value
            End Set
        End Property

        Public Property TIPODOCUMENTO() As String
            Get
                Return If(IsNull("TIPODOCUMENTO"), Nothing, CStr(Me("TIPODOCUMENTO")))
            End Get
            Set(ByVal value As String)
                Me("TIPODOCUMENTO") = value
            End Set
        End Property

        Public Property UltimaMensagemSefaz() As String
            Get
                Return If(IsNull("UltimaMensagemSefaz"), Nothing, CStr(Me("UltimaMensagemSefaz")))
            End Get
            Set(ByVal value As String)
                Me("UltimaMensagemSefaz") = value
            End Set
        End Property

        Public Property UNIDADE() As String
            Get
                Return If(IsNull("UNIDADE"), Nothing, CStr(Me("UNIDADE")))
            End Get
            Set(ByVal value As String)
                Me("UNIDADE") = value
            End Set
        End Property

        Public Property UsuarioAlteracao() As String
            Get
                Return If(IsNull("UsuarioAlteracao"), Nothing, CStr(Me("UsuarioAlteracao")))
            End Get
            Set(ByVal value As String)
                Me("UsuarioAlteracao") = value
            End Set
        End Property

        Public Property VAL_ACRESCIMO() As String
            Get
                Return If(IsNull("VAL_ACRESCIMO"), Nothing, CStr(Me("VAL_ACRESCIMO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_ACRESCIMO") = value
            End Set
        End Property

        Public Property VAL_DESCONTO() As String
            Get
                Return If(IsNull("VAL_DESCONTO"), Nothing, CStr(Me("VAL_DESCONTO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_DESCONTO") = value
            End Set
        End Property

        Public Property VAL_DINHEIRO() As String
            Get
                Return If(IsNull("VAL_DINHEIRO"), Nothing, CStr(Me("VAL_DINHEIRO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_DINHEIRO") = value
            End Set
        End Property

        Public Property VAL_ITEM() As String
            Get
                Return If(IsNull("VAL_ITEM"), Nothing, CStr(Me("VAL_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("VAL_ITEM") = value
            End Set
        End Property

        Public Property VAL_TOTAL_ITEM() As String
            Get
                Return If(IsNull("VAL_TOTAL_ITEM"), Nothing, CStr(Me("VAL_TOTAL_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TOTAL_ITEM") = value
            End Set
        End Property

        Public Property VAL_TOTAL_NF() As String
            Get
                Return If(IsNull("VAL_TOTAL_NF"), Nothing, CStr(Me("VAL_TOTAL_NF")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TOTAL_NF") = value
            End Set
        End Property

        Public Property VAL_TR() As String
            Get
                Return If(IsNull("VAL_TR"), Nothing, CStr(Me("VAL_TR")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TR") = value
            End Set
        End Property

        Public Property VAL_TRIBUTOS() As String
            Get
                Return If(IsNull("VAL_TRIBUTOS"), Nothing, CStr(Me("VAL_TRIBUTOS")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TRIBUTOS") = value
            End Set
        End Property

        Public Property VAL_TROCO() As String
            Get
                Return If(IsNull("VAL_TROCO"), Nothing, CStr(Me("VAL_TROCO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TROCO") = value
            End Set
        End Property

        Public Property ValorItem() As String
            Get
                Return If(IsNull("ValorItem"), Nothing, CStr(Me("ValorItem")))
            End Get
            Set(ByVal value As String)
                Me("ValorItem") = value
            End Set
        End Property

        Public Property ValorLiq() As String
            Get
                Return If(IsNull("ValorLiq"), Nothing, CStr(Me("ValorLiq")))
            End Get
            Set(ByVal value As String)
                Me("ValorLiq") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table CuponsComCPF.</summary>
    Partial Public Class ZALSALIX_CuponsComCPFDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("CuponsComCPF")
            Columns.Add("CHAVE", GetType(String))
            Columns.Add("CNPJ_CONSUMIDOR", GetType(String))
            Columns.Add("CNPJCPF", GetType(String))
            Columns.Add("CODIGO", GetType(String))
            Columns.Add("ConteudoAnterior", GetType(String))
            Columns.Add("ConteudoAtual", GetType(String))
            Columns.Add("ConteudoCadastro", GetType(String))
            Columns.Add("COO", GetType(String))
            Columns.Add("CPF", GetType(String))
            Columns.Add("DATAHORA", GetType(String))
            Columns.Add("DataHoraAlteracao", GetType(String))
            Columns.Add("DataHoraProcessamentoSefaz", GetType(String))
            Columns.Add("DataHoraRecepcao", GetType(String))
            Columns.Add("DataMovimento", GetType(String))
            Columns.Add("DataMovimentoAte", GetType(String))
            Columns.Add("DESCRICAO", GetType(String))
            Columns.Add("DescricaoProduto", GetType(String))
            Columns.Add("ENDERECO", GetType(String))
            Columns.Add("EXTRATO", GetType(String))
            Columns.Add("Identificacao", GetType(String))
            Columns.Add("IE", GetType(String))
            Columns.Add("IM", GetType(String))
            Columns.Add("ImpostoAnterior", GetType(String))
            Columns.Add("ImpostoAtual", GetType(String))
            Columns.Add("Modelo", GetType(String))
            Columns.Add("Nome", GetType(String))
            Columns.Add("NOME_CONSUMIDOR", GetType(String))
            Columns.Add("NOME_FANTASIA", GetType(String))
            Columns.Add("NOME_RAZAOSOCIAL", GetType(String))
            Columns.Add("NomeArquivo", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("OBS_CONTRIBUINTE", GetType(String))
            Columns.Add("Produto", GetType(String))
            Columns.Add("ProtocoloSefaz", GetType(String))
            Columns.Add("QTDE", GetType(String))
            Columns.Add("QtdeCupomProcesadoSefaz", GetType(String))
            Columns.Add("QtdeRegistros", GetType(String))
            Columns.Add("SEQ_ITEM", GetType(String))
            Columns.Add("SeqRecepcao", GetType(String))
            Columns.Add("SERIE", GetType(String))
            Columns.Add("TIPODOCUMENTO", GetType(String))
            Columns.Add("UltimaMensagemSefaz", GetType(String))
            Columns.Add("UNIDADE", GetType(String))
            Columns.Add("UsuarioAlteracao", GetType(String))
            Columns.Add("VAL_ACRESCIMO", GetType(String))
            Columns.Add("VAL_DESCONTO", GetType(String))
            Columns.Add("VAL_DINHEIRO", GetType(String))
            Columns.Add("VAL_ITEM", GetType(String))
            Columns.Add("VAL_TOTAL_ITEM", GetType(String))
            Columns.Add("VAL_TOTAL_NF", GetType(String))
            Columns.Add("VAL_TR", GetType(String))
            Columns.Add("VAL_TRIBUTOS", GetType(String))
            Columns.Add("VAL_TROCO", GetType(String))
            Columns.Add("ValorItem", GetType(String))
            Columns.Add("ValorLiq", GetType(String))
        End Sub

        Public Function NewZALSALIX_CuponsComCPFRow() As ZALSALIX_CuponsComCPFRow
            Return CType(NewRow(), ZALSALIX_CuponsComCPFRow)
        End Function

        Public Sub AddZALSALIX_CuponsComCPFRow(ByVal row As ZALSALIX_CuponsComCPFRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_CuponsComCPFRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_CuponsComCPFRow)
        End Function
    End Class

    ''' <summary>A row of CuponsComCPF; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_CuponsComCPFRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CHAVE() As String
            Get
                Return If(IsNull("CHAVE"), Nothing, CStr(Me("CHAVE")))
            End Get
            Set(ByVal value As String)
                Me("CHAVE") = value
            End Set
        End Property

        Public Property CNPJ_CONSUMIDOR() As String
            Get
                Return If(IsNull("CNPJ_CONSUMIDOR"), Nothing, CStr(Me("CNPJ_CONSUMIDOR")))
            End Get
            Set(ByVal value As String)
                Me("CNPJ_CONSUMIDOR") = value
            End Set
        End Property

        Public Property CNPJCPF() As String
            Get
                Return If(IsNull("CNPJCPF"), Nothing, CStr(Me("CNPJCPF")))
            End Get
            Set(ByVal value As String)
                Me("CNPJCPF") = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Return If(IsNull("CODIGO"), Nothing, CStr(Me("CODIGO")))
            End Get
            Set(ByVal value As String)
                Me("CODIGO") = value
            End Set
        End Property

        Public Property ConteudoAnterior() As String
            Get
                Return If(IsNull("ConteudoAnterior"), Nothing, CStr(Me("ConteudoAnterior")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoAnterior") = value
            End Set
        End Property

        Public Property ConteudoAtual() As String
            Get
                Return If(IsNull("ConteudoAtual"), Nothing, CStr(Me("ConteudoAtual")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoAtual") = value
            End Set
        End Property

        Public Property ConteudoCadastro() As String
            Get
                Return If(IsNull("ConteudoCadastro"), Nothing, CStr(Me("ConteudoCadastro")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoCadastro") = value
            End Set
        End Property

        Public Property COO() As String
            Get
                Return If(IsNull("COO"), Nothing, CStr(Me("COO")))
            End Get
            Set(ByVal value As String)
                Me("COO") = value
            End Set
        End Property

        Public Property CPF() As String
            Get
                Return If(IsNull("CPF"), Nothing, CStr(Me("CPF")))
            End Get
            Set(ByVal value As String)
                Me("CPF") = value
            End Set
        End Property

        Public Property DATAHORA() As String
            Get
                Return If(IsNull("DATAHORA"), Nothing, CStr(Me("DATAHORA")))
            End Get
            Set(ByVal value As String)
                Me("DATAHORA") = value
            End Set
        End Property

        Public Property DataHoraAlteracao() As String
            Get
                Return If(IsNull("DataHoraAlteracao"), Nothing, CStr(Me("DataHoraAlteracao")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraAlteracao") = value
            End Set
        End Property

        Public Property DataHoraProcessamentoSefaz() As String
            Get
                Return If(IsNull("DataHoraProcessamentoSefaz"), Nothing, CStr(Me("DataHoraProcessamentoSefaz")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraProcessamentoSefaz") = value
            End Set
        End Property

        Public Property DataHoraRecepcao() As String
            Get
                Return If(IsNull("DataHoraRecepcao"), Nothing, CStr(Me("DataHoraRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraRecepcao") = value
            End Set
        End Property

        Public Property DataMovimento() As String
            Get
                Return If(IsNull("DataMovimento"), Nothing, CStr(Me("DataMovimento")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimento") = value
            End Set
        End Property

        Public Property DataMovimentoAte() As String
            Get
                Return If(IsNull("DataMovimentoAte"), Nothing, CStr(Me("DataMovimentoAte")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimentoAte") = value
            End Set
        End Property

        Public Property DESCRICAO() As String
            Get
                Return If(IsNull("DESCRICAO"), Nothing, CStr(Me("DESCRICAO")))
            End Get
            Set(ByVal value As String)
                Me("DESCRICAO") = value
            End Set
        End Property

        Public Property DescricaoProduto() As String
            Get
                Return If(IsNull("DescricaoProduto"), Nothing, CStr(Me("DescricaoProduto")))
            End Get
            Set(ByVal value As String)
                Me("DescricaoProduto") = value
            End Set
        End Property

        Public Property ENDERECO() As String
            Get
                Return If(IsNull("ENDERECO"), Nothing, CStr(Me("ENDERECO")))
            End Get
            Set(ByVal value As String)
                Me("ENDERECO") = value
            End Set
        End Property

        Public Property EXTRATO() As String
            Get
                Return If(IsNull("EXTRATO"), Nothing, CStr(Me("EXTRATO")))
            End Get
            Set(ByVal value As String)
                Me("EXTRATO") = value
            End Set
        End Property

        Public Property Identificacao() As String
            Get
                Return If(IsNull("Identificacao"), Nothing, CStr(Me("Identificacao")))
            End Get
            Set(ByVal value As String)
                Me("Identificacao") = value
            End Set
        End Property

        Public Property IE() As String
            Get
                Return If(IsNull("IE"), Nothing, CStr(Me("IE")))
            End Get
            Set(ByVal value As String)
                Me("IE") = value
            End Set
        End Property

        Public Property IM() As String
            Get
                Return If(IsNull("IM"), Nothing, CStr(Me("IM")))
            End Get
            Set(ByVal value As String)
                Me("IM") = value
            End Set
        End Property

        Public Property ImpostoAnterior() As String
            Get
                Return If(IsNull("ImpostoAnterior"), Nothing, CStr(Me("ImpostoAnterior")))
            End Get
            Set(ByVal value As String)
                Me("ImpostoAnterior") = value
            End Set
        End Property

        Public Property ImpostoAtual() As String
            Get
                Return If(IsNull("ImpostoAtual"), Nothing, CStr(Me("ImpostoAtual")))
            End Get
            Set(ByVal value As String)
                Me("ImpostoAtual") = value
            End Set
        End Property

        Public Property Modelo() As String
            Get
                Return If(IsNull("Modelo"), Nothing, CStr(Me("Modelo")))
            End Get
            Set(ByVal value As String)
                Me("Modelo") = value
            End Set
        End Property

        Public Property Nome() As String
            Get
                Return If(IsNull("Nome"), Nothing, CStr(Me("Nome")))
            End Get
            Set(ByVal value As String)
                Me("Nome") = value
            End Set
        End Property

        Public Property NOME_CONSUMIDOR() As String
            Get
                Return If(IsNull("NOME_CONSUMIDOR"), Nothing, CStr(Me("NOME_CONSUMIDOR")))
            End Get
            Set(ByVal value As String)
                Me("NOME_CONSUMIDOR") = value
            End Set
        End Property

        Public Property NOME_FANTASIA() As String
            Get
                Return If(IsNull("NOME_FANTASIA"), Nothing, CStr(Me("NOME_FANTASIA")))
            End Get
            Set(ByVal value As String)
                Me("NOME_FANTASIA") = value
            End Set
        End Property

        Public Property NOME_RAZAOSOCIAL() As String
            Get
                Return If(IsNull("NOME_RAZAOSOCIAL"), Nothing, CStr(Me("NOME_RAZAOSOCIAL")))
            End Get
            Set(ByVal value As String)
                Me("NOME_RAZAOSOCIAL") = value
            End Set
        End Property

        Public Property NomeArquivo() As String
            Get
                Return If(IsNull("NomeArquivo"), Nothing, CStr(Me("NomeArquivo")))
            End Get
            Set(ByVal value As String)
                Me("NomeArquivo") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property OBS_CONTRIBUINTE() As String
            Get
                Return If(IsNull("OBS_CONTRIBUINTE"), Nothing, CStr(Me("OBS_CONTRIBUINTE")))
            End Get
            Set(ByVal value As String)
                Me("OBS_CONTRIBUINTE") = value
            End Set
        End Property

        Public Property Produto() As String
            Get
                Return If(IsNull("Produto"), Nothing, CStr(Me("Produto")))
            End Get
            Set(ByVal value As String)
                Me("Produto") = value
            End Set
        End Property

        Public Property ProtocoloSefaz() As String
            Get
                Return If(IsNull("ProtocoloSefaz"), Nothing, CStr(Me("ProtocoloSefaz")))
            End Get
            Set(ByVal value As String)
                Me("ProtocoloSefaz") = value
            End Set
        End Property

        Public Property QTDE() As String
            Get
                Return If(IsNull("QTDE"), Nothing, CStr(Me("QTDE")))
            End Get
            Set(ByVal value As String)
                Me("QTDE") = value
            End Set
        End Property

        Public Property QtdeCupomProcesadoSefaz() As String
            Get
                Return If(IsNull("QtdeCupomProcesadoSefaz"), Nothing, CStr(Me("QtdeCupomProcesadoSefaz")))
            End Get
            Set(ByVal value As String)
                Me("QtdeCupomProcesadoSefaz") = value
            End Set
        End Property

        Public Property QtdeRegistros() As String
            Get
                Return If(IsNull("QtdeRegistros"), Nothing, CStr(Me("QtdeRegistros")))
            End Get
            Set(ByVal value As String)
                Me("QtdeRegistros") = value
            End Set
        End Property

        Public Property SEQ_ITEM() As String
            Get
                Return If(IsNull("SEQ_ITEM"), Nothing, CStr(Me("SEQ_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("SEQ_ITEM") = value
            End Set
        End Property

        Public Property SeqRecepcao() As String
            Get
                Return If(IsNull("SeqRecepcao"), Nothing, CStr(Me("SeqRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("SeqRecepcao") = value
            End Set
        End Property

        Public Property SERIE() As String
            Get
                Return If(IsNull("SERIE"), Nothing, CStr(Me("SERIE")))
            End Get
            Set(ByVal value As String)
                Me("SERIE") = value
            End Set
        End Property

        Public Property TIPODOCUMENTO() As String
            Get
                Return If(IsNull("TIPODOCUMENTO"), Nothing, CStr(Me("TIPODOCUMENTO")))
            End Get
            Set(ByVal value As String)
                Me("TIPODOCUMENTO") = value
            End Set
        End Property

        Public Property UltimaMensagemSefaz() As String
            Get
                Return If(IsNull("UltimaMensagemSefaz"), Nothing, CStr(Me("UltimaMensagemSefaz")))
            End Get
            Set(ByVal value As String)
                Me("UltimaMensagemSefaz") = value
            End Set
        End Property

        Public Property UNIDADE() As String
            Get
                Return If(IsNull("UNIDADE"), Nothing, CStr(Me("UNIDADE")))
            End Get
            Set(ByVal value As String)
                Me("UNIDADE") = value
            End Set
        End Property

        Public Property UsuarioAlteracao() As String
            Get
                Return If(IsNull("UsuarioAlteracao"), Nothing, CStr(Me("UsuarioAlteracao")))
            End Get
            Set(ByVal value As String)
                Me("UsuarioAlteracao") = value
            End Set
        End Property

        Public Property VAL_ACRESCIMO() As String
            Get
                Return If(IsNull("VAL_ACRESCIMO"), Nothing, CStr(Me("VAL_ACRESCIMO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_ACRESCIMO") = value
            End Set
        End Property

        Public Property VAL_DESCONTO() As String
            Get
                Return If(IsNull("VAL_DESCONTO"), Nothing, CStr(Me("VAL_DESCONTO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_DESCONTO") = value
            End Set
        End Property

        Public Property VAL_DINHEIRO() As String
            Get
                Return If(IsNull("VAL_DINHEIRO"), Nothing, CStr(Me("VAL_DINHEIRO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_DINHEIRO") = value
            End Set
        End Property

        Public Property VAL_ITEM() As String
            Get
                Return If(IsNull("VAL_ITEM"), Nothing, CStr(Me("VAL_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("VAL_ITEM") = value
            End Set
        End Property

        Public Property VAL_TOTAL_ITEM() As String
            Get
                Return If(IsNull("VAL_TOTAL_ITEM"), Nothing, CStr(Me("VAL_TOTAL_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TOTAL_ITEM") = value
            End Set
        End Property

        Public Property VAL_TOTAL_NF() As String
            Get
                Return If(IsNull("VAL_TOTAL_NF"), Nothing, CStr(Me("VAL_TOTAL_NF")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TOTAL_NF") = value
            End Set
        End Property

        Public Property VAL_TR() As String
            Get
                Return If(IsNull("VAL_TR"), Nothing, CStr(Me("VAL_TR")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TR") = value
            End Set
        End Property

        Public Property VAL_TRIBUTOS() As String
            Get
                Return If(IsNull("VAL_TRIBUTOS"), Nothing, CStr(Me("VAL_TRIBUTOS")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TRIBUTOS") = value
            End Set
        End Property

        Public Property VAL_TROCO() As String
            Get
                Return If(IsNull("VAL_TROCO"), Nothing, CStr(Me("VAL_TROCO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TROCO") = value
            End Set
        End Property

        Public Property ValorItem() As String
            Get
                Return If(IsNull("ValorItem"), Nothing, CStr(Me("ValorItem")))
            End Get
            Set(ByVal value As String)
                Me("ValorItem") = value
            End Set
        End Property

        Public Property ValorLiq() As String
            Get
                Return If(IsNull("ValorLiq"), Nothing, CStr(Me("ValorLiq")))
            End Get
            Set(ByVal value As String)
                Me("ValorLiq") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table ItensVendidos.</summary>
    Partial Public Class ZALSALIX_ItensVendidosDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("ItensVendidos")
            Columns.Add("COO", GetType(String))
            Columns.Add("data", GetType(String))
            Columns.Add("DataMovimento", GetType(String))
            Columns.Add("Descricao", GetType(String))
            Columns.Add("ECF", GetType(String))
            Columns.Add("Final", GetType(String))
            Columns.Add("Identificacao", GetType(String))
            Columns.Add("IndicadorCancel", GetType(String))
            Columns.Add("Inicial", GetType(String))
            Columns.Add("Microcomputador", GetType(String))
            Columns.Add("modelo", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("PDV", GetType(String))
            Columns.Add("Produto", GetType(String))
            Columns.Add("qtde", GetType(String))
            Columns.Add("Qtde_Canc", GetType(String))
            Columns.Add("QtdeRegistros", GetType(String))
            Columns.Add("SeqRecepcao", GetType(String))
            Columns.Add("SequencialItem", GetType(String))
            Columns.Add("Totalizador", GetType(String))
            Columns.Add("Unidade", GetType(String))
            Columns.Add("valor", GetType(String))
            Columns.Add("valor2", GetType(String))
            Columns.Add("ValorItem", GetType(String))
            Columns.Add("valuni", GetType(String))
            Columns.Add("Vl_CupomFiscal", GetType(String))
            Columns.Add("Vl_CupomFiscalCanc", GetType(String))
            Columns.Add("Vl_RecargaCelular", GetType(String))
            Columns.Add("Vl_RecargaCelularCanc", GetType(String))
            Columns.Add("Vl_Total", GetType(String))
        End Sub

        Public Function NewZALSALIX_ItensVendidosRow() As ZALSALIX_ItensVendidosRow
            Return CType(NewRow(), ZALSALIX_ItensVendidosRow)
        End Function

        Public Sub AddZALSALIX_ItensVendidosRow(ByVal row As ZALSALIX_ItensVendidosRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_ItensVendidosRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_ItensVendidosRow)
        End Function
    End Class

    ''' <summary>A row of ItensVendidos; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_ItensVendidosRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property COO() As String
            Get
                Return If(IsNull("COO"), Nothing, CStr(Me("COO")))
            End Get
            Set(ByVal value As String)
                Me("COO") = value
            End Set
        End Property

        Public Property data() As String
            Get
                Return If(IsNull("data"), Nothing, CStr(Me("data")))
            End Get
            Set(ByVal value As String)
                Me("data") = value
            End Set
        End Property

        Public Property DataMovimento() As String
            Get
                Return If(IsNull("DataMovimento"), Nothing, CStr(Me("DataMovimento")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimento") = value
            End Set
        End Property

        Public Property Descricao() As String
            Get
                Return If(IsNull("Descricao"), Nothing, CStr(Me("Descricao")))
            End Get
            Set(ByVal value As String)
                Me("Descricao") = value
            End Set
        End Property

        Public Property ECF() As String
            Get
                Return If(IsNull("ECF"), Nothing, CStr(Me("ECF")))
            End Get
            Set(ByVal value As String)
                Me("ECF") = value
            End Set
        End Property

        Public Property Final() As String
            Get
                Return If(IsNull("Final"), Nothing, CStr(Me("Final")))
            End Get
            Set(ByVal value As String)
                Me("Final") = value
            End Set
        End Property

        Public Property Identificacao() As String
            Get
                Return If(IsNull("Identificacao"), Nothing, CStr(Me("Identificacao")))
            End Get
            Set(ByVal value As String)
                Me("Identificacao") = value
            End Set
        End Property

        Public Property IndicadorCancel() As String
            Get
                Return If(IsNull("IndicadorCancel"), Nothing, CStr(Me("IndicadorCancel")))
            End Get
            Set(ByVal value As String)
                Me("IndicadorCancel") = value
            End Set
        End Property

        Public Property Inicial() As String
            Get
                Return If(IsNull("Inicial"), Nothing, CStr(Me("Inicial")))
            End Get
            Set(ByVal value As String)
                Me("Inicial") = value
            End Set
        End Property

        Public Property Microcomputador() As String
            Get
                Return If(IsNull("Microcomputador"), Nothing, CStr(Me("Microcomputador")))
            End Get
            Set(ByVal value As String)
                Me("Microcomputador") = value
            End Set
        End Property

        Public Property modelo() As String
            Get
                Return If(IsNull("modelo"), Nothing, CStr(Me("modelo")))
            End Get
            Set(ByVal value As String)
                Me("modelo") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property PDV() As String
            Get
                Return If(IsNull("PDV"), Nothing, CStr(Me("PDV")))
            End Get
            Set(ByVal value As String)
                Me("PDV") = value
            End Set
        End Property

        Public Property Produto() As String
            Get
                Return If(IsNull("Produto"), Nothing, CStr(Me("Produto")))
            End Get
            Set(ByVal value As String)
                Me("Produto") = value
            End Set
        End Property

        Public Property qtde() As String
            Get
                Return If(IsNull("qtde"), Nothing, CStr(Me("qtde")))
            End Get
            Set(ByVal value As String)
                Me("qtde") = value
            End Set
        End Property

        Public Property Qtde_Canc() As String
            Get
                Return If(IsNull("Qtde_Canc"), Nothing, CStr(Me("Qtde_Canc")))
            End Get
            Set(ByVal value As String)
                Me("Qtde_Canc") = value
            End Set
        End Property

        Public Property QtdeRegistros() As String
            Get
                Return If(IsNull("QtdeRegistros"), Nothing, CStr(Me("QtdeRegistros")))
            End Get
            Set(ByVal value As String)
                Me("QtdeRegistros") = value
            End Set
        End Property

        Public Property SeqRecepcao() As String
            Get
                Return If(IsNull("SeqRecepcao"), Nothing, CStr(Me("SeqRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("SeqRecepcao") = value
            End Set
        End Property

        Public Property SequencialItem() As String
            Get
                Return If(IsNull("SequencialItem"), Nothing, CStr(Me("SequencialItem")))
            End Get
            Set(ByVal value As String)
                Me("SequencialItem") = value
            End Set
        End Property

        Public Property Totalizador() As String
            Get
                Return If(IsNull("Totalizador"), Nothing, CStr(Me("Totalizador")))
            End Get
            Set(ByVal value As String)
                Me("Totalizador") = value
            End Set
        End Property

        Public Property Unidade() As String
            Get
                Return If(IsNull("Unidade"), Nothing, CStr(Me("Unidade")))
            End Get
            Set(ByVal value As String)
                Me("Unidade") = value
            End Set
        End Property

        Public Property valor() As String
            Get
                Return If(IsNull("valor"), Nothing, CStr(Me("valor")))
            End Get
            Set(ByVal value As String)
                Me("valor") = value
            End Set
        End Property

        Public Property valor2() As String
            Get
                Return If(IsNull("valor2"), Nothing, CStr(Me("valor2")))
            End Get
            Set(ByVal value As String)
                Me("valor2") = value
            End Set
        End Property

        Public Property ValorItem() As String
            Get
                Return If(IsNull("ValorItem"), Nothing, CStr(Me("ValorItem")))
            End Get
            Set(ByVal value As String)
                Me("ValorItem") = value
            End Set
        End Property

        Public Property valuni() As String
            Get
                Return If(IsNull("valuni"), Nothing, CStr(Me("valuni")))
            End Get
            Set(ByVal value As String)
                Me("valuni") = value
            End Set
        End Property

        Public Property Vl_CupomFiscal() As String
            Get
                Return If(IsNull("Vl_CupomFiscal"), Nothing, CStr(Me("Vl_CupomFiscal")))
            End Get
            Set(ByVal value As String)
                Me("Vl_CupomFiscal") = value
            End Set
        End Property

        Public Property Vl_CupomFiscalCanc() As String
            Get
                Return If(IsNull("Vl_CupomFiscalCanc"), Nothing, CStr(Me("Vl_CupomFiscalCanc")))
            End Get
            Set(ByVal value As String)
                Me("Vl_CupomFiscalCanc") = value
            End Set
        End Property

        Public Property Vl_RecargaCelular() As String
            Get
                Return If(IsNull("Vl_RecargaCelular"), Nothing, CStr(Me("Vl_RecargaCelular")))
            End Get
            Set(ByVal value As String)
                Me("Vl_RecargaCelular") = value
            End Set
        End Property

        Public Property Vl_RecargaCelularCanc() As String
            Get
                Return If(IsNull("Vl_RecargaCelularCanc"), Nothing, CStr(Me("Vl_RecargaCelularCanc")))
            End Get
            Set(ByVal value As String)
                Me("Vl_RecargaCelularCanc") = value
            End Set
        End Property

        Public Property Vl_Total() As String
            Get
                Return If(IsNull("Vl_Total"), Nothing, CStr(Me("Vl_Total")))
            End Get
            Set(ByVal value As String)
                Me("Vl_Total") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table OperacoesNaoFiscais.</summary>
    Partial Public Class ZALSALIX_OperacoesNaoFiscaisDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("OperacoesNaoFiscais")
            Columns.Add("COO", GetType(String))
            Columns.Add("data", GetType(String))
            Columns.Add("DataMovimento", GetType(String))
            Columns.Add("Descricao", GetType(String))
            Columns.Add("ECF", GetType(String))
            Columns.Add("Final", GetType(String))
            Columns.Add("Identificacao", GetType(String))
            Columns.Add("IndicadorCancel", GetType(String))
            Columns.Add("Inicial", GetType(String))
            Columns.Add("Microcomputador", GetType(String))
            Columns.Add("modelo", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("PDV", GetType(String))
            Columns.Add("Produto", GetType(String))
            Columns.Add("qtde", GetType(String))
            Columns.Add("Qtde_Canc", GetType(String))
            Columns.Add("QtdeRegistros", GetType(String))
            Columns.Add("SeqRecepcao", GetType(String))
            Columns.Add("SequencialItem", GetType(String))
            Columns.Add("Totalizador", GetType(String))
            Columns.Add("Unidade", GetType(String))
            Columns.Add("valor", GetType(String))
            Columns.Add("valor2", GetType(String))
            Columns.Add("ValorItem", GetType(String))
            Columns.Add("valuni", GetType(String))
            Columns.Add("Vl_CupomFiscal", GetType(String))
            Columns.Add("Vl_CupomFiscalCanc", GetType(String))
            Columns.Add("Vl_RecargaCelular", GetType(String))
            Columns.Add("Vl_RecargaCelularCanc", GetType(String))
            Columns.Add("Vl_Total", GetType(String))
        End Sub

        Public Function NewZALSALIX_OperacoesNaoFiscaisRow() As ZALSALIX_OperacoesNaoFiscaisRow
            Return CType(NewRow(), ZALSALIX_OperacoesNaoFiscaisRow)
        End Function

        Public Sub AddZALSALIX_OperacoesNaoFiscaisRow(ByVal row As ZALSALIX_OperacoesNaoFiscaisRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_OperacoesNaoFiscaisRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_OperacoesNaoFiscaisRow)
        End Function
    End Class

    ''' <summary>A row of OperacoesNaoFiscais; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_OperacoesNaoFiscaisRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property COO() As String
            Get
                Return If(IsNull("COO"), Nothing, CStr(Me("COO")))
            End Get
            Set(ByVal value As String)
                Me("COO") = value
            End Set
        End Property

        Public Property data() As String
            Get
                Return If(IsNull("data"), Nothing, CStr(Me("data")))
            End Get
            Set(ByVal value As String)
                Me("data") = value
            End Set
        End Property

        Public Property DataMovimento() As String
            Get
                Return If(IsNull("DataMovimento"), Nothing, CStr(Me("DataMovimento")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimento") = value
            End Set
        End Property

        Public Property Descricao() As String
            Get
                Return If(IsNull("Descricao"), Nothing, CStr(Me("Descricao")))
            End Get
            Set(ByVal value As String)
                Me("Descricao") = value
            End Set
        End Property

        Public Property ECF() As String
            Get
                Return If(IsNull("ECF"), Nothing, CStr(Me("ECF")))
            End Get
            Set(ByVal value As String)
                Me("ECF") = value
            End Set
        End Property

        Public Property Final() As String
            Get
                Return If(IsNull("Final"), Nothing, CStr(Me("Final")))
            End Get
            Set(ByVal value As String)
                Me("Final") = value
            End Set
        End Property

        Public Property Identificacao() As String
            Get
                Return If(IsNull("Identificacao"), Nothing, CStr(Me("Identificacao")))
            End Get
            Set(ByVal value As String)
                Me("Identificacao") = value
            End Set
        End Property

        Public Property IndicadorCancel() As String
            Get
                Return If(IsNull("IndicadorCancel"), Nothing, CStr(Me("IndicadorCancel")))
            End Get
            Set(ByVal value As String)
                Me("IndicadorCancel") = value
            End Set
        End Property

        Public Property Inicial() As String
            Get
                Return If(IsNull("Inicial"), Nothing, CStr(Me("Inicial")))
            End Get
            Set(ByVal value As String)
                Me("Inicial") = value
            End Set
        End Property

        Public Property Microcomputador() As String
            Get
                Return If(IsNull("Microcomputador"), Nothing, CStr(Me("Microcomputador")))
            End Get
            Set(ByVal value As String)
                Me("Microcomputador") = value
            End Set
        End Property

        Public Property modelo() As String
            Get
                Return If(IsNull("modelo"), Nothing, CStr(Me("modelo")))
            End Get
            Set(ByVal value As String)
                Me("modelo") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property PDV() As String
            Get
                Return If(IsNull("PDV"), Nothing, CStr(Me("PDV")))
            End Get
            Set(ByVal value As String)
                Me("PDV") = value
            End Set
        End Property

        Public Property Produto() As String
            Get
                Return If(IsNull("Produto"), Nothing, CStr(Me("Produto")))
            End Get
            Set(ByVal value As String)
                Me("Produto") = value
            End Set
        End Property

        Public Property qtde() As String
            Get
                Return If(IsNull("qtde"), Nothing, CStr(Me("qtde")))
            End Get
            Set(ByVal value As String)
                Me("qtde") = value
            End Set
        End Property

        Public Property Qtde_Canc() As String
            Get
                Return If(IsNull("Qtde_Canc"), Nothing, CStr(Me("Qtde_Canc")))
            End Get
            Set(ByVal value As String)
                Me("Qtde_Canc") = value
            End Set
        End Property

        Public Property QtdeRegistros() As String
            Get
                Return If(IsNull("QtdeRegistros"), Nothing, CStr(Me("QtdeRegistros")))
            End Get
            Set(ByVal value As String)
                Me("QtdeRegistros") = value
            End Set
        End Property

        Public Property SeqRecepcao() As String
            Get
                Return If(IsNull("SeqRecepcao"), Nothing, CStr(Me("SeqRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("SeqRecepcao") = value
            End Set
        End Property

        Public Property SequencialItem() As String
            Get
                Return If(IsNull("SequencialItem"), Nothing, CStr(Me("SequencialItem")))
            End Get
            Set(ByVal value As String)
                Me("SequencialItem") = value
            End Set
        End Property

        Public Property Totalizador() As String
            Get
                Return If(IsNull("Totalizador"), Nothing, CStr(Me("Totalizador")))
            End Get
            Set(ByVal value As String)
                Me("Totalizador") = value
            End Set
        End Property

        Public Property Unidade() As String
            Get
                Return If(IsNull("Unidade"), Nothing, CStr(Me("Unidade")))
            End Get
            Set(ByVal value As String)
                Me("Unidade") = value
            End Set
        End Property

        Public Property valor() As String
            Get
                Return If(IsNull("valor"), Nothing, CStr(Me("valor")))
            End Get
            Set(ByVal value As String)
                Me("valor") = value
            End Set
        End Property

        Public Property valor2() As String
            Get
                Return If(IsNull("valor2"), Nothing, CStr(Me("valor2")))
            End Get
            Set(ByVal value As String)
                Me("valor2") = value
            End Set
        End Property

        Public Property ValorItem() As String
            Get
                Return If(IsNull("ValorItem"), Nothing, CStr(Me("ValorItem")))
            End Get
            Set(ByVal value As String)
                Me("ValorItem") = value
            End Set
        End Property

        Public Property valuni() As String
            Get
                Return If(IsNull("valuni"), Nothing, CStr(Me("valuni")))
            End Get
            Set(ByVal value As String)
                Me("valuni") = value
            End Set
        End Property

        Public Property Vl_CupomFiscal() As String
            Get
                Return If(IsNull("Vl_CupomFiscal"), Nothing, CStr(Me("Vl_CupomFiscal")))
            End Get
            Set(ByVal value As String)
                Me("Vl_CupomFiscal") = value
            End Set
        End Property

        Public Property Vl_CupomFiscalCanc() As String
            Get
                Return If(IsNull("Vl_CupomFiscalCanc"), Nothing, CStr(Me("Vl_CupomFiscalCanc")))
            End Get
            Set(ByVal value As String)
                Me("Vl_CupomFiscalCanc") = value
            End Set
        End Property

        Public Property Vl_RecargaCelular() As String
            Get
                Return If(IsNull("Vl_RecargaCelular"), Nothing, CStr(Me("Vl_RecargaCelular")))
            End Get
            Set(ByVal value As String)
                Me("Vl_RecargaCelular") = value
            End Set
        End Property

        Public Property Vl_RecargaCelularCanc() As String
            Get
                Return If(IsNull("Vl_RecargaCelularCanc"), Nothing, CStr(Me("Vl_RecargaCelularCanc")))
            End Get
            Set(ByVal value As String)
                Me("Vl_RecargaCelularCanc") = value
            End Set
        End Property

        Public Property Vl_Total() As String
            Get
                Return If(IsNull("Vl_Total"), Nothing, CStr(Me("Vl_Total")))
            End Get
            Set(ByVal value As String)
                Me("Vl_Total") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table OperacoesNaoFiscaisSUB.</summary>
    Partial Public Class ZALSALIX_OperacoesNaoFiscaisSUBDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("OperacoesNaoFiscaisSUB")
            Columns.Add("COOCuponsPrimeiro", GetType(String))
            Columns.Add("COOCuponsUltimo", GetType(String))
            Columns.Add("CRZ", GetType(String))
            Columns.Add("GT", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("PDV", GetType(String))
            Columns.Add("t07", GetType(String))
            Columns.Add("t08", GetType(String))
            Columns.Add("t12", GetType(String))
            Columns.Add("t13", GetType(String))
            Columns.Add("t17", GetType(String))
            Columns.Add("t18", GetType(String))
            Columns.Add("t19", GetType(String))
            Columns.Add("t25", GetType(String))
            Columns.Add("t26", GetType(String))
            Columns.Add("tCANtDESC", GetType(String))
            Columns.Add("tContabil", GetType(String))
            Columns.Add("tDebitado", GetType(String))
            Columns.Add("tDia", GetType(String))
            Columns.Add("tDinheiro", GetType(String))
            Columns.Add("tISENTO", GetType(String))
            Columns.Add("tISS", GetType(String))
            Columns.Add("tNTrib", GetType(String))
            Columns.Add("tOutro", GetType(String))
            Columns.Add("tOutroMeio", GetType(String))
            Columns.Add("tSUBST", GetType(String))
            Columns.Add("Vl_CupomFiscal", GetType(String))
            Columns.Add("Vl_CupomFiscalCanc", GetType(String))
            Columns.Add("Vl_RecargaCelular", GetType(String))
            Columns.Add("Vl_RecargaCelularCanc", GetType(String))
            Columns.Add("Vl_Total", GetType(String))
        End Sub

        Public Function NewZALSALIX_OperacoesNaoFiscaisSUBRow() As ZALSALIX_OperacoesNaoFiscaisSUBRow
            Return CType(NewRow(), ZALSALIX_OperacoesNaoFiscaisSUBRow)
        End Function

        Public Sub AddZALSALIX_OperacoesNaoFiscaisSUBRow(ByVal row As ZALSALIX_OperacoesNaoFiscaisSUBRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_OperacoesNaoFiscaisSUBRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_OperacoesNaoFiscaisSUBRow)
        End Function
    End Class

    ''' <summary>A row of OperacoesNaoFiscaisSUB; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_OperacoesNaoFiscaisSUBRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property COOCuponsPrimeiro() As String
            Get
                Return If(IsNull("COOCuponsPrimeiro"), Nothing, CStr(Me("COOCuponsPrimeiro")))
            End Get
            Set(ByVal value As String)
                Me("COOCuponsPrimeiro") = value
            End Set
        End Property

        Public Property COOCuponsUltimo() As String
            Get
                Return If(IsNull("COOCuponsUltimo"), Nothing, CStr(Me("COOCuponsUltimo")))
            End Get
            Set(ByVal value As String)
                Me("COOCuponsUltimo") = value
            End Set
        End Property

        Public Property CRZ() As String
            Get
                Return If(IsNull("CRZ"), Nothing, CStr(Me("CRZ")))
            End Get
            Set(ByVal value As String)
                Me("CRZ") = value
            End Set
        End Property

        Public Property GT() As String
            Get
                Return If(IsNull("GT"), Nothing, CStr(Me("GT")))
            End Get
            Set(ByVal value As String)
                Me("GT") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property PDV() As String
            Get
                Return If(IsNull("PDV"), Nothing, CStr(Me("PDV")))
            End Get
            Set(ByVal value As String)
                Me("PDV") = value
            End Set
        End Property

        Public Property t07() As String
            Get
                Return If(IsNull("t07"), Nothing, CStr(Me("t07")))
            End Get
            Set(ByVal value As String)
                Me("t07") = value
            End Set
        End Property

        Public Property t08() As String
            Get
                Return If(IsNull("t08"), Nothing, CStr(Me("t08")))
            End Get
            Set(ByVal value As String)
                Me("t08") = value
            End Set
        End Property

        Public Property t12() As String
            Get
                Return If(IsNull("t12"), Nothing, CStr(Me("t12")))
            End Get
            Set(ByVal value As String)
                Me("t12") = value
            End Set
        End Property

        Public Property t13() As String
            Get
                Return If(IsNull("t13"), Nothing, CStr(Me("t13")))
            End Get
            Set(ByVal value As String)
                Me("t13") = value
            End Set
        End Property

        Public Property t17() As String
            Get
                Return If(IsNull("t17"), Nothing, CStr(Me("t17")))
            End Get
            Set(ByVal value As String)
                Me("t17") = value
            End Set
        End Property

        Public Property t18() As String
            Get
                Return If(IsNull("t18"), Nothing, CStr(Me("t18")))
            End Get
            Set(ByVal value As String)
                Me("t18") = value
            End Set
        End Property

        Public Property t19() As String
            Get
                Return If(IsNull("t19"), Nothing, CStr(Me("t19")))
            End Get
            Set(ByVal value As String)
                Me("t19") = value
            End Set
        End Property

        Public Property t25() As String
            Get
                Return If(IsNull("t25"), Nothing, CStr(Me("t25")))
            End Get
            Set(ByVal value As String)
                Me("t25") = value
            End Set
        End Property

        Public Property t26() As String
            Get
                Return If(IsNull("t26"), Nothing, CStr(Me("t26")))
            End Get
            Set(ByVal value As String)
                Me("t26") = value
            End Set
        End Property

        Public Property tCANtDESC() As String
            Get
                Return If(IsNull("tCANtDESC"), Nothing, CStr(Me("tCANtDESC")))
            End Get
            Set(ByVal value As String)
                Me("tCANtDESC") = value
            End Set
        End Property

        Public Property tContabil() As String
            Get
                Return If(IsNull("tContabil"), Nothing, CStr(Me("tContabil")))
            End Get
            Set(ByVal value As String)
                Me("tContabil") = value
            End Set
        End Property

        Public Property tDebitado() As String
            Get
                Return If(IsNull("tDebitado"), Nothing, CStr(Me("tDebitado")))
            End Get
            Set(ByVal value As String)
                Me("tDebitado") = value
            End Set
        End Property

        Public Property tDia() As String
            Get
                Return If(IsNull("tDia"), Nothing, CStr(Me("tDia")))
            End Get
            Set(ByVal value As String)
                Me("tDia") = value
            End Set
        End Property

        Public Property tDinheiro() As String
            Get
                Return If(IsNull("tDinheiro"), Nothing, CStr(Me("tDinheiro")))
            End Get
            Set(ByVal value As String)
                Me("tDinheiro") = value
            End Set
        End Property

        Public Property tISENTO() As String
            Get
                Return If(IsNull("tISENTO"), Nothing, CStr(Me("tISENTO")))
            End Get
            Set(ByVal value As String)
                Me("tISENTO") = value
            End Set
        End Property

        Public Property tISS() As String
            Get
                Return If(IsNull("tISS"), Nothing, CStr(Me("tISS")))
            End Get
            Set(ByVal value As String)
                Me("tISS") = value
            End Set
        End Property

        Public Property tNTrib() As String
            Get
                Return If(IsNull("tNTrib"), Nothing, CStr(Me("tNTrib")))
            End Get
            Set(ByVal value As String)
                Me("tNTrib") = value
            End Set
        End Property

        Public Property tOutro() As String
            Get
                Return If(IsNull("tOutro"), Nothing, CStr(Me("tOutro")))
            End Get
            Set(ByVal value As String)
                Me("tOutro") = value
            End Set
        End Property

        Public Property tOutroMeio() As String
            Get
                Return If(IsNull("tOutroMeio"), Nothing, CStr(Me("tOutroMeio")))
            End Get
            Set(ByVal value As String)
                Me("tOutroMeio") = value
            End Set
        End Property

        Public Property tSUBST() As String
            Get
                Return If(IsNull("tSUBST"), Nothing, CStr(Me("tSUBST")))
            End Get
            Set(ByVal value As String)
                Me("tSUBST") = value
            End Set
        End Property

        Public Property Vl_CupomFiscal() As String
            Get
                Return If(IsNull("Vl_CupomFiscal"), Nothing, CStr(Me("Vl_CupomFiscal")))
            End Get
            Set(ByVal value As String)
                Me("Vl_CupomFiscal") = value
            End Set
        End Property

        Public Property Vl_CupomFiscalCanc() As String
            Get
                Return If(IsNull("Vl_CupomFiscalCanc"), Nothing, CStr(Me("Vl_CupomFiscalCanc")))
            End Get
            Set(ByVal value As String)
                Me("Vl_CupomFiscalCanc") = value
            End Set
        End Property

        Public Property Vl_RecargaCelular() As String
            Get
                Return If(IsNull("Vl_RecargaCelular"), Nothing, CStr(Me("Vl_RecargaCelular")))
            End Get
            Set(ByVal value As String)
                Me("Vl_RecargaCelular") = value
            End Set
        End Property

        Public Property Vl_RecargaCelularCanc() As String
            Get
                Return If(IsNull("Vl_RecargaCelularCanc"), Nothing, CStr(Me("Vl_RecargaCelularCanc")))
            End Get
            Set(ByVal value As String)
                Me("Vl_RecargaCelularCanc") = value
            End Set
        End Property

        Public Property Vl_Total() As String
            Get
                Return If(IsNull("Vl_Total"), Nothing, CStr(Me("Vl_Total")))
            End Get
            Set(ByVal value As String)
                Me("Vl_Total") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table RelArqAuditoriaECF.</summary>
    Partial Public Class ZALSALIX_RelArqAuditoriaECFDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("RelArqAuditoriaECF")
            Columns.Add("CHAVE", GetType(String))
            Columns.Add("CNPJ_CONSUMIDOR", GetType(String))
            Columns.Add("CNPJCPF", GetType(String))
            Columns.Add("CODIGO", GetType(String))
            Columns.Add("ConteudoAnterior", GetType(String))
            Columns.Add("ConteudoAtual", GetType(String))
            Columns.Add("ConteudoCadastro", GetType(String))
            Columns.Add("COO", GetType(String))
            Columns.Add("CPF", GetType(String))
            Columns.Add("DATAHORA", GetType(String))
            Columns.Add("DataHoraAlteracao", GetType(String))
            Columns.Add("DataHoraProcessamentoSefaz", GetType(String))
            Columns.Add("DataHoraRecepcao", GetType(String))
            Columns.Add("DataMovimento", GetType(String))
            Columns.Add("DataMovimentoAte", GetType(String))
            Columns.Add("DESCRICAO", GetType(String))
            Columns.Add("DescricaoProduto", GetType(String))
            Columns.Add("ENDERECO", GetType(String))
            Columns.Add("EXTRATO", GetType(String))
            Columns.Add("Identificacao", GetType(String))
            Columns.Add("IE", GetType(String))
            Columns.Add("IM", GetType(String))
            Columns.Add("ImpostoAnterior", GetType(String))
            Columns.Add("ImpostoAtual", GetType(String))
            Columns.Add("Modelo", GetType(String))
            Columns.Add("Nome", GetType(String))
            Columns.Add("NOME_CONSUMIDOR", GetType(String))
            Columns.Add("NOME_FANTASIA", GetType(String))
            Columns.Add("NOME_RAZAOSOCIAL", GetType(String))
            Columns.Add("NomeArquivo", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("OBS_CONTRIBUINTE", GetType(String))
            Columns.Add("Produto", GetType(String))
            Columns.Add("ProtocoloSefaz", GetType(String))
            Columns.Add("QTDE", GetType(String))
            Columns.Add("QtdeCupomProcesadoSefaz", GetType(String))
            Columns.Add("QtdeRegistros", GetType(String))
            Columns.Add("SEQ_ITEM", GetType(String))
            Columns.Add("SeqRecepcao", GetType(String))
            Columns.Add("SERIE", GetType(String))
            Columns.Add("TIPODOCUMENTO", GetType(String))
            Columns.Add("UltimaMensagemSefaz", GetType(String))
            Columns.Add("UNIDADE", GetType(String))
            Columns.Add("UsuarioAlteracao", GetType(String))
            Columns.Add("VAL_ACRESCIMO", GetType(String))
            Columns.Add("VAL_DESCONTO", GetType(String))
            Columns.Add("VAL_DINHEIRO", GetType(String))
            Columns.Add("VAL_ITEM", GetType(String))
            Columns.Add("VAL_TOTAL_ITEM", GetType(String))
            Columns.Add("VAL_TOTAL_NF", GetType(String))
            Columns.Add("VAL_TR", GetType(String))
            Columns.Add("VAL_TRIBUTOS", GetType(String))
            Columns.Add("VAL_TROCO", GetType(String))
            Columns.Add("ValorItem", GetType(String))
            Columns.Add("ValorLiq", GetType(String))
        End Sub

        Public Function NewZALSALIX_RelArqAuditoriaECFRow() As ZALSALIX_RelArqAuditoriaECFRow
            Return CType(NewRow(), ZALSALIX_RelArqAuditoriaECFRow)
        End Function

        Public Sub AddZALSALIX_RelArqAuditoriaECFRow(ByVal row As ZALSALIX_RelArqAuditoriaECFRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_RelArqAuditoriaECFRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_RelArqAuditoriaECFRow)
        End Function
    End Class

    ''' <summary>A row of RelArqAuditoriaECF; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_RelArqAuditoriaECFRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CHAVE() As String
            Get
                Return If(IsNull("CHAVE"), Nothing, CStr(Me("CHAVE")))
            End Get
            Set(ByVal value As String)
                Me("CHAVE") = value
            End Set
        End Property

        Public Property CNPJ_CONSUMIDOR() As String
            Get
                Return If(IsNull("CNPJ_CONSUMIDOR"), Nothing, CStr(Me("CNPJ_CONSUMIDOR")))
            End Get
            Set(ByVal value As String)
                Me("CNPJ_CONSUMIDOR") = value
            End Set
        End Property

        Public Property CNPJCPF() As String
            Get
                Return If(IsNull("CNPJCPF"), Nothing, CStr(Me("CNPJCPF")))
            End Get
            Set(ByVal value As String)
                Me("CNPJCPF") = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Return If(IsNull("CODIGO"), Nothing, CStr(Me("CODIGO")))
            End Get
            Set(ByVal value As String)
                Me("CODIGO") = value
            End Set
        End Property

        Public Property ConteudoAnterior() As String
            Get
                Return If(IsNull("ConteudoAnterior"), Nothing, CStr(Me("ConteudoAnterior")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoAnterior") = value
            End Set
        End Property

        Public Property ConteudoAtual() As String
            Get
                Return If(IsNull("ConteudoAtual"), Nothing, CStr(Me("ConteudoAtual")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoAtual") = value
            End Set
        End Property

        Public Property ConteudoCadastro() As String
            Get
                Return If(IsNull("ConteudoCadastro"), Nothing, CStr(Me("ConteudoCadastro")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoCadastro") = value
            End Set
        End Property

        Public Property COO() As String
            Get
                Return If(IsNull("COO"), Nothing, CStr(Me("COO")))
            End Get
            Set(ByVal value As String)
                Me("COO") = value
            End Set
        End Property

        Public Property CPF() As String
            Get
                Return If(IsNull("CPF"), Nothing, CStr(Me("CPF")))
            End Get
            Set(ByVal value As String)
                Me("CPF") = value
            End Set
        End Property

        Public Property DATAHORA() As String
            Get
                Return If(IsNull("DATAHORA"), Nothing, CStr(Me("DATAHORA")))
            End Get
            Set(ByVal value As String)
                Me("DATAHORA") = value
            End Set
        End Property

        Public Property DataHoraAlteracao() As String
            Get
                Return If(IsNull("DataHoraAlteracao"), Nothing, CStr(Me("DataHoraAlteracao")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraAlteracao") = value
            End Set
        End Property

        Public Property DataHoraProcessamentoSefaz() As String
            Get
                Return If(IsNull("DataHoraProcessamentoSefaz"), Nothing, CStr(Me("DataHoraProcessamentoSefaz")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraProcessamentoSefaz") = value
            End Set
        End Property

        Public Property DataHoraRecepcao() As String
            Get
                Return If(IsNull("DataHoraRecepcao"), Nothing, CStr(Me("DataHoraRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraRecepcao") = value
            End Set
        End Property

        Public Property DataMovimento() As String
            Get
                Return If(IsNull("DataMovimento"), Nothing, CStr(Me("DataMovimento")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimento") = value
            End Set
        End Property

        Public Property DataMovimentoAte() As String
            Get
                Return If(IsNull("DataMovimentoAte"), Nothing, CStr(Me("DataMovimentoAte")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimentoAte") = value
            End Set
        End Property

        Public Property DESCRICAO() As String
            Get
                Return If(IsNull("DESCRICAO"), Nothing, CStr(Me("DESCRICAO")))
            End Get
            Set(ByVal value As String)
                Me("DESCRICAO") = value
            End Set
        End Property

        Public Property DescricaoProduto() As String
            Get
                Return If(IsNull("DescricaoProduto"), Nothing, CStr(Me("DescricaoProduto")))
            End Get
            Set(ByVal value As String)
                Me("DescricaoProduto") = value
            End Set
        End Property

        Public Property ENDERECO() As String
            Get
                Return If(IsNull("ENDERECO"), Nothing, CStr(Me("ENDERECO")))
            End Get
            Set(ByVal value As String)
                Me("ENDERECO") = value
            End Set
        End Property

        Public Property EXTRATO() As String
            Get
                Return If(IsNull("EXTRATO"), Nothing, CStr(Me("EXTRATO")))
            End Get
            Set(ByVal value As String)
                Me("EXTRATO") = value
            End Set
        End Property

        Public Property Identificacao() As String
            Get
                Return If(IsNull("Identificacao"), Nothing, CStr(Me("Identificacao")))
            End Get
            Set(ByVal value As String)
                Me("Identificacao") = value
            End Set
        End Property

        Public Property IE() As String
            Get
                Return If(IsNull("IE"), Nothing, CStr(Me("IE")))
            End Get
            Set(ByVal value As String)
                Me("IE") = value
            End Set
        End Property

        Public Property IM() As String
            Get
                Return If(IsNull("IM"), Nothing, CStr(Me("IM")))
            End Get
            Set(ByVal value As String)
                Me("IM") = value
            End Set
        End Property

        Public Property ImpostoAnterior() As String
            Get
                Return If(IsNull("ImpostoAnterior"), Nothing, CStr(Me("ImpostoAnterior")))
            End Get
            Set(ByVal value As String)
                Me("ImpostoAnterior") = value
            End Set
        End Property

        Public Property ImpostoAtual() As String
            Get
                Return If(IsNull("ImpostoAtual"), Nothing, CStr(Me("ImpostoAtual")))
            End Get
            Set(ByVal value As String)
                Me("ImpostoAtual") = value
            End Set
        End Property

        Public Property Modelo() As String
            Get
                Return If(IsNull("Modelo"), Nothing, CStr(Me("Modelo")))
            End Get
            Set(ByVal value As String)
                Me("Modelo") = value
            End Set
        End Property

        Public Property Nome() As String
            Get
                Return If(IsNull("Nome"), Nothing, CStr(Me("Nome")))
            End Get
            Set(ByVal value As String)
                Me("Nome") = value
            End Set
        End Property

        Public Property NOME_CONSUMIDOR() As String
            Get
                Return If(IsNull("NOME_CONSUMIDOR"), Nothing, CStr(Me("NOME_CONSUMIDOR")))
            End Get
            Set(ByVal value As String)
                Me("NOME_CONSUMIDOR") = value
            End Set
        End Property

        Public Property NOME_FANTASIA() As String
            Get
                Return If(IsNull("NOME_FANTASIA"), Nothing, CStr(Me("NOME_FANTASIA")))
            End Get
            Set(ByVal value As String)
                Me("NOME_FANTASIA") = value
            End Set
        End Property

        Public Property NOME_RAZAOSOCIAL() As String
            Get
                Return If(IsNull("NOME_RAZAOSOCIAL"), Nothing, CStr(Me("NOME_RAZAOSOCIAL")))
            End Get
            Set(ByVal value As String)
                Me("NOME_RAZAOSOCIAL") = value
            End Set
        End Property

        Public Property NomeArquivo() As String
            Get
                Return If(IsNull("NomeArquivo"), Nothing, CStr(Me("NomeArquivo")))
            End Get
            Set(ByVal value As String)
                Me("NomeArquivo") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property OBS_CONTRIBUINTE() As String
            Get
                Return If(IsNull("OBS_CONTRIBUINTE"), Nothing, CStr(Me("OBS_CONTRIBUINTE")))
            End Get
            Set(ByVal value As String)
                Me("OBS_CONTRIBUINTE") = value
            End Set
        End Property

        Public Property Produto() As String
            Get
                Return If(IsNull("Produto"), Nothing, CStr(Me("Produto")))
            End Get
            Set(ByVal value As String)
                Me("Produto") = value
            End Set
        End Property

        Public Property ProtocoloSefaz() As String
            Get
                Return If(IsNull("ProtocoloSefaz"), Nothing, CStr(Me("ProtocoloSefaz")))
            End Get
            Set(ByVal value As String)
                Me("ProtocoloSefaz") = value
            End Set
        End Property

        Public Property QTDE() As String
            Get
                Return If(IsNull("QTDE"), Nothing, CStr(Me("QTDE")))
            End Get
            Set(ByVal value As String)
                Me("QTDE") = value
            End Set
        End Property

        Public Property QtdeCupomProcesadoSefaz() As String
            Get
                Return If(IsNull("QtdeCupomProcesadoSefaz"), Nothing, CStr(Me("QtdeCupomProcesadoSefaz")))
            End Get
            Set(ByVal value As String)
                Me("QtdeCupomProcesadoSefaz") = value
            End Set
        End Property

        Public Property QtdeRegistros() As String
            Get
                Return If(IsNull("QtdeRegistros"), Nothing, CStr(Me("QtdeRegistros")))
            End Get
            Set(ByVal value As String)
                Me("QtdeRegistros") = value
            End Set
        End Property

        Public Property SEQ_ITEM() As String
            Get
                Return If(IsNull("SEQ_ITEM"), Nothing, CStr(Me("SEQ_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("SEQ_ITEM") = value
            End Set
        End Property

        Public Property SeqRecepcao() As String
            Get
                Return If(IsNull("SeqRecepcao"), Nothing, CStr(Me("SeqRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("SeqRecepcao") = value
            End Set
        End Property

        Public Property SERIE() As String
            Get
                Return If(IsNull("SERIE"), Nothing, CStr(Me("SERIE")))
            End Get
            Set(ByVal value As String)
                Me("SERIE") = value
            End Set
        End Property

        Public Property TIPODOCUMENTO() As String
            Get
                Return If(IsNull("TIPODOCUMENTO"), Nothing, CStr(Me("TIPODOCUMENTO")))
            End Get
            Set(ByVal value As String)
                Me("TIPODOCUMENTO") = value
            End Set
        End Property

        Public Property UltimaMensagemSefaz() As String
            Get
                Return If(IsNull("UltimaMensagemSefaz"), Nothing, CStr(Me("UltimaMensagemSefaz")))
            End Get
            Set(ByVal value As String)
                Me("UltimaMensagemSefaz") = value
            End Set
        End Property

        Public Property UNIDADE() As String
            Get
                Return If(IsNull("UNIDADE"), Nothing, CStr(Me("UNIDADE")))
            End Get
            Set(ByVal value As String)
                Me("UNIDADE") = value
            End Set
        End Property

        Public Property UsuarioAlteracao() As String
            Get
                Return If(IsNull("UsuarioAlteracao"), Nothing, CStr(Me("UsuarioAlteracao")))
            End Get
            Set(ByVal value As String)
                Me("UsuarioAlteracao") = value
            End Set
        End Property

        Public Property VAL_ACRESCIMO() As String
            Get
                Return If(IsNull("VAL_ACRESCIMO"), Nothing, CStr(Me("VAL_ACRESCIMO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_ACRESCIMO") = value
            End Set
        End Property

        Public Property VAL_DESCONTO() As String
            Get
                Return If(IsNull("VAL_DESCONTO"), Nothing, CStr(Me("VAL_DESCONTO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_DESCONTO") = value
            End Set
        End Property

        Public Property VAL_DINHEIRO() As String
            Get
                Return If(IsNull("VAL_DINHEIRO"), Nothing, CStr(Me("VAL_DINHEIRO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_DINHEIRO") = value
            End Set
        End Property

        Public Property VAL_ITEM() As String
            Get
                Return If(IsNull("VAL_ITEM"), Nothing, CStr(Me("VAL_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("VAL_ITEM") = value
            End Set
        End Property

        Public Property VAL_TOTAL_ITEM() As String
            Get
                Return If(IsNull("VAL_TOTAL_ITEM"), Nothing, CStr(Me("VAL_TOTAL_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TOTAL_ITEM") = value
            End Set
        End Property

        Public Property VAL_TOTAL_NF() As String
            Get
                Return If(IsNull("VAL_TOTAL_NF"), Nothing, CStr(Me("VAL_TOTAL_NF")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TOTAL_NF") = value
            End Set
        End Property

        Public Property VAL_TR() As String
            Get
                Return If(IsNull("VAL_TR"), Nothing, CStr(Me("VAL_TR")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TR") = value
            End Set
        End Property

        Public Property VAL_TRIBUTOS() As String
            Get
                Return If(IsNull("VAL_TRIBUTOS"), Nothing, CStr(Me("VAL_TRIBUTOS")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TRIBUTOS") = value
            End Set
        End Property

        Public Property VAL_TROCO() As String
            Get
                Return If(IsNull("VAL_TROCO"), Nothing, CStr(Me("VAL_TROCO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TROCO") = value
            End Set
        End Property

        Public Property ValorItem() As String
            Get
                Return If(IsNull("ValorItem"), Nothing, CStr(Me("ValorItem")))
            End Get
            Set(ByVal value As String)
                Me("ValorItem") = value
            End Set
        End Property

        Public Property ValorLiq() As String
            Get
                Return If(IsNull("ValorLiq"), Nothing, CStr(Me("ValorLiq")))
            End Get
            Set(ByVal value As String)
                Me("ValorLiq") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table relatorio.</summary>
    Partial Public Class ZALSALIX_relatorioDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("relatorio")
            Columns.Add("codigoacesso", GetType(String))
            Columns.Add("ComGrandTotal", GetType(String))
            Columns.Add("COO", GetType(String))
            Columns.Add("CRZ", GetType(String))
            Columns.Add("d1", GetType(String))
            Columns.Add("d10", GetType(String))
            Columns.Add("d11", GetType(String))
            Columns.Add("d12", GetType(String))
            Columns.Add("d13", GetType(String))
            Columns.Add("d14", GetType(String))
            Columns.Add("d15", GetType(String))
            Columns.Add("d16", GetType(String))
            Columns.Add("d17", GetType(String))
            Columns.Add("d18", GetType(String))
            Columns.Add("d19", GetType(String))
            Columns.Add("d2", GetType(String))
            Columns.Add("d20", GetType(String))
            Columns.Add("d21", GetType(String))
            Columns.Add("d22", GetType(String))
            Columns.Add("d23", GetType(String))
            Columns.Add("d24", GetType(String))
            Columns.Add("d25", GetType(String))
            Columns.Add("d26", GetType(String))
            Columns.Add("d27", GetType(String))
            Columns.Add("d28", GetType(String))
            Columns.Add("d29", GetType(String))
            Columns.Add("d3", GetType(String))
            Columns.Add("d30", GetType(String))
            Columns.Add("d31", GetType(String))
            Columns.Add("d4", GetType(String))
            Columns.Add("d5", GetType(String))
            Columns.Add("d6", GetType(String))
            Columns.Add("d7", GetType(String))
            Columns.Add("d8", GetType(String))
            Columns.Add("d9", GetType(String))
            Columns.Add("data", GetType(String))
            Columns.Add("DataEmissao", GetType(String))
            Columns.Add("DataMovimento", GetType(String))
            Columns.Add("Descricao", GetType(String))
            Columns.Add("ECF", GetType(String))
            Columns.Add("FaixasAusentes", GetType(String))
            Columns.Add("Final", GetType(String))
            Columns.Add("Identificacao", GetType(String))
            Columns.Add("IndicadorCancel", GetType(String))
            Columns.Add("Inicial", GetType(String))
            Columns.Add("Microcomputador", GetType(String))
            Columns.Add("modelo", GetType(String))
            Columns.Add("Nome", GetType(String))
            Columns.Add("NomeArquivo", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("NSerieSAT", GetType(String))
            Columns.Add("obs", GetType(String))
            Columns.Add("obs1", GetType(String))
            Columns.Add("obs2", GetType(String))
            Columns.Add("PDV", GetType(String))
            Columns.Add("PrimeiroCFe", GetType(String))
            Columns.Add("Produto", GetType(String))
            Columns.Add("qtde", GetType(String))
            Columns.Add("Qtde_Canc", GetType(String))
            Columns.Add("QtdeRegistros", GetType(String))
            Columns.Add("SeqRecepcao", GetType(String))
            Columns.Add("SequencialItem", GetType(String))
            Columns.Add("Status", GetType(String))
            Columns.Add("Totalizador", GetType(String))
            Columns.Add("UltimoCFeAnterior", GetType(String))
            Columns.Add("Unidade", GetType(String))
            Columns.Add("valor", GetType(String))
            Columns.Add("valor2", GetType(String))
            Columns.Add("valor3", GetType(String))
            Columns.Add("valor4", GetType(String))
            Columns.Add("valor5", GetType(String))
            Columns.Add("valor6", GetType(String))
            Columns.Add("valor7", GetType(String))
            Columns.Add("valor8", GetType(String))
            Columns.Add("valor9", GetType(String))
            Columns.Add("ValorItem", GetType(String))
            Columns.Add("valuni", GetType(String))
            Columns.Add("Vl_CupomFiscal", GetType(String))
            Columns.Add("Vl_CupomFiscalCanc", GetType(String))
            Columns.Add("Vl_RecargaCelular", GetType(String))
            Columns.Add("Vl_RecargaCelularCanc", GetType(String))
            Columns.Add("Vl_Total", GetType(String))
        End Sub

        Public Function NewZALSALIX_relatorioRow() As ZALSALIX_relatorioRow
            Return CType(NewRow(), ZALSALIX_relatorioRow)
        End Function

        Public Sub AddZALSALIX_relatorioRow(ByVal row As ZALSALIX_relatorioRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_relatorioRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_relatorioRow)
        End Function
    End Class

    ''' <summary>A row of relatorio; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_relatorioRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property codigoacesso() As String
            Get
                Return If(IsNull("codigoacesso"), Nothing, CStr(Me("codigoacesso")))
            End Get
            Set(ByVal value As String)
                Me("codigoacesso") = value
            End Set
        End Property

        Public Property ComGrandTotal() As String
            Get
                Return If(IsNull("ComGrandTotal"), Nothing, CStr(Me("ComGrandTotal")))
            End Get
            Set(ByVal value As String)
                Me("ComGrandTotal") = value
            End Set
        End Property

        Public Property COO() As String
            Get
                Return If(IsNull("COO"), Nothing, CStr(Me("COO")))
            End Get
            Set(ByVal value As String)
                Me("COO") = value
            End Set
        End Property

        Public Property CRZ() As String
            Get
                Return If(IsNull("CRZ"), Nothing, CStr(Me("CRZ")))
            End Get
            Set(ByVal value As String)
                Me("CRZ") = value
            End Set
        End Property

        Public Property d1() As String
            Get
                Return If(IsNull("d1"), Nothing, CStr(Me("d1")))
            End Get
            Set(ByVal value As String)
                Me("d1") = value
            End Set
        End Property

        Public Property d10() As String
            Get
                Return If(IsNull("d10"), Nothing, CStr(Me("d10")))
            End Get
            Set(ByVal value As String)
                Me("d10") = value
            End Set
        End Property

        Public Property d11() As String
            Get
                Return If(IsNull("d11"), Nothing, CStr(Me("d11")))
            End Get
            Set(ByVal value As String)
                Me("d11") = value
            End Set
        End Property

        Public Property d12() As String
            Get
                Return If(IsNull("d12"), Nothing, CStr(Me("d12")))
            End Get
            Set(ByVal value As String)
                Me("d12") = value
            End Set
        End Property

        Public Property d13() As String
            Get
                Return If(IsNull("d13"), Nothing, CStr(Me("d13")))
            End Get
            Set(ByVal value As String)
                Me("d13") = value
            End Set
        End Property

        Public Property d14() As String
            Get
                Return If(IsNull("d14"), Nothing, CStr(Me("d14")))
            End Get
            Set(ByVal value As String)
                Me("d14") = value
            End Set
        End Property

        Public Property d15() As String
            Get
                Return If(IsNull("d15"), Nothing, CStr(Me("d15")))
            End Get
            Set(ByVal value As String)
                Me("d15") = value
            End Set
        End Property

        Public Property d16() As String
            Get
                Return If(IsNull("d16"), Nothing, CStr(Me("d16")))
            End Get
            Set(ByVal value As String)
                Me("d16") = value
            End Set
        End Property

        Public Property d17() As String
            Get
                Return If(IsNull("d17"), Nothing, CStr(Me("d17")))
            End Get
            Set(ByVal value As String)
                Me("d17") = value
            End Set
        End Property

        Public Property d18() As String
            Get
                Return If(IsNull("d18"), Nothing, CStr(Me("d18")))
            End Get
            Set(ByVal value As String)
                Me("d18") = value
            End Set
        End Property

        Public Property d19() As String
            Get
                Return If(IsNull("d19"), Nothing, CStr(Me("d19")))
            End Get
            Set(ByVal value As String)
                Me("d19") = value
            End Set
        End Property

        Public Property d2() As String
            Get
                Return If(IsNull("d2"), Nothing, CStr(Me("d2")))
            End Get
            Set(ByVal value As String)
                Me("d2") = value
            End Set
        End Property

        Public Property d20() As String
            Get
                Return If(IsNull("d20"), Nothing, CStr(Me("d20")))
            End Get
            Set(ByVal value As String)
                Me("d20") = value
            End Set
        End Property

        Public Property d21() As String
            Get
                Return If(IsNull("d21"), Nothing, CStr(Me("d21")))
            End Get
            Set(ByVal value As String)
                Me("d21") = value
            End Set
        End Property

        Public Property d22() As String
            Get
                Return If(IsNull("d22"), Nothing, CStr(Me("d22")))
            End Get
            Set(ByVal value As String)
                Me("d22") = value
            End Set
        End Property

        Public Property d23() As String
            Get
                Return If(IsNull("d23"), Nothing, CStr(Me("d23")))
            End Get
            Set(ByVal value As String)
                Me("d23") = value
            End Set
        End Property

        Public Property d24() As String
            Get
                Return If(IsNull("d24"), Nothing, CStr(Me("d24")))
            End Get
            Set(ByVal value As String)
                Me("d24") = value
            End Set
        End Property

        Public Property d25() As String
            Get
                Return If(IsNull("d25"), Nothing, CStr(Me("d25")))
            End Get
            Set(ByVal value As String)
                Me("d25") = value
            End Set
        End Property

        Public Property d26() As String
            Get
                Return If(IsNull("d26"), Nothing, CStr(Me("d26")))
            End Get
            Set(ByVal value As String)
                Me("d26") = value
            End Set
        End Property

        Public Property d27() As String
            Get
                Return If(IsNull("d27"), Nothing, CStr(Me("d27")))
            End Get
            Set(ByVal value As String)
                Me("d27") = value
            End Set
        End Property

        Public Property d28() As String
            Get
                Return If(IsNull("d28"), Nothing, CStr(Me("d28")))
            End Get
            Set(ByVal value As String)
                Me("d28") = value
            End Set
        End Property

        Public Property d29() As String
            Get
                Return If(IsNull("d29"), Nothing, CStr(Me("d29")))
            End Get
            Set(ByVal value As String)
                Me("d29") = value
            End Set
        End Property

        Public Property d3() As String
            Get
                Return If(IsNull("d3"), Nothing, CStr(Me("d3")))
            End Get
            Set(ByVal value As String)
                Me("d3") = value
            End Set
        End Property

        Public Property d30() As String
            Get
                Return If(IsNull("d30"), Nothing, CStr(Me("d30")))
            End Get
            Set(ByVal value As String)
                Me("d30") = value
            End Set
        End Property

        Public Property d31() As String
            Get
                Return If(IsNull("d31"), Nothing, CStr(Me("d31")))
            End Get
            Set(ByVal value As String)
                Me("d31") = value
            End Set
        End Property

        Public Property d4() As String
            Get
                Return If(IsNull("d4"), Nothing, CStr(Me("d4")))
            End Get
            Set(ByVal value As String)
                Me("d4") = value
            End Set
        End Property

        Public Property d5() As String
            Get
                Return If(IsNull("d5"), Nothing, CStr(Me("d5")))
            End Get
            Set(ByVal value As String)
                Me("d5") = value
            End Set
        End Property

        Public Property d6() As String
            Get
                Return If(IsNull("d6"), Nothing, CStr(Me("d6")))
            End Get
            Set(ByVal value As String)
                Me("d6") = value
            End Set
        End Property

        Public Property d7() As String
            Get
                Return If(IsNull("d7"), Nothing, CStr(Me("d7")))
            End Get
            Set(ByVal value As String)
                Me("d7") = value
            End Set
        End Property

        Public Property d8() As String
            Get
                Return If(IsNull("d8"), Nothing, CStr(Me("d8")))
            End Get
            Set(ByVal value As String)
                Me("d8") = value
            End Set
        End Property

        Public Property d9() As String
            Get
                Return If(IsNull("d9"), Nothing, CStr(Me("d9")))
            End Get
            Set(ByVal value As String)
                Me("d9") = value
            End Set
        End Property

        Public Property data() As String
            Get
                Return If(IsNull("data"), Nothing, CStr(Me("data")))
            End Get
            Set(ByVal value As String)
                Me("data") = value
            End Set
        End Property

        Public Property DataEmissao() As String
            Get
                Return If(IsNull("DataEmissao"), Nothing, CStr(Me("DataEmissao")))
            End Get
            Set(ByVal value As String)
                Me("DataEmissao") = value
            End Set
        End Property

        Public Property DataMovimento() As String
            Get
                Return If(IsNull("DataMovimento"), Nothing, CStr(Me("DataMovimento")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimento") = value
            End Set
        End Property

        Public Property Descricao() As String
            Get
                Return If(IsNull("Descricao"), Nothing, CStr(Me("Descricao")))
            End Get
            Set(ByVal value As String)
                Me("Descricao") = value
            End Set
        End Property

        Public Property ECF() As String
            Get
                Return If(IsNull("ECF"), Nothing, CStr(Me("ECF")))
            End Get
            Set(ByVal value As String)
                Me("ECF") = value
            End Set
        End Property

        Public Property FaixasAusentes() As String
            Get
                Return If(IsNull("FaixasAusentes"), Nothing, CStr(Me("FaixasAusentes")))
            End Get
            Set(ByVal value As String)
                Me("FaixasAusentes") = value
            End Set
        End Property

        Public Property Final() As String
            Get
                Return If(IsNull("Final"), Nothing, CStr(Me("Final")))
            End Get
            Set(ByVal value As String)
                Me("Final") = value
            End Set
        End Property

        Public Property Identificacao() As String
            Get
                Return If(IsNull("Identificacao"), Nothing, CStr(Me("Identificacao")))
            End Get
            Set(ByVal value As String)
                Me("Identificacao") = value
            End Set
        End Property

        Public Property IndicadorCancel() As String
            Get
                Return If(IsNull("IndicadorCancel"), Nothing, CStr(Me("IndicadorCancel")))
            End Get
            Set(ByVal value As String)
                Me("IndicadorCancel") = value
            End Set
        End Property

        Public Property Inicial() As String
            Get
                Return If(IsNull("Inicial"), Nothing, CStr(Me("Inicial")))
            End Get
            Set(ByVal value As String)
                Me("Inicial") = value
            End Set
        End Property

        Public Property Microcomputador() As String
            Get
                Return If(IsNull("Microcomputador"), Nothing, CStr(Me("Microcomputador")))
            End Get
            Set(ByVal value As String)
                Me("Microcomputador") = value
            End Set
        End Property

        Public Property modelo() As String
            Get
                Return If(IsNull("modelo"), Nothing, CStr(Me("modelo")))
            End Get
            Set(ByVal value As String)
                Me("modelo") = value
            End Set
        End Property

        Public Property Nome() As String
            Get
                Return If(IsNull("Nome"), Nothing, CStr(Me("Nome")))
            End Get
            Set(ByVal value As String)
                Me("Nome") = value
            End Set
        End Property

        Public Property NomeArquivo() As String
            Get
                Return If(IsNull("NomeArquivo"), Nothing, CStr(Me("NomeArquivo")))
            End Get
            Set(ByVal value As String)
                Me("NomeArquivo") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property NSerieSAT() As String
            Get
                Return If(IsNull("NSerieSAT"), Nothing, CStr(Me("NSerieSAT")))
            End Get
            Set(ByVal value As String)
                Me("NSerieSAT") = value
            End Set
        End Property

        Public Property obs() As String
            Get
                Return If(IsNull("obs"), Nothing, CStr(Me("obs")))
            End Get
            Set(ByVal value As String)
                Me("obs") = value
            End Set
        End Property

        Public Property obs1() As String
            Get
                Return If(IsNull("obs1"), Nothing, CStr(Me("obs1")))
            End Get
            Set(ByVal value As String)
                Me("obs1") = value
            End Set
        End Property

        Public Property obs2() As String
            Get
                Return If(IsNull("obs2"), Nothing, CStr(Me("obs2")))
            End Get
            Set(ByVal value As String)
                Me("obs2") = value
            End Set
        End Property

        Public Property PDV() As String
            Get
                Return If(IsNull("PDV"), Nothing, CStr(Me("PDV")))
            End Get
            Set(ByVal value As String)
                Me("PDV") = value
            End Set
        End Property

        Public Property PrimeiroCFe() As String
            Get
                Return If(IsNull("PrimeiroCFe"), Nothing, CStr(Me("PrimeiroCFe")))
            End Get
            Set(ByVal value As String)
                Me("PrimeiroCFe") = value
            End Set
        End Property

        Public Property Produto() As String
            Get
                Return If(IsNull("Produto"), Nothing, CStr(Me("Produto")))
            End Get
            Set(ByVal value As String)
                Me("Produto") = value
            End Set
        End Property

        Public Property qtde() As String
            Get
                Return If(IsNull("qtde"), Nothing, CStr(Me("qtde")))
            End Get
            Set(ByVal value As String)
                Me("qtde") = value
            End Set
        End Property

        Public Property Qtde_Canc() As String
            Get
                Return If(IsNull("Qtde_Canc"), Nothing, CStr(Me("Qtde_Canc")))
            End Get
            Set(ByVal value As String)
                Me("Qtde_Canc") = value
            End Set
        End Property

        Public Property QtdeRegistros() As String
            Get
                Return If(IsNull("QtdeRegistros"), Nothing, CStr(Me("QtdeRegistros")))
            End Get
            Set(ByVal value As String)
                Me("QtdeRegistros") = value
            End Set
        End Property

        Public Property SeqRecepcao() As String
            Get
                Return If(IsNull("SeqRecepcao"), Nothing, CStr(Me("SeqRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("SeqRecepcao") = value
            End Set
        End Property

        Public Property SequencialItem() As String
            Get
                Return If(IsNull("SequencialItem"), Nothing, CStr(Me("SequencialItem")))
            End Get
            Set(ByVal value As String)
                Me("SequencialItem") = value
            End Set
        End Property

        Public Property Status() As String
            Get
                Return If(IsNull("Status"), Nothing, CStr(Me("Status")))
            End Get
            Set(ByVal value As String)
                Me("Status") = value
            End Set
        End Property

        Public Property Totalizador() As String
            Get
                Return If(IsNull("Totalizador"), Nothing, CStr(Me("Totalizador")))
            End Get
            Set(ByVal value As String)
                Me("Totalizador") = value
            End Set
        End Property

        Public Property UltimoCFeAnterior() As String
            Get
                Return If(IsNull("UltimoCFeAnterior"), Nothing, CStr(Me("UltimoCFeAnterior")))
            End Get
            Set(ByVal value As String)
                Me("UltimoCFeAnterior") = value
            End Set
        End Property

        Public Property Unidade() As String
            Get
                Return If(IsNull("Unidade"), Nothing, CStr(Me("Unidade")))
            End Get
            Set(ByVal value As String)
                Me("Unidade") = value
            End Set
        End Property

        Public Property valor() As String
            Get
                Return If(IsNull("valor"), Nothing, CStr(Me("valor")))
            End Get
            Set(ByVal value As String)
                Me("valor") = value
            End Set
        End Property

        Public Property valor2() As String
            Get
                Return If(IsNull("valor2"), Nothing, CStr(Me("valor2")))
            End Get
            Set(ByVal value As String)
                Me("valor2") = value
            End Set
        End Property

        Public Property valor3() As String
            Get
                Return If(IsNull("valor3"), Nothing, CStr(Me("valor3")))
            End Get
            Set(ByVal value As String)
                Me("valor3") = value
            End Set
        End Property

        Public Property valor4() As String
            Get
                Return If(IsNull("valor4"), Nothing, CStr(Me("valor4")))
            End Get
            Set(ByVal value As String)
                Me("valor4") = value
            End Set
        End Property

        Public Property valor5() As String
            Get
                Return If(IsNull("valor5"), Nothing, CStr(Me("valor5")))
            End Get
            Set(ByVal value As String)
                Me("valor5") = value
            End Set
        End Property

        Public Property valor6() As String
            Get
                Return If(IsNull("valor6"), Nothing, CStr(Me("valor6")))
            End Get
            Set(ByVal value As String)
                Me("valor6") = value
            End Set
        End Property

        Public Property valor7() As String
            Get
                Return If(IsNull("valor7"), Nothing, CStr(Me("valor7")))
            End Get
            Set(ByVal value As String)
                Me("valor7") = value
            End Set
        End Property

        Public Property valor8() As String
            Get
                Return If(IsNull("valor8"), Nothing, CStr(Me("valor8")))
            End Get
            Set(ByVal value As String)
                Me("valor8") = value
            End Set
        End Property

        Public Property valor9() As String
            Get
                Return If(IsNull("valor9"), Nothing, CStr(Me("valor9")))
            End Get
            Set(ByVal value As String)
                Me("valor9") = value
            End Set
        End Property

        Public Property ValorItem() As String
            Get
                Return If(IsNull("ValorItem"), Nothing, CStr(Me("ValorItem")))
            End Get
            Set(ByVal value As String)
                Me("ValorItem") = value
            End Set
        End Property

        Public Property valuni() As String
            Get
                Return If(IsNull("valuni"), Nothing, CStr(Me("valuni")))
            End Get
            Set(ByVal value As String)
                Me("valuni") = value
            End Set
        End Property

        Public Property Vl_CupomFiscal() As String
            Get
                Return If(IsNull("Vl_CupomFiscal"), Nothing, CStr(Me("Vl_CupomFiscal")))
            End Get
            Set(ByVal value As String)
                Me("Vl_CupomFiscal") = value
            End Set
        End Property

        Public Property Vl_CupomFiscalCanc() As String
            Get
                Return If(IsNull("Vl_CupomFiscalCanc"), Nothing, CStr(Me("Vl_CupomFiscalCanc")))
            End Get
            Set(ByVal value As String)
                Me("Vl_CupomFiscalCanc") = value
            End Set
        End Property

        Public Property Vl_RecargaCelular() As String
            Get
                Return If(IsNull("Vl_RecargaCelular"), Nothing, CStr(Me("Vl_RecargaCelular")))
            End Get
            Set(ByVal value As String)
                Me("Vl_RecargaCelular") = value
            End Set
        End Property

        Public Property Vl_RecargaCelularCanc() As String
            Get
                Return If(IsNull("Vl_RecargaCelularCanc"), Nothing, CStr(Me("Vl_RecargaCelularCanc")))
            End Get
            Set(ByVal value As String)
                Me("Vl_RecargaCelularCanc") = value
            End Set
        End Property

        Public Property Vl_Total() As String
            Get
                Return If(IsNull("Vl_Total"), Nothing, CStr(Me("Vl_Total")))
            End Get
            Set(ByVal value As String)
                Me("Vl_Total") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table RelECFcomProtocolo.</summary>
    Partial Public Class ZALSALIX_RelECFcomProtocoloDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("RelECFcomProtocolo")
            Columns.Add("CHAVE", GetType(String))
            Columns.Add("CNPJ_CONSUMIDOR", GetType(String))
            Columns.Add("CNPJCPF", GetType(String))
            Columns.Add("CODIGO", GetType(String))
            Columns.Add("ConteudoAnterior", GetType(String))
            Columns.Add("ConteudoAtual", GetType(String))
            Columns.Add("ConteudoCadastro", GetType(String))
            Columns.Add("COO", GetType(String))
            Columns.Add("CPF", GetType(String))
            Columns.Add("DATAHORA", GetType(String))
            Columns.Add("DataHoraAlteracao", GetType(String))
            Columns.Add("DataHoraProcessamentoSefaz", GetType(String))
            Columns.Add("DataHoraRecepcao", GetType(String))
            Columns.Add("DataMovimento", GetType(String))
            Columns.Add("DataMovimentoAte", GetType(String))
            Columns.Add("DESCRICAO", GetType(String))
            Columns.Add("DescricaoProduto", GetType(String))
            Columns.Add("ENDERECO", GetType(String))
            Columns.Add("EXTRATO", GetType(String))
            Columns.Add("Identificacao", GetType(String))
            Columns.Add("IE", GetType(String))
            Columns.Add("IM", GetType(String))
            Columns.Add("ImpostoAnterior", GetType(String))
            Columns.Add("ImpostoAtual", GetType(String))
            Columns.Add("Modelo", GetType(String))
            Columns.Add("Nome", GetType(String))
            Columns.Add("NOME_CONSUMIDOR", GetType(String))
            Columns.Add("NOME_FANTASIA", GetType(String))
            Columns.Add("NOME_RAZAOSOCIAL", GetType(String))
            Columns.Add("NomeArquivo", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("OBS_CONTRIBUINTE", GetType(String))
            Columns.Add("Produto", GetType(String))
            Columns.Add("ProtocoloSefaz", GetType(String))
            Columns.Add("QTDE", GetType(String))
            Columns.Add("QtdeCupomProcesadoSefaz", GetType(String))
            Columns.Add("QtdeRegistros", GetType(String))
            Columns.Add("SEQ_ITEM", GetType(String))
            Columns.Add("SeqRecepcao", GetType(String))
            Columns.Add("SERIE", GetType(String))
            Columns.Add("TIPODOCUMENTO", GetType(String))
            Columns.Add("UltimaMensagemSefaz", GetType(String))
            Columns.Add("UNIDADE", GetType(String))
            Columns.Add("UsuarioAlteracao", GetType(String))
            Columns.Add("VAL_ACRESCIMO", GetType(String))
            Columns.Add("VAL_DESCONTO", GetType(String))
            Columns.Add("VAL_DINHEIRO", GetType(String))
            Columns.Add("VAL_ITEM", GetType(String))
            Columns.Add("VAL_TOTAL_ITEM", GetType(String))
            Columns.Add("VAL_TOTAL_NF", GetType(String))
            Columns.Add("VAL_TR", GetType(String))
            Columns.Add("VAL_TRIBUTOS", GetType(String))
            Columns.Add("VAL_TROCO", GetType(String))
            Columns.Add("ValorItem", GetType(String))
            Columns.Add("ValorLiq", GetType(String))
        End Sub

        Public Function NewZALSALIX_RelECFcomProtocoloRow() As ZALSALIX_RelECFcomProtocoloRow
            Return CType(NewRow(), ZALSALIX_RelECFcomProtocoloRow)
        End Function

        Public Sub AddZALSALIX_RelECFcomProtocoloRow(ByVal row As ZALSALIX_RelECFcomProtocoloRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_RelECFcomProtocoloRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_RelECFcomProtocoloRow)
        End Function
    End Class

    ''' <summary>A row of RelECFcomProtocolo; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_RelECFcomProtocoloRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CHAVE() As String
            Get
                Return If(IsNull("CHAVE"), Nothing, CStr(Me("CHAVE")))
            End Get
            Set(ByVal value As String)
                Me("CHAVE") = value
            End Set
        End Property

        Public Property CNPJ_CONSUMIDOR() As String
            Get
                Return If(IsNull("CNPJ_CONSUMIDOR"), Nothing, CStr(Me("CNPJ_CONSUMIDOR")))
            End Get
            Set(ByVal value As String)
                Me("CNPJ_CONSUMIDOR") = value
            End Set
        End Property

        Public Property CNPJCPF() As String
            Get
                Return If(IsNull("CNPJCPF"), Nothing, CStr(Me("CNPJCPF")))
            End Get
            Set(ByVal value As String)
                Me("CNPJCPF") = value
            End Set
        End Property

        Public Property CODIGO() As String
            Get
                Return If(IsNull("CODIGO"), Nothing, CStr(Me("CODIGO")))
            End Get
            Set(ByVal value As String)
                Me("CODIGO") = value
            End Set
        End Property

        Public Property ConteudoAnterior() As String
            Get
                Return If(IsNull("ConteudoAnterior"), Nothing, CStr(Me("ConteudoAnterior")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoAnterior") = value
            End Set
        End Property

        Public Property ConteudoAtual() As String
            Get
                Return If(IsNull("ConteudoAtual"), Nothing, CStr(Me("ConteudoAtual")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoAtual") = value
            End Set
        End Property

        Public Property ConteudoCadastro() As String
            Get
                Return If(IsNull("ConteudoCadastro"), Nothing, CStr(Me("ConteudoCadastro")))
            End Get
            Set(ByVal value As String)
                Me("ConteudoCadastro") = value
            End Set
        End Property

        Public Property COO() As String
            Get
                Return If(IsNull("COO"), Nothing, CStr(Me("COO")))
            End Get
            Set(ByVal value As String)
                Me("COO") = value
            End Set
        End Property

        Public Property CPF() As String
            Get
                Return If(IsNull("CPF"), Nothing, CStr(Me("CPF")))
            End Get
            Set(ByVal value As String)
                Me("CPF") = value
            End Set
        End Property

        Public Property DATAHORA() As String
            Get
                Return If(IsNull("DATAHORA"), Nothing, CStr(Me("DATAHORA")))
            End Get
            Set(ByVal value As String)
                Me("DATAHORA") = value
            End Set
        End Property

        Public Property DataHoraAlteracao() As String
            Get
                Return If(IsNull("DataHoraAlteracao"), Nothing, CStr(Me("DataHoraAlteracao")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraAlteracao") = value
            End Set
        End Property

        Public Property DataHoraProcessamentoSefaz() As String
            Get
                Return If(IsNull("DataHoraProcessamentoSefaz"), Nothing, CStr(Me("DataHoraProcessamentoSefaz")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraProcessamentoSefaz") = value
            End Set
        End Property

        Public Property DataHoraRecepcao() As String
            Get
                Return If(IsNull("DataHoraRecepcao"), Nothing, CStr(Me("DataHoraRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("DataHoraRecepcao") = value
            End Set
        End Property

        Public Property DataMovimento() As String
            Get
                Return If(IsNull("DataMovimento"), Nothing, CStr(Me("DataMovimento")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimento") = value
            End Set
        End Property

        Public Property DataMovimentoAte() As String
            Get
                Return If(IsNull("DataMovimentoAte"), Nothing, CStr(Me("DataMovimentoAte")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimentoAte") = value
            End Set
        End Property

        Public Property DESCRICAO() As String
            Get
                Return If(IsNull("DESCRICAO"), Nothing, CStr(Me("DESCRICAO")))
            End Get
            Set(ByVal value As String)
                Me("DESCRICAO") = value
            End Set
        End Property

        Public Property DescricaoProduto() As String
            Get
                Return If(IsNull("DescricaoProduto"), Nothing, CStr(Me("DescricaoProduto")))
            End Get
            Set(ByVal value As String)
                Me("DescricaoProduto") = value
            End Set
        End Property

        Public Property ENDERECO() As String
            Get
                Return If(IsNull("ENDERECO"), Nothing, CStr(Me("ENDERECO")))
            End Get
            Set(ByVal value As String)
                Me("ENDERECO") = value
            End Set
        End Property

        Public Property EXTRATO() As String
            Get
                Return If(IsNull("EXTRATO"), Nothing, CStr(Me("EXTRATO")))
            End Get
            Set(ByVal value As String)
                Me("EXTRATO") = value
            End Set
        End Property

        Public Property Identificacao() As String
            Get
                Return If(IsNull("Identificacao"), Nothing, CStr(Me("Identificacao")))
            End Get
            Set(ByVal value As String)
                Me("Identificacao") = value
            End Set
        End Property

        Public Property IE() As String
            Get
                Return If(IsNull("IE"), Nothing, CStr(Me("IE")))
            End Get
            Set(ByVal value As String)
                Me("IE") = value
            End Set
        End Property

        Public Property IM() As String
            Get
                Return If(IsNull("IM"), Nothing, CStr(Me("IM")))
            End Get
            Set(ByVal value As String)
                Me("IM") = value
            End Set
        End Property

        Public Property ImpostoAnterior() As String
            Get
                Return If(IsNull("ImpostoAnterior"), Nothing, CStr(Me("ImpostoAnterior")))
            End Get
            Set(ByVal value As String)
                Me("ImpostoAnterior") = value
            End Set
        End Property

        Public Property ImpostoAtual() As String
            Get
                Return If(IsNull("ImpostoAtual"), Nothing, CStr(Me("ImpostoAtual")))
            End Get
            Set(ByVal value As String)
                Me("ImpostoAtual") = value
            End Set
        End Property

        Public Property Modelo() As String
            Get
                Return If(IsNull("Modelo"), Nothing, CStr(Me("Modelo")))
            End Get
            Set(ByVal value As String)
                Me("Modelo") = value
            End Set
        End Property

        Public Property Nome() As String
            Get
                Return If(IsNull("Nome"), Nothing, CStr(Me("Nome")))
            End Get
            Set(ByVal value As String)
                Me("Nome") = value
            End Set
        End Property

        Public Property NOME_CONSUMIDOR() As String
            Get
                Return If(IsNull("NOME_CONSUMIDOR"), Nothing, CStr(Me("NOME_CONSUMIDOR")))
            End Get
            Set(ByVal value As String)
                Me("NOME_CONSUMIDOR") = value
            End Set
        End Property

        Public Property NOME_FANTASIA() As String
            Get
                Return If(IsNull("NOME_FANTASIA"), Nothing, CStr(Me("NOME_FANTASIA")))
            End Get
            Set(ByVal value As String)
                Me("NOME_FANTASIA") = value
            End Set
        End Property

        Public Property NOME_RAZAOSOCIAL() As String
            Get
                Return If(IsNull("NOME_RAZAOSOCIAL"), Nothing, CStr(Me("NOME_RAZAOSOCIAL")))
            End Get
            Set(ByVal value As String)
                Me("NOME_RAZAOSOCIAL") = value
            End Set
        End Property

        Public Property NomeArquivo() As String
            Get
                Return If(IsNull("NomeArquivo"), Nothing, CStr(Me("NomeArquivo")))
            End Get
            Set(ByVal value As String)
                Me("NomeArquivo") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property OBS_CONTRIBUINTE() As String
            Get
                Return If(IsNull("OBS_CONTRIBUINTE"), Nothing, CStr(Me("OBS_CONTRIBUINTE")))
            End Get
            Set(ByVal value As String)
                Me("OBS_CONTRIBUINTE") = value
            End Set
        End Property

        Public Property Produto() As String
            Get
                Return If(IsNull("Produto"), Nothing, CStr(Me("Produto")))
            End Get
            Set(ByVal value As String)
                Me("Produto") = value
            End Set
        End Property

        Public Property ProtocoloSefaz() As String
            Get
                Return If(IsNull("ProtocoloSefaz"), Nothing, CStr(Me("ProtocoloSefaz")))
            End Get
            Set(ByVal value As String)
                Me("ProtocoloSefaz") = value
            End Set
        End Property

        Public Property QTDE() As String
            Get
                Return If(IsNull("QTDE"), Nothing, CStr(Me("QTDE")))
            End Get
            Set(ByVal value As String)
                Me("QTDE") = value
            End Set
        End Property

        Public Property QtdeCupomProcesadoSefaz() As String
            Get
                Return If(IsNull("QtdeCupomProcesadoSefaz"), Nothing, CStr(Me("QtdeCupomProcesadoSefaz")))
            End Get
            Set(ByVal value As String)
                Me("QtdeCupomProcesadoSefaz") = value
            End Set
        End Property

        Public Property QtdeRegistros() As String
            Get
                Return If(IsNull("QtdeRegistros"), Nothing, CStr(Me("QtdeRegistros")))
            End Get
            Set(ByVal value As String)
                Me("QtdeRegistros") = value
            End Set
        End Property

        Public Property SEQ_ITEM() As String
            Get
                Return If(IsNull("SEQ_ITEM"), Nothing, CStr(Me("SEQ_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("SEQ_ITEM") = value
            End Set
        End Property

        Public Property SeqRecepcao() As String
            Get
                Return If(IsNull("SeqRecepcao"), Nothing, CStr(Me("SeqRecepcao")))
            End Get
            Set(ByVal value As String)
                Me("SeqRecepcao") = value
            End Set
        End Property

        Public Property SERIE() As String
            Get
                Return If(IsNull("SERIE"), Nothing, CStr(Me("SERIE")))
            End Get
            Set(ByVal value As String)
                Me("SERIE") = value
            End Set
        End Property

        Public Property TIPODOCUMENTO() As String
            Get
                Return If(IsNull("TIPODOCUMENTO"), Nothing, CStr(Me("TIPODOCUMENTO")))
            End Get
            Set(ByVal value As String)
                Me("TIPODOCUMENTO") = value
            End Set
        End Property

        Public Property UltimaMensagemSefaz() As String
            Get
                Return If(IsNull("UltimaMensagemSefaz"), Nothing, CStr(Me("UltimaMensagemSefaz")))
            End Get
            Set(ByVal value As String)
                Me("UltimaMensagemSefaz") = value
            End Set
        End Property

        Public Property UNIDADE() As String
            Get
                Return If(IsNull("UNIDADE"), Nothing, CStr(Me("UNIDADE")))
            End Get
            Set(ByVal value As String)
                Me("UNIDADE") = value
            End Set
        End Property

        Public Property UsuarioAlteracao() As String
            Get
                Return If(IsNull("UsuarioAlteracao"), Nothing, CStr(Me("UsuarioAlteracao")))
            End Get
            Set(ByVal value As String)
                Me("UsuarioAlteracao") = value
            End Set
        End Property

        Public Property VAL_ACRESCIMO() As String
            Get
                Return If(IsNull("VAL_ACRESCIMO"), Nothing, CStr(Me("VAL_ACRESCIMO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_ACRESCIMO") = value
            End Set
        End Property

        Public Property VAL_DESCONTO() As String
            Get
                Return If(IsNull("VAL_DESCONTO"), Nothing, CStr(Me("VAL_DESCONTO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_DESCONTO") = value
            End Set
        End Property

        Public Property VAL_DINHEIRO() As String
            Get
                Return If(IsNull("VAL_DINHEIRO"), Nothing, CStr(Me("VAL_DINHEIRO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_DINHEIRO") = value
            End Set
        End Property

        Public Property VAL_ITEM() As String
            Get
                Return If(IsNull("VAL_ITEM"), Nothing, CStr(Me("VAL_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("VAL_ITEM") = value
            End Set
        End Property

        Public Property VAL_TOTAL_ITEM() As String
            Get
                Return If(IsNull("VAL_TOTAL_ITEM"), Nothing, CStr(Me("VAL_TOTAL_ITEM")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TOTAL_ITEM") = value
            End Set
        End Property

        Public Property VAL_TOTAL_NF() As String
            Get
                Return If(IsNull("VAL_TOTAL_NF"), Nothing, CStr(Me("VAL_TOTAL_NF")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TOTAL_NF") = value
            End Set
        End Property

        Public Property VAL_TR() As String
            Get
                Return If(IsNull("VAL_TR"), Nothing, CStr(Me("VAL_TR")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TR") = value
            End Set
        End Property

        Public Property VAL_TRIBUTOS() As String
            Get
                Return If(IsNull("VAL_TRIBUTOS"), Nothing, CStr(Me("VAL_TRIBUTOS")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TRIBUTOS") = value
            End Set
        End Property

        Public Property VAL_TROCO() As String
            Get
                Return If(IsNull("VAL_TROCO"), Nothing, CStr(Me("VAL_TROCO")))
            End Get
            Set(ByVal value As String)
                Me("VAL_TROCO") = value
            End Set
        End Property

        Public Property ValorItem() As String
            Get
                Return If(IsNull("ValorItem"), Nothing, CStr(Me("ValorItem")))
            End Get
            Set(ByVal value As String)
                Me("ValorItem") = value
            End Set
        End Property

        Public Property ValorLiq() As String
            Get
                Return If(IsNull("ValorLiq"), Nothing, CStr(Me("ValorLiq")))
            End Get
            Set(ByVal value As String)
                Me("ValorLiq") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table RelExpurgoXMLECF.</summary>
    Partial Public Class ZALSALIX_RelExpurgoXMLECFDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("RelExpurgoXMLECF")
            Columns.Add("DataMovimento", GetType(String))
            Columns.Add("NomeArquivoPasta", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("TipoArquivo", GetType(String))
        End Sub

        Public Function NewZALSALIX_RelExpurgoXMLECFRow() As ZALSALIX_RelExpurgoXMLECFRow
            Return CType(NewRow(), ZALSALIX_RelExpurgoXMLECFRow)
        End Function

        Public Sub AddZALSALIX_RelExpurgoXMLECFRow(ByVal row As ZALSALIX_RelExpurgoXMLECFRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_RelExpurgoXMLECFRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_RelExpurgoXMLECFRow)
        End Function
    End Class

    ''' <summary>A row of RelExpurgoXMLECF; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_RelExpurgoXMLECFRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DataMovimento() As String
            Get
                Return If(IsNull("DataMovimento"), Nothing, CStr(Me("DataMovimento")))
            End Get
            Set(ByVal value As String)
                Me("DataMovimento") = value
            End Set
        End Property

        Public Property NomeArquivoPasta() As String
            Get
                Return If(IsNull("NomeArquivoPasta"), Nothing, CStr(Me("NomeArquivoPasta")))
            End Get
            Set(ByVal value As String)
                Me("NomeArquivoPasta") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property TipoArquivo() As String
            Get
                Return If(IsNull("TipoArquivo"), Nothing, CStr(Me("TipoArquivo")))
            End Get
            Set(ByVal value As String)
                Me("TipoArquivo") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table RelNF.</summary>
    Partial Public Class ZALSALIX_RelNFDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("RelNF")
            Columns.Add("ChaveAcessoNFE", GetType(String))
            Columns.Add("CnpjCpf", GetType(String))
            Columns.Add("CST", GetType(String))
            Columns.Add("DataEmissao", GetType(String))
            Columns.Add("DataEntrada", GetType(String))
            Columns.Add("DataEntradaSaida", GetType(String))
            Columns.Add("DataSaida", GetType(String))
            Columns.Add("Descricao", GetType(String))
            Columns.Add("IESubst", GetType(String))
            Columns.Add("infAdProd", GetType(String))
            Columns.Add("Numero", GetType(String))
            Columns.Add("NumeroVolume", GetType(String))
            Columns.Add("ObsContribuinte", GetType(String))
            Columns.Add("ObsFisco", GetType(String))
            Columns.Add("RazaoSocial", GetType(String))
            Columns.Add("Serie", GetType(String))
            Columns.Add("TipoEntradaSaida", GetType(String))
            Columns.Add("TipoRegistro", GetType(String))
            Columns.Add("ValorTotal", GetType(String))
            Columns.Add("ValTot", GetType(String))
            Columns.Add("ValUni", GetType(String))
        End Sub

        Public Function NewZALSALIX_RelNFRow() As ZALSALIX_RelNFRow
            Return CType(NewRow(), ZALSALIX_RelNFRow)
        End Function

        Public Sub AddZALSALIX_RelNFRow(ByVal row As ZALSALIX_RelNFRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_RelNFRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_RelNFRow)
        End Function
    End Class

    ''' <summary>A row of RelNF; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_RelNFRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ChaveAcessoNFE() As String
            Get
                Return If(IsNull("ChaveAcessoNFE"), Nothing, CStr(Me("ChaveAcessoNFE")))
            End Get
            Set(ByVal value As String)
                Me("ChaveAcessoNFE") = value
            End Set
        End Property

        Public Property CnpjCpf() As String
            Get
                Return If(IsNull("CnpjCpf"), Nothing, CStr(Me("CnpjCpf")))
            End Get
            Set(ByVal value As String)
                Me("CnpjCpf") = value
            End Set
        End Property

        Public Property CST() As String
            Get
                Return If(IsNull("CST"), Nothing, CStr(Me("CST")))
            End Get
            Set(ByVal value As String)
                Me("CST") = value
            End Set
        End Property

        Public Property DataEmissao() As String
            Get
                Return If(IsNull("DataEmissao"), Nothing, CStr(Me("DataEmissao")))
            End Get
            Set(ByVal value As String)
                Me("DataEmissao") = value
            End Set
        End Property

        Public Property DataEntrada() As String
            Get
                Return If(IsNull("DataEntrada"), Nothing, CStr(Me("DataEntrada")))
            End Get
            Set(ByVal value As String)
                Me("DataEntrada") = value
            End Set
        End Property

        Public Property DataEntradaSaida() As String
            Get
                Return If(IsNull("DataEntradaSaida"), Nothing, CStr(Me("DataEntradaSaida")))
            End Get
            Set(ByVal value As String)
                Me("DataEntradaSaida") = value
            End Set
        End Property

        Public Property DataSaida() As String
            Get
                Return If(IsNull("DataSaida"), Nothing, CStr(Me("DataSaida")))
            End Get
            Set(ByVal value As String)
                Me("DataSaida") = value
            End Set
        End Property

        Public Property Descricao() As String
            Get
                Return If(IsNull("Descricao"), Nothing, CStr(Me("Descricao")))
            End Get
            Set(ByVal value As String)
                Me("Descricao") = value
            End Set
        End Property

        Public Property IESubst() As String
            Get
                Return If(IsNull("IESubst"), Nothing, CStr(Me("IESubst")))
            End Get
            Set(ByVal value As String)
                Me("IESubst") = value
            End Set
        End Property

        Public Property infAdProd() As String
            Get
                Return If(IsNull("infAdProd"), Nothing, CStr(Me("infAdProd")))
            End Get
            Set(ByVal value As String)
                Me("infAdProd") = value
            End Set
        End Property

        Public Property Numero() As String
            Get
                Return If(IsNull("Numero"), Nothing, CStr(Me("Numero")))
            End Get
            Set(ByVal value As String)
                Me("Numero") = value
            End Set
        End Property

        Public Property NumeroVolume() As String
            Get
                Return If(IsNull("NumeroVolume"), Nothing, CStr(Me("NumeroVolume")))
            End Get
            Set(ByVal value As String)
                Me("NumeroVolume") = value
            End Set
        End Property

        Public Property ObsContribuinte() As String
            Get
                Return If(IsNull("ObsContribuinte"), Nothing, CStr(Me("ObsContribuinte")))
            End Get
            Set(ByVal value As String)
                Me("ObsContribuinte") = value
            End Set
        End Property

        Public Property ObsFisco() As String
            Get
                Return If(IsNull("ObsFisco"), Nothing, CStr(Me("ObsFisco")))
            End Get
            Set(ByVal value As String)
                Me("ObsFisco") = value
            End Set
        End Property

        Public Property RazaoSocial() As String
            Get
                Return If(IsNull("RazaoSocial"), Nothing, CStr(Me("RazaoSocial")))
            End Get
            Set(ByVal value As String)
                Me("RazaoSocial") = value
            End Set
        End Property

        Public Property Serie() As String
            Get
                Return If(IsNull("Serie"), Nothing, CStr(Me("Serie")))
            End Get
            Set(ByVal value As String)
                Me("Serie") = value
            End Set
        End Property

        Public Property TipoEntradaSaida() As String
            Get
                Return If(IsNull("TipoEntradaSaida"), Nothing, CStr(Me("TipoEntradaSaida")))
            End Get
            Set(ByVal value As String)
                Me("TipoEntradaSaida") = value
            End Set
        End Property

        Public Property TipoRegistro() As String
            Get
                Return If(IsNull("TipoRegistro"), Nothing, CStr(Me("TipoRegistro")))
            End Get
            Set(ByVal value As String)
                Me("TipoRegistro") = value
            End Set
        End Property

        Public Property ValorTotal() As String
            Get
                Return If(IsNull("ValorTotal"), Nothing, CStr(Me("ValorTotal")))
            End Get
            Set(ByVal value As String)
                Me("ValorTotal") = value
            End Set
        End Property

        Public Property ValTot() As String
            Get
                Return If(IsNull("ValTot"), Nothing, CStr(Me("ValTot")))
            End Get
            Set(ByVal value As String)
                Me("ValTot") = value
            End Set
        End Property

        Public Property ValUni() As String
            Get
                Return If(IsNull("ValUni"), Nothing, CStr(Me("ValUni")))
            End Get
            Set(ByVal value As String)
                Me("ValUni") = value
            End Set
        End Property
    End Class

    ''' <summary>The report table RelQuebraSeqSAT.</summary>
    Partial Public Class ZALSALIX_RelQuebraSeqSATDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("RelQuebraSeqSAT")
            Columns.Add("codigoacesso", GetType(String))
            Columns.Add("d1", GetType(String))
            Columns.Add("d10", GetType(String))
            Columns.Add("d11", GetType(String))
            Columns.Add("d12", GetType(String))
            Columns.Add("d13", GetType(String))
            Columns.Add("d14", GetType(String))
            Columns.Add("d15", GetType(String))
            Columns.Add("d16", GetType(String))
            Columns.Add("d17", GetType(String))
            Columns.Add("d18", GetType(String))
            Columns.Add("d19", GetType(String))
            Columns.Add("d2", GetType(String))
            Columns.Add("d20", GetType(String))
            Columns.Add("d21", GetType(String))
            Columns.Add("d22", GetType(String))
            Columns.Add("d23", GetType(String))
            Columns.Add("d24", GetType(String))
            Columns.Add("d25", GetType(String))
            Columns.Add("d26", GetType(String))
            Columns.Add("d27", GetType(String))
            Columns.Add("d28", GetType(String))
            Columns.Add("d29", GetType(String))
            Columns.Add("d3", GetType(String))
            Columns.Add("d30", GetType(String))
            Columns.Add("d31", GetType(String))
            Columns.Add("d4", GetType(String))
            Columns.Add("d5", GetType(String))
            Columns.Add("d6", GetType(String))
            Columns.Add("d7", GetType(String))
            Columns.Add("d8", GetType(String))
            Columns.Add("d9", GetType(String))
            Columns.Add("DataEmissao", GetType(String))
            Columns.Add("FaixasAusentes", GetType(String))
            Columns.Add("Identificacao", GetType(String))
            Columns.Add("Nome", GetType(String))
            Columns.Add("NroFabricacao", GetType(String))
            Columns.Add("NSerieSAT", GetType(String))
            Columns.Add("PrimeiroCFe", GetType(String))
            Columns.Add("UltimoCFeAnterior", GetType(String))
        End Sub

        Public Function NewZALSALIX_RelQuebraSeqSATRow() As ZALSALIX_RelQuebraSeqSATRow
            Return CType(NewRow(), ZALSALIX_RelQuebraSeqSATRow)
        End Function

        Public Sub AddZALSALIX_RelQuebraSeqSATRow(ByVal row As ZALSALIX_RelQuebraSeqSATRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ZALSALIX_RelQuebraSeqSATRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ZALSALIX_RelQuebraSeqSATRow)
        End Function
    End Class

    ''' <summary>A row of RelQuebraSeqSAT; a column never set reads as Nothing.</summary>
    Partial Public Class ZALSALIX_RelQuebraSeqSATRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property codigoacesso() As String
            Get
                Return If(IsNull("codigoacesso"), Nothing, CStr(Me("codigoacesso")))
            End Get
            Set(ByVal value As String)
                Me("codigoacesso") = value
            End Set
        End Property

        Public Property d1() As String
            Get
                Return If(IsNull("d1"), Nothing, CStr(Me("d1")))
            End Get
            Set(ByVal value As String)
                Me("d1") = value
            End Set
        End Property

        Public Property d10() As String
            Get
                Return If(IsNull("d10"), Nothing, CStr(Me("d10")))
            End Get
            Set(ByVal value As String)
                Me("d10") = value
            End Set
        End Property

        Public Property d11() As String
            Get
                Return If(IsNull("d11"), Nothing, CStr(Me("d11")))
            End Get
            Set(ByVal value As String)
                Me("d11") = value
            End Set
        End Property

        Public Property d12() As String
            Get
                Return If(IsNull("d12"), Nothing, CStr(Me("d12")))
            End Get
            Set(ByVal value As String)
                Me("d12") = value
            End Set
        End Property

        Public Property d13() As String
            Get
                Return If(IsNull("d13"), Nothing, CStr(Me("d13")))
            End Get
            Set(ByVal value As String)
                Me("d13") = value
            End Set
        End Property

        Public Property d14() As String
            Get
                Return If(IsNull("d14"), Nothing, CStr(Me("d14")))
            End Get
            Set(ByVal value As String)
                Me("d14") = value
            End Set
        End Property

        Public Property d15() As String
            Get
                Return If(IsNull("d15"), Nothing, CStr(Me("d15")))
            End Get
            Set(ByVal value As String)
                Me("d15") = value
            End Set
        End Property

        Public Property d16() As String
            Get
                Return If(IsNull("d16"), Nothing, CStr(Me("d16")))
            End Get
            Set(ByVal value As String)
                Me("d16") = value
            End Set
        End Property

        Public Property d17() As String
            Get
                Return If(IsNull("d17"), Nothing, CStr(Me("d17")))
            End Get
            Set(ByVal value As String)
                Me("d17") = value
            End Set
        End Property

        Public Property d18() As String
            Get
                Return If(IsNull("d18"), Nothing, CStr(Me("d18")))
            End Get
            Set(ByVal value As String)
                Me("d18") = value
            End Set
        End Property

        Public Property d19() As String
            Get
                Return If(IsNull("d19"), Nothing, CStr(Me("d19")))
            End Get
            Set(ByVal value As String)
                Me("d19") = value
            End Set
        End Property

        Public Property d2() As String
            Get
                Return If(IsNull("d2"), Nothing, CStr(Me("d2")))
            End Get
            Set(ByVal value As String)
                Me("d2") = value
            End Set
        End Property

        Public Property d20() As String
            Get
                Return If(IsNull("d20"), Nothing, CStr(Me("d20")))
            End Get
            Set(ByVal value As String)
                Me("d20") = value
            End Set
        End Property

        Public Property d21() As String
            Get
                Return If(IsNull("d21"), Nothing, CStr(Me("d21")))
            End Get
            Set(ByVal value As String)
                Me("d21") = value
            End Set
        End Property

        Public Property d22() As String
            Get
                Return If(IsNull("d22"), Nothing, CStr(Me("d22")))
            End Get
            Set(ByVal value As String)
                Me("d22") = value
            End Set
        End Property

        Public Property d23() As String
            Get
                Return If(IsNull("d23"), Nothing, CStr(Me("d23")))
            End Get
            Set(ByVal value As String)
                Me("d23") = value
            End Set
        End Property

        Public Property d24() As String
            Get
                Return If(IsNull("d24"), Nothing, CStr(Me("d24")))
            End Get
            Set(ByVal value As String)
                Me("d24") = value
            End Set
        End Property

        Public Property d25() As String
            Get
                Return If(IsNull("d25"), Nothing, CStr(Me("d25")))
            End Get
            Set(ByVal value As String)
                Me("d25") = value
            End Set
        End Property

        Public Property d26() As String
            Get
                Return If(IsNull("d26"), Nothing, CStr(Me("d26")))
            End Get
            Set(ByVal value As String)
                Me("d26") = value
            End Set
        End Property

        Public Property d27() As String
            Get
                Return If(IsNull("d27"), Nothing, CStr(Me("d27")))
            End Get
            Set(ByVal value As String)
                Me("d27") = value
            End Set
        End Property

        Public Property d28() As String
            Get
                Return If(IsNull("d28"), Nothing, CStr(Me("d28")))
            End Get
            Set(ByVal value As String)
                Me("d28") = value
            End Set
        End Property

        Public Property d29() As String
            Get
                Return If(IsNull("d29"), Nothing, CStr(Me("d29")))
            End Get
            Set(ByVal value As String)
                Me("d29") = value
            End Set
        End Property

        Public Property d3() As String
            Get
                Return If(IsNull("d3"), Nothing, CStr(Me("d3")))
            End Get
            Set(ByVal value As String)
                Me("d3") = value
            End Set
        End Property

        Public Property d30() As String
            Get
                Return If(IsNull("d30"), Nothing, CStr(Me("d30")))
            End Get
            Set(ByVal value As String)
                Me("d30") = value
            End Set
        End Property

        Public Property d31() As String
            Get
                Return If(IsNull("d31"), Nothing, CStr(Me("d31")))
            End Get
            Set(ByVal value As String)
                Me("d31") = value
            End Set
        End Property

        Public Property d4() As String
            Get
                Return If(IsNull("d4"), Nothing, CStr(Me("d4")))
            End Get
            Set(ByVal value As String)
                Me("d4") = value
            End Set
        End Property

        Public Property d5() As String
            Get
                Return If(IsNull("d5"), Nothing, CStr(Me("d5")))
            End Get
            Set(ByVal value As String)
                Me("d5") = value
            End Set
        End Property

        Public Property d6() As String
            Get
                Return If(IsNull("d6"), Nothing, CStr(Me("d6")))
            End Get
            Set(ByVal value As String)
                Me("d6") = value
            End Set
        End Property

        Public Property d7() As String
            Get
                Return If(IsNull("d7"), Nothing, CStr(Me("d7")))
            End Get
            Set(ByVal value As String)
                Me("d7") = value
            End Set
        End Property

        Public Property d8() As String
            Get
                Return If(IsNull("d8"), Nothing, CStr(Me("d8")))
            End Get
            Set(ByVal value As String)
                Me("d8") = value
            End Set
        End Property

        Public Property d9() As String
            Get
                Return If(IsNull("d9"), Nothing, CStr(Me("d9")))
            End Get
            Set(ByVal value As String)
                Me("d9") = value
            End Set
        End Property

        Public Property DataEmissao() As String
            Get
                Return If(IsNull("DataEmissao"), Nothing, CStr(Me("DataEmissao")))
            End Get
            Set(ByVal value As String)
                Me("DataEmissao") = value
            End Set
        End Property

        Public Property FaixasAusentes() As String
            Get
                Return If(IsNull("FaixasAusentes"), Nothing, CStr(Me("FaixasAusentes")))
            End Get
            Set(ByVal value As String)
                Me("FaixasAusentes") = value
            End Set
        End Property

        Public Property Identificacao() As String
            Get
                Return If(IsNull("Identificacao"), Nothing, CStr(Me("Identificacao")))
            End Get
            Set(ByVal value As String)
                Me("Identificacao") = value
            End Set
        End Property

        Public Property Nome() As String
            Get
                Return If(IsNull("Nome"), Nothing, CStr(Me("Nome")))
            End Get
            Set(ByVal value As String)
                Me("Nome") = value
            End Set
        End Property

        Public Property NroFabricacao() As String
            Get
                Return If(IsNull("NroFabricacao"), Nothing, CStr(Me("NroFabricacao")))
            End Get
            Set(ByVal value As String)
                Me("NroFabricacao") = value
            End Set
        End Property

        Public Property NSerieSAT() As String
            Get
                Return If(IsNull("NSerieSAT"), Nothing, CStr(Me("NSerieSAT")))
            End Get
            Set(ByVal value As String)
                Me("NSerieSAT") = value
            End Set
        End Property

        Public Property PrimeiroCFe() As String
            Get
                Return If(IsNull("PrimeiroCFe"), Nothing, CStr(Me("PrimeiroCFe")))
            End Get
            Set(ByVal value As String)
                Me("PrimeiroCFe") = value
            End Set
        End Property

        Public Property UltimoCFeAnterior() As String
            Get
                Return If(IsNull("UltimoCFeAnterior"), Nothing, CStr(Me("UltimoCFeAnterior")))
            End Get
            Set(ByVal value As String)
                Me("UltimoCFeAnterior") = value
            End Set
        End Property
    End Class

End Class
