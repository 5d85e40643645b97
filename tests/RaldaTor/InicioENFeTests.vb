''' <summary>
''' The start of RaldaTor.exe (My.Application opens frmLogin, which reads RFD.INI) and the
''' reading of an NF-e by the part's own reader NFELidaPOC2.
''' </summary>
<Collection("INIs da pasta do programa")>
Public Class InicioENFeTests

    <Fact>
    Public Sub Inicio_MyApplicationAbreFrmLogin()
        Dim Programa As Reflection.Assembly = GetType(RaldaTor.frmLogin).Assembly
        Dim TipoAplicacao As Type = Programa.GetType("RaldaTor.My.MyApplication", True)
        Dim Aplicacao As Object = Activator.CreateInstance(TipoAplicacao, True)
        TipoAplicacao.GetMethod("OnCreateMainForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Aplicacao, Nothing)
        Dim Principal As Object = TipoAplicacao.GetProperty("MainForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(Aplicacao)
        Assert.IsType(Of RaldaTor.frmLogin)(Principal)
        DirectCast(Principal, Form).Dispose()
    End Sub

    <Fact>
    Public Sub Inicio_RFDINISemAsPastasAbreOLogin()
        Using Ini As New INIDaPastaDoPrograma("RFD.INI")
            File.WriteAllText(Ini.Caminho, "[RFDMONITORSERVICES]" & vbCrLf & "Centralizador=0042" & vbCrLf)
            Using Tela As New RaldaTor.frmLogin
                Dim Privado As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                ' The runner's base directory has no closing separator, which the program's has.
                GetType(RaldaTor.frmLogin).GetField("IniFile", Privado).SetValue(Tela, Ini.Caminho)
                GetType(RaldaTor.frmLogin).GetMethod("Login_Load", Privado).Invoke(Tela, New Object() {Tela, EventArgs.Empty})
                Assert.Equal("0042", GetType(RaldaTor.frmLogin).GetField("IDCentralizador", Privado).GetValue(Tela))
            End Using
        End Using
    End Sub

    Private Shared Function NFe(ByVal Itens As String) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?>" &
               "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><NFe><infNFe Id=""NFe35240112345678000195550010000012341000012345"" versao=""4.00"">" &
               "<ide><cUF>35</cUF><cNF>00001234</cNF><natOp>VENDA</natOp><mod>55</mod><serie>1</serie><nNF>1234</nNF><tpNF>1</tpNF><tpAmb>1</tpAmb><finNFe>1</finNFe></ide>" &
               "<emit><CNPJ>12345678000195</CNPJ><xNome>FORNECEDOR LTDA</xNome><enderEmit><xLgr>RUA A</xLgr><nro>10</nro><xBairro>CENTRO</xBairro><UF>SP</UF></enderEmit><IE>111111111111</IE><CRT>3</CRT></emit>" &
               "<dest><CPF>12345678909</CPF><xNome>CLIENTE</xNome><enderDest><xLgr>RUA B</xLgr><nro>20</nro><UF>RJ</UF></enderDest></dest>" &
               Itens &
               "</infNFe></NFe></nfeProc>"
    End Function

    Private Const ItemTributado As String =
        "<det nItem=""1""><prod><cProd>A1</cProd><cEAN>7891234567895</cEAN><xProd>ARROZ</xProd><NCM>10063021</NCM><CFOP>5102</CFOP>" &
        "<uCom>UN</uCom><qCom>2.0000</qCom><vUnCom>10.00</vUnCom><vProd>20.00</vProd></prod>" &
        "<imposto><ICMS><ICMS00><orig>0</orig><CST>00</CST><modBC>3</modBC><vBC>20.00</vBC><pICMS>18.00</pICMS><vICMS>3.60</vICMS></ICMS00></ICMS>" &
        "<IPI><cEnq>999</cEnq><IPINT><CST>53</CST></IPINT></IPI>" &
        "<PIS><PISAliq><CST>01</CST><vBC>20.00</vBC><pPIS>1.65</pPIS><vPIS>0.33</vPIS></PISAliq></PIS>" &
        "<COFINS><COFINSAliq><CST>01</CST><vBC>20.00</vBC><pCOFINS>7.60</pCOFINS><vCOFINS>1.52</vCOFINS></COFINSAliq></COFINS></imposto></det>"

    <Fact>
    Public Sub NFELidaPOC2_LeIdentificacaoPartesEItens()
        Dim Nota As New RaldaTor.NFELidaPOC2(NFe(ItemTributado))
        Assert.Equal("55", Nota.Header_ide._mod)
        Assert.Equal("1234", Nota.Header_ide._nNF)
        Assert.Equal("1", Nota.Header_ide._serie)
        Assert.Equal("1", Nota.Header_ide._tpNF)
        Assert.Equal("12345678000195", Nota.Header_emit._CNPJ)
        Assert.Equal("FORNECEDOR LTDA", Nota.Header_emit._xNome)
        Assert.Equal("RUA A", Nota.Header_emit._xLgr)
        Assert.Equal("12345678909", Nota.Header_dest._CPF)
        Assert.Equal("", Nota.Header_dest._CNPJ)
        Assert.Equal(1, Nota.Item_tabItens.Rows.Count)
        Assert.Equal("A1", Nota.Item_tabItens.Rows(0)("cProd"))
        Assert.Equal("5102", Nota.Item_tabItens.Rows(0)("CFOP"))
        Assert.Equal("20.00", Nota.Item_tabItens.Rows(0)("vProd"))
        Assert.Equal("00", Nota.Item_tabItens_ICMS.Rows(0)("CST"))
        Assert.Equal("3.60", Nota.Item_tabItens_ICMS.Rows(0)("vICMS"))
    End Sub

    <Fact>
    Public Sub NFELidaPOC2_XMLMalFormadoFalha()
        Assert.ThrowsAny(Of Xml.XmlException)(Function() New RaldaTor.NFELidaPOC2("<nfeProc><NFe>"))
    End Sub

    <Fact>
    Public Sub NFELidaPOC2_CadaAdicaoDaDIViraUmaLinha()
        Dim Item As String = ItemTributado.Replace("<vProd>20.00</vProd></prod>",
            "<vProd>20.00</vProd><DI><nDI>2401234567</nDI><dDI>2024-01-05</dDI>" &
            "<adi><nAdicao>1</nAdicao><nSeqAdic>1</nSeqAdic><cFabricante>FAB1</cFabricante></adi>" &
            "<adi><nAdicao>2</nAdicao><nSeqAdic>2</nSeqAdic><cFabricante>FAB2</cFabricante></adi></DI></prod>")
        Dim Nota As New RaldaTor.NFELidaPOC2(NFe(Item))
        Assert.Equal(2, Nota.Item_tabItens_DIAdi.Rows.Count)
        Assert.Equal("FAB1", Nota.Item_tabItens_DIAdi.Rows(0)("cFabricante"))
        Assert.Equal("2", Nota.Item_tabItens_DIAdi.Rows(1)("nAdicao"))
    End Sub

End Class
