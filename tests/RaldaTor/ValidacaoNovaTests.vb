''' <summary>
''' The NF-e/CT-e validation monitor (frmRFDMonitorValidacaoNova, opened by frmMenu's "Validar NF"):
''' the screen is emptied before each consultation and the issuer register answer of the SEFAZ is
''' shown on its tab.
''' </summary>
Public Class ValidacaoNovaTests

    Private Const Privado As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Private Shared Function Campo(ByVal Tela As RaldaTor.frmRFDMonitorValidacaoNova, ByVal Nome As String) As String
        Return DirectCast(GetType(RaldaTor.frmRFDMonitorValidacaoNova).GetProperty(Nome, Privado).GetValue(Tela), Object).Text
    End Function

    Private Shared Sub Chama(ByVal Tela As RaldaTor.frmRFDMonitorValidacaoNova, ByVal Metodo As String, ParamArray Argumentos() As Object)
        Try
            GetType(RaldaTor.frmRFDMonitorValidacaoNova).GetMethod(Metodo, Privado).Invoke(Tela, Argumentos)
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    <Fact>
    Public Sub LimparTela_EsvaziaCamposEMantemAChave()
        Using Tela As New RaldaTor.frmRFDMonitorValidacaoNova
            Dim Chave As String = "35240112345678000195550010000012341000012345"
            DirectCast(GetType(RaldaTor.frmRFDMonitorValidacaoNova).GetProperty("txtChaveAcessoNFE", Privado).GetValue(Tela), ToolStripTextBox).Text = Chave
            Assert.NotEqual("", Campo(Tela, "txtRazaoSocialEmitente"))
            Chama(Tela, "LimparTela")
            Assert.Equal("", Campo(Tela, "txtRazaoSocialEmitente"))
            Assert.Equal("", Campo(Tela, "txtStatus"))
            Assert.Equal("", Campo(Tela, "txtUltimoSequencial"))
            Assert.Equal("", Campo(Tela, "txtSerie"))
            Assert.Equal("", Campo(Tela, "txtC112_VL_DA"))
            Assert.Equal(Chave, Campo(Tela, "txtChaveAcessoNFE"))
        End Using
    End Sub

    Private Const RetConsCad As String =
        "<retConsCad xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""2.00""><infCons><verAplic>SP</verAplic><cStat>111</cStat><xMotivo>Consulta cadastro com uma ocorrência</xMotivo>" &
        "<UF>SP</UF><CNPJ>12345678000195</CNPJ><dhCons>2024-01-10T10:00:00-03:00</dhCons><cUF>35</cUF>" &
        "<infCad><IE>111111111111</IE><CNPJ>12345678000195</CNPJ><UF>SP</UF><cSit>1</cSit><indCredNFe>2</indCredNFe><indCredCTe>4</indCredCTe>" &
        "<xNome>FORNECEDOR LTDA</xNome><ender><xLgr>RUA A</xLgr><nro>10</nro><xBairro>CENTRO</xBairro><cMun>3550308</cMun><xMun>SAO PAULO</xMun><CEP>01001000</CEP></ender></infCad>" &
        "</infCons></retConsCad>"

    <Fact>
    Public Sub ConsultaCadastro_MostraSituacaoCredenciamentoEEndereco()
        Using Tela As New RaldaTor.frmRFDMonitorValidacaoNova
            Chama(Tela, "MostraCadastroEmitente", RetConsCad)
            Assert.Equal("FORNECEDOR LTDA", Campo(Tela, "txtRazaoSocialEmitente"))
            Assert.Equal("111111111111", Campo(Tela, "txtIEEmitente"))
            Assert.Equal("RUA A", Campo(Tela, "txtEnderecoEmitente"))
            Assert.Equal("3550308", Campo(Tela, "txtCodigoCidadeEmitente"))
            Assert.Equal("01001000", Campo(Tela, "txtCEPEmitente"))
            Assert.Equal("1-Habilitado", Campo(Tela, "txtSituacaoContribuinteNaSefaz"))
            Assert.Equal("2-Credenciado com obrigatoriedade para todas operações", Campo(Tela, "txtIndicadorCredenciamentoNFE"))
            Assert.Equal("4-SEFAZ Consultada não fornece a informação", Campo(Tela, "txtIndicadorCredenciamentoCTE"))
        End Using
    End Sub

    <Fact>
    Public Sub ConsultaCadastro_SemInfCadNaoMexeNaTela()
        Using Tela As New RaldaTor.frmRFDMonitorValidacaoNova
            Chama(Tela, "LimparTela")
            Chama(Tela, "MostraCadastroEmitente", "<retConsCad xmlns=""http://www.portalfiscal.inf.br/nfe""><infCons><cStat>259</cStat></infCons></retConsCad>")
            Assert.Equal("", Campo(Tela, "txtRazaoSocialEmitente"))
            Assert.Equal("", Campo(Tela, "txtSituacaoContribuinteNaSefaz"))
        End Using
    End Sub

    <Fact>
    Public Sub FatorConvEstoque_DuploCliqueDaAQtdeNaUnidadeDeEstoquePorQtdeDoItem()
        Using Tela As New RaldaTor.frmRFDMonitorValidacaoNova, Relogio As New Timer With {.Interval = 100}
            GetType(RaldaTor.frmRFDMonitorValidacaoNova).GetField("UsarBaseFisicaSPED", Privado).SetValue(Tela, True)
            Dim Itens As New DataTable
            For Each Coluna As String In {"CodigoProdutoEfetivado", "NCM", "EAN", "EANTrib", "Descricao", "Unidade", "Qtde", "FatorConvEstoque"}
                Itens.Columns.Add(Coluna)
            Next
            Itens.Rows.Add("P1", "22030000", "", "", "CERVEJA LATA", "CX", "3", "1")
            Dim Grade = DirectCast(GetType(RaldaTor.frmRFDMonitorValidacaoNova).GetProperty("DataGridItens", Privado).GetValue(Tela), DataGridView)
            Grade.DataSource = Itens
            Tela.CreateControl()
            Dim Celula As New DataGridViewCellEventArgs(Grade.Columns("FatorConvEstoque").Index, 0)
            AddHandler Relogio.Tick, Sub()
                                         For Each Calculadora In Application.OpenForms.OfType(Of RaldaTor.frmCalculadoraFatorConv)().ToArray()
                                             Calculadora.Controls("txtQtdeEstoque").Text = "12"
                                             CType(Calculadora.Controls("btnOK"), Button).PerformClick()
                                         Next
                                     End Sub
            Relogio.Start()
            Chama(Tela, "DataGridItens_CellEnter", Grade, Celula)
            Chama(Tela, "DataGridItens_CellDoubleClick", Grade, Celula)
            Assert.Equal(4D, CDec(Itens.Rows(0)("FatorConvEstoque")))
        End Using
    End Sub

End Class
