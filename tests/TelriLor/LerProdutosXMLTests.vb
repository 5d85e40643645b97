''' <summary>
''' The XML product reader of TelriLor (frmRFDLerProdutosXML, opened by the revision comparison):
''' the products of the documents queued, in the table the comparison reads.
''' </summary>
Public Class LerProdutosXMLTests

    Private Const CNPJ As String = "11222333000181"

    Private Shared Function CFe(ByVal Itens As String) As String
        Return "<CFe><infCFe Id=""CFe35240111222333000181590000000000010000000001"" versao=""0.08"">" &
               "<ide><mod>59</mod><tpAmb>1</tpAmb></ide><emit><CNPJ>" & CNPJ & "</CNPJ></emit>" & Itens &
               "</infCFe></CFe>"
    End Function

    Private Shared Function Item(ByVal Numero As Integer, ByVal Codigo As String, ByVal EAN As String, ByVal Descricao As String) As String
        Return "<det nItem=""" & Numero & """><prod><cProd>" & Codigo & "</cProd><cEAN>" & EAN & "</cEAN><xProd>" & Descricao &
               "</xProd><NCM>22021000</NCM></prod><imposto><ICMS><ICMS00><Orig>0</Orig><CST>00</CST><pICMS>18.00</pICMS></ICMS00></ICMS>" &
               "<PIS><PISAliq><CST>01</CST><pPIS>0.0165</pPIS></PISAliq></PIS>" &
               "<COFINS><COFINSAliq><CST>01</CST><pCOFINS>0.0760</pCOFINS></COFINSAliq></COFINS></imposto></det>"
    End Function

    <Fact>
    Public Sub Processar_LeOsProdutosDoCFeSATComEANValido()
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "h22_xml_" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        Dim Arquivo As String = IO.Path.Combine(Pasta, "cfe.xml")
        ' The first item has a valid EAN-13; the second's check digit is wrong, so it is left out.
        IO.File.WriteAllText(Arquivo, CFe(Item(1, "P1", "7894900011517", "REFRIGERANTE LATA") & Item(2, "P2", "7894900011510", "OUTRO")))

        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim Tela As New TelriLor.frmRFDLerProdutosXML
        Try
            Tela.Show()
            Application.DoEvents()
            CType(Tela.Controls.Find("ListView2", True)(0), ListView).Items.Add(Arquivo)
            Tela.Controls.Find("txtCNPJ", True)(0).Text = CNPJ
            Using Respostas As New RespostasMensagens(DialogResult.Yes)
                CType(Tela.Controls.Find("btnProcessar", True)(0), Button).PerformClick()
                Assert.Contains("Processamento Concluido!", Respostas.Mensagens)
            End Using

            Assert.Equal(1, Tela.Tabela.Rows.Count)
            Dim Linha As DataRow = Tela.Tabela.Rows(0)
            Assert.Equal("P1", Linha("Produto"))
            Assert.Equal("7894900011517", Linha("CB"))
            Assert.Equal("2202", Linha("Capitulo"))
            Assert.Equal("1000", Linha("Item"))
            Assert.Equal("00", Linha("Cl_SaidaCST"))
            Assert.Equal("01", Linha("Cl_CSTPisSaida"))
        Finally
            Tela.Close()
            Tela.Dispose()
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
            IO.Directory.Delete(Pasta, True)
        End Try
    End Sub

End Class
