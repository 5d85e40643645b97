''' <summary>
''' The note (RaldaTor's ArquivoNF1) as the XML download of JalroTo uses it for the BuddyWin
''' import: the list of a note read with the connection string of the inbox's centralizer, and
''' the inversion of a supplier's XML into the inbox's own products.
''' </summary>
Public Class ArquivoNF1
    Inherits RaldaTor.ArquivoNF1

    ''' <summary>PopulaGridNotas of the note on the base of ConnectionString (the inbox's centralizer).</summary>
    Public Overloads Sub PopulaGridNotas(ByRef DataGridView1 As DataGridView, ByVal Competencia As DateTimePicker, ByVal NFP As Boolean,
                                         ByVal MySettingsNotaFiscalSQL As String, ByVal MySettingsCaixaEntradaCorrente As String,
                                         ByVal SerieEspecifico As String, ByVal NumeroEspecifico As String, ByVal ExecutandoRaldaTor As Boolean,
                                         ByVal DataInicio As String, ByVal DataFinal As String, ByVal ConnectionString As String,
                                         ByVal TipoMovimento As String)
        If DB.State = ConnectionState.Closed Then DB.ConnectionString = ConnectionString
        MyBase.PopulaGridNotas(DataGridView1, Competencia, NFP, MySettingsNotaFiscalSQL, MySettingsCaixaEntradaCorrente,
                               SerieEspecifico, NumeroEspecifico, ExecutandoRaldaTor, DataInicio, DataFinal, TipoMovimento)
    End Sub

    ''' <summary>
    ''' Puts the inbox's own products into the supplier's XML of an entry: the items of the note
    ''' as PopulaDadosGeralNF loaded them for the inbox (table TabItens of dsProdutos, converted to
    ''' the inbox's product codes) replace, item by item in the order of the det elements, the code
    ''' (cProd) and the description (xProd) of the supplier; an item without a code of its own keeps
    ''' the supplier's. CaixaEntrada names the inbox in the error raised when the items do not match.
    ''' </summary>
    Public Sub InverteProdutosOriginalMaisPLU(ByVal dsProdutos As DataSet, ByVal CaixaEntrada As String, ByRef ConteudoXML As String)
        If dsProdutos Is Nothing OrElse dsProdutos.Tables.Count = 0 Then Exit Sub
        Dim Itens As DataTable = If(dsProdutos.Tables.Contains("TabItens"), dsProdutos.Tables("TabItens"), dsProdutos.Tables(0))
        Dim Documento As New Xml.XmlDocument
        Documento.PreserveWhitespace = True
        Documento.LoadXml(ConteudoXML)
        Dim Dets As Xml.XmlNodeList = Documento.GetElementsByTagName("det", "http://www.portalfiscal.inf.br/nfe")
        If Dets.Count = 0 Then Dets = Documento.GetElementsByTagName("det")
        If Dets.Count <> Itens.Rows.Count Then
            Throw New Exception("Caixa de Entrada " & CaixaEntrada & ": o XML tem " & Dets.Count & " itens e a nota " & Itens.Rows.Count)
        End If
        For I As Integer = 0 To Dets.Count - 1
            Dim Prod As Xml.XmlNode = Nothing
            For Each Filho As Xml.XmlNode In Dets(I).ChildNodes
                If Filho.LocalName = "prod" Then Prod = Filho
            Next
            If Prod Is Nothing Then Continue For
            TrocaValor(Prod, "cProd", If(Itens.Columns.Contains("CodigoProduto"), Convert.ToString(Itens.Rows(I)("CodigoProduto")), ""))
            TrocaValor(Prod, "xProd", If(Itens.Columns.Contains("Descricao"), Convert.ToString(Itens.Rows(I)("Descricao")), ""))
        Next
        ConteudoXML = Documento.OuterXml
    End Sub

    Private Shared Sub TrocaValor(ByVal Prod As Xml.XmlNode, ByVal Tag As String, ByVal Valor As String)
        If If(Valor, "").Trim.Length = 0 Then Exit Sub
        For Each Filho As Xml.XmlNode In Prod.ChildNodes
            If Filho.LocalName = Tag Then Filho.InnerText = Valor.Trim
        Next
    End Sub

End Class
