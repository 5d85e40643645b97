' Parses an invoice XML string into public header structures and item DataTables, all filled once
' by the constructor. The constructor loads the text into DocumentoXML and then runs the readers
' in a fixed sequence: the ide, emit, dest, retirada and entrega readers each fill one structure,
' and the ide reader also fills the referenced-document table. PopulaTag_Itens then builds one row
' per det element, plus child rows for its DI, adi, med, comb and tax groups. Every value is
' stored as the trimmed text of its tag, with "" standing for a missing element or tag, through
' the two SetTrataNothing helpers. Item tables are related only by the nItem string copied from
' each det's attribute.
Imports System.Xml

''' <summary>
''' All parsing happens inside the constructor, so an instance is a fixed snapshot of one document.
''' The Public structures and tables are the whole output, and callers read them directly after
''' construction.
''' </summary>
Public Class NFELidaPOC2
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Holds the parsed document for every reader. Each reader looks elements up again from the
    ''' document root rather than passing nodes between methods.
    ''' </summary>
    Private DocumentoXML As New XmlDocument
    ''' <summary>
    ''' Scratch row shared by the ide reader and every child-table block in PopulaTag_Itens. It is
    ''' reassigned to a fresh blank row before each use and must be added to its table before the
    ''' next reassignment, or that row is lost.
    ''' </summary>
    Private Registro As DataRow
    ''' <summary>
    ''' Holds the current det's main row for the whole iteration. It is added to Item_tabItens only
    ''' at the end of the iteration, so the ISS block can still switch TipoItem from "P" to "S"
    ''' after the row was started.
    ''' </summary>
    Private RegistroItem As DataRow

#Region "Sczystructure"
    ''' <summary>
    ''' Every member is a String holding the raw trimmed tag text. Dates, numbers and codes are not
    ''' converted, and "" means the ide element or that child tag was absent or empty.
    ''' </summary>
    Structure ide
        Dim _cUF As String
        Dim _cNF As String
        Dim _natOp As String
        Dim _indPag As String
        Dim _mod As String
        Dim _serie As String
        Dim _nNF As String
        Dim _dEmi As String
        Dim _dSaiEnt As String
        Dim _hSaiEnt As String
        Dim _tpNF As String
        Dim _cMunFG As String
        Dim _tpImp As String
        Dim _tpEmis As String
        Dim _cDV As String
        Dim _tpAmb As String
        Dim _finNFe As String
        Dim _procEmi As String
        Dim _verProc As String
        Dim _dhCont As String
        Dim _xJust As String
    End Structure
    ''' <summary>
    ''' Mixes tags read directly under emit (CNPJ, CPF, names, IE, IEST, IM, CNAE, CRT) with address
    ''' tags read under emit/enderEmit, as leituraTag_emit shows.
    ''' </summary>
    Structure emit
        Dim _CNPJ As String
        Dim _CPF As String
        Dim _xNome As String
        Dim _xFant As String
        Dim _xLgr As String
        Dim _nro As String
        Dim _xCpl As String
        Dim _xBairro As String
        Dim _cMun As String
        Dim _xMun As String
        Dim _UF As String
        Dim _CEP As String
        Dim _cPais As String
        Dim _xPais As String
        Dim _fone As String
        Dim _IE As String
        Dim _IEST As String
        Dim _IM As String
        Dim _CNAE As String
        Dim _CRT As String
    End Structure
    ''' <summary>
    ''' Same split as emit: identity, IE, ISUF and email come from dest itself, and the address
    ''' fields come from dest/enderDest.
    ''' </summary>
    Structure dest
        Dim _CNPJ As String
        Dim _CPF As String
        Dim _xNome As String
        Dim _xLgr As String
        Dim _nro As String
        Dim _xCpl As String
        Dim _xBairro As String
        Dim _cMun As String
        Dim _xMun As String
        Dim _UF As String
        Dim _CEP As String
        Dim _cPais As String
        Dim _xPais As String
        Dim _fone As String
        Dim _IE As String
        Dim _ISUF As String
        Dim _email As String
    End Structure
    ''' <summary>
    ''' Unlike emit and dest, every field here is read directly from the retirada element, with no
    ''' nested address element.
    ''' </summary>
    Structure retirada
        Dim _CNPJ As String
        Dim _CPF As String
        Dim _xLgr As String
        Dim _nro As String
        Dim _xCpl As String
        Dim _xBairro As String
        Dim _cMun As String
        Dim _xMun As String
        Dim _UF As String
    End Structure

    ''' <summary>
    ''' Read the same way as retirada, directly from the first entrega element, and left all "" when
    ''' the document has none.
    ''' </summary>
    Structure entrega
        Dim _CNPJ As String
        Dim _CPF As String
        Dim _xLgr As String
        Dim _nro As String
        Dim _xCpl As String
        Dim _xBairro As String
        Dim _cMun As String
        Dim _xMun As String
        Dim _UF As String
    End Structure
#End Region

#Region "Propriedades"
    ''' <summary>
    ''' At most one row, built from the first NFRef child of ide. The table is empty when ide has no
    ''' NFRef.
    ''' </summary>
    Public Header_ide_NFref As New DataTable
    ''' <summary>
    ''' The structures are value types held in Public fields. A caller that copies Header_ide into a
    ''' local variable gets a copy, while reading it through the field sees the parsed values.
    ''' </summary>
    Public Header_ide As New ide
    Public Header_emit As New emit
    Public Header_dest As New dest
    Public Header_retirada As New retirada
    Public Header_entrega As New entrega

    ''' <summary>
    ''' One row per det, in document order. Every column is a String column, and each child table
    ''' below joins back to it only through the nItem text.
    ''' </summary>
    Public Item_tabItens As New DataTable
    ''' <summary>
    ''' Zero or more rows per item, one for each DI element found anywhere under that item's prod.
    ''' </summary>
    Public Item_tabItens_DI As New DataTable
    ''' <summary>
    ''' Zero or more rows per DI. Each row keeps only nItem, as the comment inside the DI loop
    ''' notes.
    ''' </summary>
    Public Item_tabItens_DIAdi As New DataTable
    ''' <summary>
    ''' Zero or more rows per item, one for each med element under prod. The comb table works the
    ''' same way for comb elements.
    ''' </summary>
    Public Item_tabItens_MED As New DataTable
    Public Item_tabItens_COMB As New DataTable
    ''' <summary>
    ''' Exactly one row per item, and so are the IPI, PIS and COFINS tables, even when the item's
    ''' group yields no values.
    ''' </summary>
    Public Item_tabItens_ICMS As New DataTable
    Public Item_tabItens_IPI As New DataTable
    ''' <summary>
    ''' Zero or one row per item, since only the first II and the first ISS under imposto are read.
    ''' For ISS, a row also marks the item as "S".
    ''' </summary>
    Public Item_tabItens_II As New DataTable
    Public Item_tabItens_ISS As New DataTable
    Public Item_tabItens_PIS As New DataTable
    Public Item_tabItens_COFINS As New DataTable
#End Region

    ''' <summary>
    ''' Parses ConteudoXML and fills every public output before returning, so no method has to be
    ''' called afterwards. Each reader depends only on DocumentoXML, but they share the Registro
    ''' scratch field, so they run one after another.
    ''' </summary>
    Public Sub New(ByVal ConteudoXML As String)
        ' LoadXml throws on text that is not well-formed XML. In that case the constructor fails
        ' before any structure or table is filled.
        DocumentoXML.LoadXml(ConteudoXML)
        leituraTag_ide()
        leituraTag_emit()
        leituraTag_dest()
        leituraTag_retirada()
        leituraTag_entrega()
        ' Items come last and rebuild all eleven item tables from scratch. A det whose required
        ' child elements are missing makes this call throw, and the whole construction fails with
        ' it.
        PopulaTag_Itens()
    End Sub

    ''' <summary>
    ''' Returns the same DataRow it received, with each of its first QtdeColunas columns set to "".
    ''' Columns the parsers never write therefore read as "" rather than DBNull. Callers pass
    ''' Columns.Count, so every column is covered. The row is still detached from its table until
    ''' Rows.Add.
    ''' </summary>
    Private Function CriarLinhaEmBranco(ByRef _Registro As DataRow, ByVal QtdeColunas As Integer) As DataRow
        For x = 0 To QtdeColunas - 1
            _Registro(x) = ""
        Next
        Return _Registro
    End Function

    ''' <summary>
    ''' Copies the trimmed text of Conteudo's child element named NomeTag into the column of the
    ''' same name, or writes "" when Conteudo is Nothing or has no such child. For example, NomeTag
    ''' "vBC" on &lt;ICMS00&gt;&lt;vBC&gt; 10.00 &lt;/vBC&gt;&lt;/ICMS00&gt; writes "10.00". Because
    ''' column and tag share one name, a tag can only fill a column with its exact name, and a name
    ''' missing from the table's columns throws ArgumentException.
    ''' </summary>
    Private Sub SetTrataNothingTabela(ByRef Registro As DataRow, ByVal NomeTag As String, ByRef Conteudo As XmlNode)
        If Conteudo Is Nothing Then
            Registro(NomeTag) = ""
        Else
            ' The string indexer returns only the first direct child element with that name, so
            ' deeper descendants and later duplicates are ignored.
            If Conteudo(NomeTag) Is Nothing Then
                Registro(NomeTag) = ""
            Else
                Registro(NomeTag) = Conteudo(NomeTag).InnerText.Trim
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as SetTrataNothingTabela, but the result goes into a String passed ByRef. It
    ''' assigns Campo on every path, so a value from an earlier call never survives. This is what
    ''' lets PopulaTag_Itens reuse tmp across the IPI, PIS and COFINS checks.
    ''' </summary>
    Private Sub SetTrataNothing(ByRef Campo As String, ByVal NomeTag As String, ByRef Conteudo As XmlNode)
        If Conteudo Is Nothing Then
            Campo = ""
        Else
            If Conteudo(NomeTag) Is Nothing Then
                Campo = ""
            Else
                Campo = Conteudo(NomeTag).InnerText.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills Header_ide from the first ide element in the document, then rebuilds Header_ide_NFref
    ''' from that element's NFRef child.
    ''' </summary>
    Private Sub leituraTag_ide()
        ' Starts every field at ""; the reads below assign each field again, also "" when ide or
        ' the tag is missing.
        Header_ide._cUF = ""
        Header_ide._cNF = ""
        Header_ide._natOp = ""
        Header_ide._indPag = ""
        Header_ide._mod = ""
        Header_ide._serie = ""
        Header_ide._nNF = ""
        Header_ide._dEmi = ""
        Header_ide._dSaiEnt = ""
        Header_ide._hSaiEnt = ""
        Header_ide._tpNF = ""
        Header_ide._cMunFG = ""
        Header_ide._tpImp = ""
        Header_ide._tpEmis = ""
        Header_ide._cDV = ""
        Header_ide._tpAmb = ""
        Header_ide._finNFe = ""
        Header_ide._procEmi = ""
        Header_ide._verProc = ""
        Header_ide._dhCont = ""
        Header_ide._xJust = ""
        ' GetElementsByTagName searches the whole document in document order, and index 0 yields
        ' Nothing when no ide exists. In that case every field ends as "".
        SetTrataNothing(Header_ide._cUF, "cUF", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._cNF, "cNF", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._natOp, "natOp", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._indPag, "indPag", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._mod, "mod", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._serie, "serie", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._hSaiEnt, "hSaiEnt", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._nNF, "nNF", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._dEmi, "dEmi", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._dSaiEnt, "dSaiEnt", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._tpNF, "tpNF", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._cMunFG, "cMunFG", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._tpImp, "tpImp", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._tpEmis, "tpEmis", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._cDV, "cDV", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._tpAmb, "tpAmb", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._finNFe, "finNFe", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._procEmi, "procEmi", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._verProc, "verProc", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._dhCont, "dhCont", DocumentoXML.GetElementsByTagName("ide")(0))
        SetTrataNothing(Header_ide._xJust, "xJust", DocumentoXML.GetElementsByTagName("ide")(0))
        ' Columns are cleared before they are re-added, because adding a name that already exists
        ' throws DuplicateNameException.
        Header_ide_NFref.Columns.Clear()
        Header_ide_NFref.Rows.Clear()
        Header_ide_NFref.Columns.Add("refNFe")
        Header_ide_NFref.Columns.Add("refNF")
        Header_ide_NFref.Columns.Add("AAMM")
        Header_ide_NFref.Columns.Add("CNPJ")
        Header_ide_NFref.Columns.Add("mod")
        Header_ide_NFref.Columns.Add("serie")
        Header_ide_NFref.Columns.Add("nNF")
        Header_ide_NFref.Columns.Add("refCTe")
        ' Needs an ide element to exist, since the NFRef lookup is made on it directly. The name
        ' match is case-sensitive and only the first NFRef child is used.
        If DocumentoXML.GetElementsByTagName("ide")(0)("NFRef") IsNot Nothing Then
            ' All children of the one NFRef element are merged into this single row, instead of
            ' one row per reference.
            Registro = CriarLinhaEmBranco(Header_ide_NFref.NewRow, Header_ide_NFref.Columns.Count)
            For x = 0 To DocumentoXML.GetElementsByTagName("ide")(0)("NFRef").ChildNodes.Count - 1
                Dim noFilho As XmlNode = DocumentoXML.GetElementsByTagName("ide")(0)("NFRef").ChildNodes(x)
                ' A refNF child is a group, so its AAMM, CNPJ, mod, serie and nNF sub-tags fill
                ' their own columns. The refNF column itself is left "".
                If noFilho.Name = "refNF" Then
                    SetTrataNothingTabela(Registro, "AAMM", noFilho)
                    SetTrataNothingTabela(Registro, "CNPJ", noFilho)
                    SetTrataNothingTabela(Registro, "mod", noFilho)
                    SetTrataNothingTabela(Registro, "serie", noFilho)
                    SetTrataNothingTabela(Registro, "nNF", noFilho)
                ElseIf Header_ide_NFref.Columns.Contains(noFilho.Name) Then
                    Registro(noFilho.Name) = noFilho.InnerText.Trim
                End If
            Next
            ' Added once, after all children are merged.
            Header_ide_NFref.Rows.Add(Registro)
        End If
    End Sub
    ''' <summary>
    ''' Fills Header_emit from the first emit element; the address parts come from its enderEmit
    ''' child.
    ''' </summary>
    Private Sub leituraTag_emit()
        Header_emit._CNPJ = ""
        Header_emit._CPF = ""
        Header_emit._xNome = ""
        Header_emit._xFant = ""
        Header_emit._xLgr = ""
        Header_emit._nro = ""
        Header_emit._xCpl = ""
        Header_emit._xBairro = ""
        Header_emit._cMun = ""
        Header_emit._xMun = ""
        Header_emit._UF = ""
        Header_emit._CEP = ""
        Header_emit._cPais = ""
        Header_emit._xPais = ""
        Header_emit._fone = ""
        Header_emit._IE = ""
        Header_emit._IEST = ""
        Header_emit._IM = ""
        Header_emit._CNAE = ""
        Header_emit._CRT = ""

        ' A missing emit makes these direct reads yield "". The enderEmit reads below, however,
        ' dereference emit itself and need it to exist.
        SetTrataNothing(Header_emit._CNPJ, "CNPJ", DocumentoXML.GetElementsByTagName("emit")(0))
        SetTrataNothing(Header_emit._CPF, "CPF", DocumentoXML.GetElementsByTagName("emit")(0))
        SetTrataNothing(Header_emit._xFant, "xFant", DocumentoXML.GetElementsByTagName("emit")(0))
        SetTrataNothing(Header_emit._xNome, "xNome", DocumentoXML.GetElementsByTagName("emit")(0))
        ' When emit exists but has no enderEmit, the indexer returns Nothing and every address
        ' field becomes "".
        SetTrataNothing(Header_emit._xLgr, "xLgr", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._nro, "nro", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._xCpl, "xCpl", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._xBairro, "xBairro", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._cMun, "cMun", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._xMun, "xMun", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._UF, "UF", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._CEP, "CEP", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._cPais, "cPais", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._xPais, "xPais", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._fone, "fone", DocumentoXML.GetElementsByTagName("emit")(0)("enderEmit"))
        SetTrataNothing(Header_emit._IE, "IE", DocumentoXML.GetElementsByTagName("emit")(0))
        SetTrataNothing(Header_emit._IEST, "IEST", DocumentoXML.GetElementsByTagName("emit")(0))
        SetTrataNothing(Header_emit._IM, "IM", DocumentoXML.GetElementsByTagName("emit")(0))
        SetTrataNothing(Header_emit._CNAE, "CNAE", DocumentoXML.GetElementsByTagName("emit")(0))
        SetTrataNothing(Header_emit._CRT, "CRT", DocumentoXML.GetElementsByTagName("emit")(0))

    End Sub

    ''' <summary>
    ''' Fills Header_dest from the first dest element and its enderDest child. Like emit, it needs
    ''' dest to exist for the address reads.
    ''' </summary>
    Private Sub leituraTag_dest()
        Header_dest._CNPJ = ""
        Header_dest._CPF = ""
        Header_dest._xNome = ""
        Header_dest._xLgr = ""
        Header_dest._nro = ""
        Header_dest._xCpl = ""
        Header_dest._xBairro = ""
        Header_dest._cMun = ""
        Header_dest._xMun = ""
        Header_dest._UF = ""
        Header_dest._CEP = ""
        Header_dest._cPais = ""
        Header_dest._xPais = ""
        Header_dest._fone = ""
        Header_dest._IE = ""
        Header_dest._ISUF = ""
        Header_dest._email = ""

        SetTrataNothing(Header_dest._CNPJ, "CNPJ", DocumentoXML.GetElementsByTagName("dest")(0))
        SetTrataNothing(Header_dest._CPF, "CPF", DocumentoXML.GetElementsByTagName("dest")(0))
        SetTrataNothing(Header_dest._xNome, "xNome", DocumentoXML.GetElementsByTagName("dest")(0))
        ' A dest without enderDest leaves all address fields "".
        SetTrataNothing(Header_dest._xLgr, "xLgr", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._nro, "nro", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._xCpl, "xCpl", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._xBairro, "xBairro", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._cMun, "cMun", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._xMun, "xMun", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._UF, "UF", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._CEP, "CEP", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._cPais, "cPais", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._xPais, "xPais", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._fone, "fone", DocumentoXML.GetElementsByTagName("dest")(0)("enderDest"))
        SetTrataNothing(Header_dest._IE, "IE", DocumentoXML.GetElementsByTagName("dest")(0))
        SetTrataNothing(Header_dest._ISUF, "ISUF", DocumentoXML.GetElementsByTagName("dest")(0))
        SetTrataNothing(Header_dest._email, "email", DocumentoXML.GetElementsByTagName("dest")(0))

    End Sub

    ''' <summary>
    ''' Fills Header_retirada from the first retirada element, if there is one. All values are read
    ''' directly from that element.
    ''' </summary>
    Private Sub leituraTag_retirada()
        Header_retirada._CNPJ = ""
        Header_retirada._CPF = ""
        Header_retirada._xLgr = ""
        Header_retirada._nro = ""
        Header_retirada._xCpl = ""
        Header_retirada._xBairro = ""
        Header_retirada._cMun = ""
        Header_retirada._xMun = ""
        Header_retirada._UF = ""

        ' Count is an Integer used as the condition, so any nonzero count counts as True. With no
        ' retirada element, the "" values set above are kept.
        If DocumentoXML.GetElementsByTagName("retirada").Count Then
            SetTrataNothing(Header_retirada._CNPJ, "CNPJ", DocumentoXML.GetElementsByTagName("retirada")(0))
            SetTrataNothing(Header_retirada._CPF, "CPF", DocumentoXML.GetElementsByTagName("retirada")(0))
            SetTrataNothing(Header_retirada._xLgr, "xLgr", DocumentoXML.GetElementsByTagName("retirada")(0))
            SetTrataNothing(Header_retirada._nro, "nro", DocumentoXML.GetElementsByTagName("retirada")(0))
            SetTrataNothing(Header_retirada._xCpl, "xCpl", DocumentoXML.GetElementsByTagName("retirada")(0))
            SetTrataNothing(Header_retirada._xBairro, "xBairro", DocumentoXML.GetElementsByTagName("retirada")(0))
            SetTrataNothing(Header_retirada._cMun, "cMun", DocumentoXML.GetElementsByTagName("retirada")(0))
            SetTrataNothing(Header_retirada._xMun, "xMun", DocumentoXML.GetElementsByTagName("retirada")(0))
            SetTrataNothing(Header_retirada._UF, "UF", DocumentoXML.GetElementsByTagName("retirada")(0))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as leituraTag_retirada, applied to the first entrega element.
    ''' </summary>
    Private Sub leituraTag_entrega()
        Header_entrega._CNPJ = ""
        Header_entrega._CPF = ""
        Header_entrega._xLgr = ""
        Header_entrega._nro = ""
        Header_entrega._xCpl = ""
        Header_entrega._xBairro = ""
        Header_entrega._cMun = ""
        Header_entrega._xMun = ""
        Header_entrega._UF = ""

        If DocumentoXML.GetElementsByTagName("entrega").Count Then
            SetTrataNothing(Header_entrega._CNPJ, "CNPJ", DocumentoXML.GetElementsByTagName("entrega")(0))
            SetTrataNothing(Header_entrega._CPF, "CPF", DocumentoXML.GetElementsByTagName("entrega")(0))
            SetTrataNothing(Header_entrega._xLgr, "xLgr", DocumentoXML.GetElementsByTagName("entrega")(0))
            SetTrataNothing(Header_entrega._nro, "nro", DocumentoXML.GetElementsByTagName("entrega")(0))
            SetTrataNothing(Header_entrega._xCpl, "xCpl", DocumentoXML.GetElementsByTagName("entrega")(0))
            SetTrataNothing(Header_entrega._xBairro, "xBairro", DocumentoXML.GetElementsByTagName("entrega")(0))
            SetTrataNothing(Header_entrega._cMun, "cMun", DocumentoXML.GetElementsByTagName("entrega")(0))
            SetTrataNothing(Header_entrega._xMun, "xMun", DocumentoXML.GetElementsByTagName("entrega")(0))
            SetTrataNothing(Header_entrega._UF, "UF", DocumentoXML.GetElementsByTagName("entrega")(0))
        End If
    End Sub

    ''' <summary>
    ''' For each det element, fills one main row and its child rows, then adds the main row last.
    ''' Child rows for an item are therefore added before the item's own row, and an exception
    ''' partway through a det leaves that item's earlier child rows in their tables without a main
    ''' row.
    ''' </summary>
    Private Sub PopulaTag_Itens()
        ' Clearing both the columns and the rows makes the schema below fit, whatever the tables
        ' held before; re-adding an existing column name would throw.
        Item_tabItens.Columns.Clear()
        Item_tabItens.Rows.Clear()
        Item_tabItens_DI.Columns.Clear()
        Item_tabItens_DI.Rows.Clear()
        Item_tabItens_DIAdi.Columns.Clear()
        Item_tabItens_DIAdi.Rows.Clear()
        Item_tabItens_MED.Columns.Clear()
        Item_tabItens_MED.Rows.Clear()
        Item_tabItens_COMB.Columns.Clear()
        Item_tabItens_COMB.Rows.Clear()
        Item_tabItens_ICMS.Columns.Clear()
        Item_tabItens_ICMS.Rows.Clear()
        Item_tabItens_IPI.Columns.Clear()
        Item_tabItens_IPI.Rows.Clear()
        Item_tabItens_II.Columns.Clear()
        Item_tabItens_II.Rows.Clear()
        Item_tabItens_ISS.Columns.Clear()
        Item_tabItens_ISS.Rows.Clear()
        Item_tabItens_PIS.Columns.Clear()
        Item_tabItens_PIS.Rows.Clear()
        Item_tabItens_COFINS.Columns.Clear()
        Item_tabItens_COFINS.Rows.Clear()

        ' Columns.Add with only a name creates String columns, so every value is stored as text.
        ' The column names must match the XML tag names used by SetTrataNothingTabela.
        Item_tabItens.Columns.Add("nItem")
        Item_tabItens.Columns.Add("TipoItem")
        Item_tabItens.Columns.Add("cProd")
        Item_tabItens.Columns.Add("cEAN")
        Item_tabItens.Columns.Add("xProd")
        Item_tabItens.Columns.Add("NCM")
        Item_tabItens.Columns.Add("cBarra")
        Item_tabItens.Columns.Add("CFOP")
        Item_tabItens.Columns.Add("uCom")
        Item_tabItens.Columns.Add("qCom")
        Item_tabItens.Columns.Add("vUnCom")
        Item_tabItens.Columns.Add("vProd")
        Item_tabItens.Columns.Add("cEANTrib")
        Item_tabItens.Columns.Add("cBarraTrib")
        Item_tabItens.Columns.Add("uTrib")
        Item_tabItens.Columns.Add("qTrib")
        Item_tabItens.Columns.Add("vUnTrib")
        Item_tabItens.Columns.Add("vFrete")
        Item_tabItens.Columns.Add("vSeg")
        Item_tabItens.Columns.Add("vDesc")
        Item_tabItens.Columns.Add("vOutro")
        Item_tabItens.Columns.Add("xPed")
        Item_tabItens.Columns.Add("nItemPed")
        Item_tabItens.Columns.Add("FCI")
        Item_tabItens.Columns.Add("infAdProd")

        ' Every child table starts with nItem, the only key linking its rows to Item_tabItens.
        Item_tabItens_DI.Columns.Add("nItem")
        Item_tabItens_DI.Columns.Add("nDI")
        Item_tabItens_DI.Columns.Add("dDI")
        Item_tabItens_DI.Columns.Add("xLocDesemb")
        Item_tabItens_DI.Columns.Add("UFDesemb")
        Item_tabItens_DI.Columns.Add("dDesemb")
        Item_tabItens_DI.Columns.Add("tpViaTransp")
        Item_tabItens_DI.Columns.Add("cExportador")

        Item_tabItens_DIAdi.Columns.Add("nItem")
        Item_tabItens_DIAdi.Columns.Add("nAdicao")
        Item_tabItens_DIAdi.Columns.Add("nSeqAdic")
        Item_tabItens_DIAdi.Columns.Add("cFabricante")
        Item_tabItens_DIAdi.Columns.Add("nDraw")
        Item_tabItens_DIAdi.Columns.Add("vDescDI")

        Item_tabItens_MED.Columns.Add("nItem")
        Item_tabItens_MED.Columns.Add("nLote")
        Item_tabItens_MED.Columns.Add("qLote")
        Item_tabItens_MED.Columns.Add("dFab")
        Item_tabItens_MED.Columns.Add("dVal")
        Item_tabItens_MED.Columns.Add("cAgreg")
        Item_tabItens_MED.Columns.Add("vPMC")

        Item_tabItens_COMB.Columns.Add("nItem")
        Item_tabItens_COMB.Columns.Add("cProdANP")
        Item_tabItens_COMB.Columns.Add("CODIF")
        Item_tabItens_COMB.Columns.Add("qTemp")
        Item_tabItens_COMB.Columns.Add("UFCons")
        Item_tabItens_COMB.Columns.Add("qBCProd")
        Item_tabItens_COMB.Columns.Add("vAliqProd")
        Item_tabItens_COMB.Columns.Add("vCIDE")

        Item_tabItens_ICMS.Columns.Add("nItem")
        Item_tabItens_ICMS.Columns.Add("orig")
        Item_tabItens_ICMS.Columns.Add("CST")
        Item_tabItens_ICMS.Columns.Add("CSOSN")
        Item_tabItens_ICMS.Columns.Add("modBC")
        Item_tabItens_ICMS.Columns.Add("vBC")
        Item_tabItens_ICMS.Columns.Add("pICMS")
        Item_tabItens_ICMS.Columns.Add("vICMS")
        Item_tabItens_ICMS.Columns.Add("pMVAST")
        Item_tabItens_ICMS.Columns.Add("modBCST")
        Item_tabItens_ICMS.Columns.Add("vBCST")
        Item_tabItens_ICMS.Columns.Add("pICMSST")
        Item_tabItens_ICMS.Columns.Add("vICMSST")
        Item_tabItens_ICMS.Columns.Add("pRedBC")
        Item_tabItens_ICMS.Columns.Add("pRedBCST")
        Item_tabItens_ICMS.Columns.Add("pCredSN")
        Item_tabItens_ICMS.Columns.Add("vCredICMSSN")
        Item_tabItens_ICMS.Columns.Add("motDesICMS")
        Item_tabItens_ICMS.Columns.Add("vBCSTRet")
        Item_tabItens_ICMS.Columns.Add("vICMSSTRet")
        Item_tabItens_ICMS.Columns.Add("vICMSSubstituto")
        Item_tabItens_ICMS.Columns.Add("pFCPDif")
        Item_tabItens_ICMS.Columns.Add("vFCPDif")
        Item_tabItens_ICMS.Columns.Add("vFCPEfet")
        Item_tabItens_ICMS.Columns.Add("vICMSSTDeson")
        Item_tabItens_ICMS.Columns.Add("motDesICMSST")

        Item_tabItens_IPI.Columns.Add("nItem")
        Item_tabItens_IPI.Columns.Add("clEnq")
        Item_tabItens_IPI.Columns.Add("CNPJProd")
        Item_tabItens_IPI.Columns.Add("cSelo")
        Item_tabItens_IPI.Columns.Add("qSelo")
        Item_tabItens_IPI.Columns.Add("cEnq")
        Item_tabItens_IPI.Columns.Add("CST")
        Item_tabItens_IPI.Columns.Add("vBC")
        Item_tabItens_IPI.Columns.Add("pIPI")
        Item_tabItens_IPI.Columns.Add("qUnid")
        Item_tabItens_IPI.Columns.Add("vUnid")
        Item_tabItens_IPI.Columns.Add("vIPI")

        Item_tabItens_II.Columns.Add("nItem")
        Item_tabItens_II.Columns.Add("vBC")
        Item_tabItens_II.Columns.Add("vDespAdu")
        Item_tabItens_II.Columns.Add("vII")
        Item_tabItens_II.Columns.Add("vIOF")

        Item_tabItens_ISS.Columns.Add("nItem")
        Item_tabItens_ISS.Columns.Add("vAliq")
        Item_tabItens_ISS.Columns.Add("vISSQN")
        Item_tabItens_ISS.Columns.Add("cListServ")
        Item_tabItens_ISS.Columns.Add("cSitTrib")

        Item_tabItens_PIS.Columns.Add("nItem")
        Item_tabItens_PIS.Columns.Add("CST")
        Item_tabItens_PIS.Columns.Add("vBC")
        Item_tabItens_PIS.Columns.Add("pPIS")
        Item_tabItens_PIS.Columns.Add("qBCProd")
        Item_tabItens_PIS.Columns.Add("vAliqProd")
        Item_tabItens_PIS.Columns.Add("vPIS")
        Item_tabItens_PIS.Columns.Add("indSomaPISST")

        Item_tabItens_COFINS.Columns.Add("nItem")
        Item_tabItens_COFINS.Columns.Add("CST")
        Item_tabItens_COFINS.Columns.Add("vBC")
        Item_tabItens_COFINS.Columns.Add("pCOFINS")
        Item_tabItens_COFINS.Columns.Add("qBCProd")
        Item_tabItens_COFINS.Columns.Add("vAliqProd")
        Item_tabItens_COFINS.Columns.Add("vCOFINS")
        Item_tabItens_COFINS.Columns.Add("indSomaCOFINSST")

        ' Collects every det element anywhere in the document, in document order; the loop index
        ' is a position in this list, not the nItem value.
        Dim lista As XmlNodeList = DocumentoXML.GetElementsByTagName("det")
        Dim tmp As String

        For iitem = 0 To lista.Count - 1
            RegistroItem = CriarLinhaEmBranco(Item_tabItens.NewRow, Item_tabItens.Columns.Count)
            ' The nItem attribute must be present, since InnerText is read from it directly. Its
            ' text is copied unchanged into every row this item produces.
            Dim itemID As String = lista(iitem).Attributes("nItem").InnerText
            RegistroItem("nItem") = itemID
            ' Defaults to "P" and is changed to "S" further down only when imposto contains an ISS
            ' element.
            RegistroItem("TipoItem") = "P"

            ' When prod is missing these reads yield "", but the DI search below calls a method on
            ' prod and needs it to exist.
            SetTrataNothingTabela(RegistroItem, "cProd", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "cEAN", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "cBarra", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "xProd", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "NCM", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "CFOP", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "uCom", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "qCom", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "vUnCom", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "vProd", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "cEANTrib", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "cBarraTrib", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "uTrib", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "qTrib", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "vUnTrib", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "vFrete", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "vSeg", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "vDesc", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "vOutro", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "xPed", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "nItemPed", lista(iitem)("prod"))
            SetTrataNothingTabela(RegistroItem, "FCI", lista(iitem)("prod"))

            ' GetElementsByTagName on an element searches all its descendants, not just direct
            ' children, so DI elements at any depth under this prod are found.
            Dim lista2 As XmlNodeList = lista(iitem)("prod").GetElementsByTagName("DI")
            For y = 0 To lista2.Count - 1
                Registro = CriarLinhaEmBranco(Item_tabItens_DI.NewRow, Item_tabItens_DI.Columns.Count)
                Registro("nItem") = itemID
                SetTrataNothingTabela(Registro, "nDI", lista2(y))
                SetTrataNothingTabela(Registro, "dDI", lista2(y))
                SetTrataNothingTabela(Registro, "xLocDesemb", lista2(y))
                SetTrataNothingTabela(Registro, "UFDesemb", lista2(y))
                SetTrataNothingTabela(Registro, "dDesemb", lista2(y))
                SetTrataNothingTabela(Registro, "tpViaTransp", lista2(y))
                SetTrataNothingTabela(Registro, "cExportador", lista2(y))

                ' The DI row is added before its adi rows are built, because Registro is
                ' reassigned to each adi row inside the inner loop.
                Item_tabItens_DI.Rows.Add(Registro)

                ' Every adi of this DI becomes one row; a DI without adi adds none. Adição rows
                ' carry only nItem, so they link to the item, not to a particular DI.
                Dim listaAdi As XmlNodeList = CType(lista2(y), XmlElement).GetElementsByTagName("adi")
                For y2 = 0 To listaAdi.Count - 1
                    Registro = CriarLinhaEmBranco(Item_tabItens_DIAdi.NewRow, Item_tabItens_DIAdi.Columns.Count)
                    Registro("nItem") = itemID
                    SetTrataNothingTabela(Registro, "nAdicao", listaAdi(y2))
                    SetTrataNothingTabela(Registro, "nSeqAdic", listaAdi(y2))
                    SetTrataNothingTabela(Registro, "cFabricante", listaAdi(y2))
                    SetTrataNothingTabela(Registro, "nDraw", listaAdi(y2))
                    SetTrataNothingTabela(Registro, "vDescDI", listaAdi(y2))
                    Item_tabItens_DIAdi.Rows.Add(Registro)
                Next
            Next

            ' One MED row per med element under prod, with each field read from that med's direct
            ' children.
            Dim listaMED As XmlNodeList = lista(iitem)("prod").GetElementsByTagName("med")
            For y = 0 To listaMED.Count - 1
                Registro = CriarLinhaEmBranco(Item_tabItens_MED.NewRow, Item_tabItens_MED.Columns.Count)
                Registro("nItem") = itemID
                SetTrataNothingTabela(Registro, "nLote", listaMED(y))
                SetTrataNothingTabela(Registro, "qLote", listaMED(y))
                SetTrataNothingTabela(Registro, "dFab", listaMED(y))
                SetTrataNothingTabela(Registro, "dVal", listaMED(y))
                SetTrataNothingTabela(Registro, "cAgreg", listaMED(y))
                SetTrataNothingTabela(Registro, "vPMC", listaMED(y))
                Item_tabItens_MED.Rows.Add(Registro)
            Next


            ' One COMB row per comb element. The first four fields come from comb itself; the rest
            ' come from its CIDE child.
            Dim listaCOMB As XmlNodeList = lista(iitem)("prod").GetElementsByTagName("comb")
            For y = 0 To listaCOMB.Count - 1
                Registro = CriarLinhaEmBranco(Item_tabItens_COMB.NewRow, Item_tabItens_COMB.Columns.Count)
                Registro("nItem") = itemID
                SetTrataNothingTabela(Registro, "cProdANP", listaCOMB(y))
                SetTrataNothingTabela(Registro, "CODIF", listaCOMB(y))
                SetTrataNothingTabela(Registro, "qTemp", listaCOMB(y))
                SetTrataNothingTabela(Registro, "UFCons", listaCOMB(y))
                ' Without a CIDE child, Nothing is passed and qBCProd, vAliqProd and vCIDE stay
                ' "".
                SetTrataNothingTabela(Registro, "qBCProd", listaCOMB(y)("CIDE"))
                SetTrataNothingTabela(Registro, "vAliqProd", listaCOMB(y)("CIDE"))
                SetTrataNothingTabela(Registro, "vCIDE", listaCOMB(y)("CIDE"))
                Item_tabItens_COMB.Rows.Add(Registro)
            Next

            ' ICMS data sits inside a single group element whose name varies. ChildNodes(0) takes
            ' that first child whatever its name, and every ICMS column is attempted against it,
            ' so only tags present in that group get values. For example, a group holding orig,
            ' CST, vBC, pICMS and vICMS fills those five and leaves CSOSN and the ST columns "".
            ' This needs imposto and ICMS to exist; an empty ICMS gives a row of "".
            Registro = CriarLinhaEmBranco(Item_tabItens_ICMS.NewRow, Item_tabItens_ICMS.Columns.Count)
            Registro("nItem") = itemID
            SetTrataNothingTabela(Registro, "orig", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "CST", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "CSOSN", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "modBC", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vBC", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "pICMS", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vICMS", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "pMVAST", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "modBCST", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vBCST", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "pICMSST", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vICMSST", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "pRedBC", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "pRedBCST", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "pCredSN", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vCredICMSSN", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "motDesICMS", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vBCSTRet", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vICMSSTRet", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vICMSSubstituto", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "pFCPDif", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vFCPDif", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vFCPEfet", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "vICMSSTDeson", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            SetTrataNothingTabela(Registro, "motDesICMSST", lista(iitem)("imposto")("ICMS").ChildNodes(0))
            Item_tabItens_ICMS.Rows.Add(Registro)

            ' Needs imposto/IPI to exist, since IPITrib and IPINT are looked up on it directly.
            ' The first five columns are read from IPI itself.
            Registro = CriarLinhaEmBranco(Item_tabItens_IPI.NewRow, Item_tabItens_IPI.Columns.Count)
            Registro("nItem") = itemID
            SetTrataNothingTabela(Registro, "clEnq", lista(iitem)("imposto")("IPI"))
            SetTrataNothingTabela(Registro, "CNPJProd", lista(iitem)("imposto")("IPI"))
            SetTrataNothingTabela(Registro, "cSelo", lista(iitem)("imposto")("IPI"))
            SetTrataNothingTabela(Registro, "qSelo", lista(iitem)("imposto")("IPI"))
            SetTrataNothingTabela(Registro, "cEnq", lista(iitem)("imposto")("IPI"))
            ' tmp carries one value at a time from SetTrataNothing, which overwrites it on every
            ' call.
            tmp = ""

            ' Rate and value fields come only from IPITrib; they stay "" when that group is
            ' absent.
            SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("IPI")("IPITrib"))
            Registro("CST") = tmp.Trim
            SetTrataNothing(tmp, "vBC", lista(iitem)("imposto")("IPI")("IPITrib"))
            Registro("vBC") = tmp.Trim
            SetTrataNothing(tmp, "pIPI", lista(iitem)("imposto")("IPI")("IPITrib"))
            Registro("pIPI") = tmp.Trim
            SetTrataNothing(tmp, "qUnid", lista(iitem)("imposto")("IPI")("IPITrib"))
            Registro("qUnid") = tmp.Trim
            SetTrataNothing(tmp, "vUnid", lista(iitem)("imposto")("IPI")("IPITrib"))
            Registro("vUnid") = tmp.Trim
            SetTrataNothing(tmp, "vIPI", lista(iitem)("imposto")("IPI")("IPITrib"))
            Registro("vIPI") = tmp.Trim

            ' When IPITrib gave no CST, the CST is taken from IPINT instead. If neither group has
            ' it, the column stays "".
            If Registro("CST").ToString.Trim.Length = 0 Then
                SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("IPI")("IPINT"))
                Registro("CST") = tmp.Trim
            End If
            Item_tabItens_IPI.Rows.Add(Registro)

            ' Only the first II under imposto is read; without one, no II row is added for this
            ' item.
            Dim listaII As XmlNodeList = lista(iitem)("imposto").GetElementsByTagName("II")
            If listaII.Count > 0 Then
                Registro = CriarLinhaEmBranco(Item_tabItens_II.NewRow, Item_tabItens_II.Columns.Count)
                Registro("nItem") = itemID
                SetTrataNothingTabela(Registro, "vBC", listaII(0))
                SetTrataNothingTabela(Registro, "vDespAdu", listaII(0))
                SetTrataNothingTabela(Registro, "vII", listaII(0))
                SetTrataNothingTabela(Registro, "vIOF", listaII(0))
                Item_tabItens_II.Rows.Add(Registro)
            End If

            ' An ISS element adds one ISS row and reclassifies the item. The change still reaches
            ' Item_tabItens because RegistroItem has not been added yet.
            Dim listaISS As XmlNodeList = lista(iitem)("imposto").GetElementsByTagName("ISS")
            If listaISS.Count > 0 Then
                RegistroItem("TipoItem") = "S"
                Registro = CriarLinhaEmBranco(Item_tabItens_ISS.NewRow, Item_tabItens_ISS.Columns.Count)
                Registro("nItem") = itemID
                SetTrataNothingTabela(Registro, "vAliq", listaISS(0))
                SetTrataNothingTabela(Registro, "vISSQN", listaISS(0))
                SetTrataNothingTabela(Registro, "cListServ", listaISS(0))
                SetTrataNothingTabela(Registro, "cSitTrib", listaISS(0))
                Item_tabItens_ISS.Rows.Add(Registro)
            End If
            ':::::::::::: TRATAMENTO DO PIS E COFINS ::::::::::::::::::::
            Registro = CriarLinhaEmBranco(Item_tabItens_PIS.NewRow, Item_tabItens_PIS.Columns.Count)
            ' PIS groups are tried in a fixed order: PISAliq, PISQtde, PISNT, PISOutr, then PISST.
            ' A group wins only when its CST is non-empty; a group that is present but has an
            ' empty CST falls through to the next. For example,
            ' <PIS><PISNT><CST>07</CST></PISNT></PIS> fails the first two checks, then sets CST
            ' "07" and leaves every other column "". Needs imposto/PIS to exist.
            Registro("nItem") = itemID
            SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("PIS")("PISAliq"))

            ' PISAliq fills the percentage-based columns; qBCProd and vAliqProd stay "".
            If tmp.Trim.Length <> 0 Then
                Registro("CST") = tmp.Trim
                SetTrataNothingTabela(Registro, "vBC", lista(iitem)("imposto")("PIS")("PISAliq"))
                SetTrataNothingTabela(Registro, "pPIS", lista(iitem)("imposto")("PIS")("PISAliq"))
                SetTrataNothingTabela(Registro, "vPIS", lista(iitem)("imposto")("PIS")("PISAliq"))
                SetTrataNothingTabela(Registro, "indSomaPISST", lista(iitem)("imposto")("PIS")("PISAliq"))
            Else
                ' PISQtde fills the quantity-based columns; vBC, pPIS and indSomaPISST stay "".
                SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("PIS")("PISQtde"))
                If tmp.Trim.Length <> 0 Then
                    Registro("CST") = tmp.Trim
                    SetTrataNothingTabela(Registro, "qBCProd", lista(iitem)("imposto")("PIS")("PISQtde"))
                    SetTrataNothingTabela(Registro, "vAliqProd", lista(iitem)("imposto")("PIS")("PISQtde"))
                    SetTrataNothingTabela(Registro, "vPIS", lista(iitem)("imposto")("PIS")("PISQtde"))
                Else
                    ' PISNT contributes only its CST.
                    SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("PIS")("PISNT"))
                    If tmp.Trim.Length <> 0 Then
                        Registro("CST") = tmp.Trim
                    Else
                        SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("PIS")("PISOutr"))
                        If tmp.Trim.Length <> 0 Then
                            Registro("CST") = tmp.Trim
                            ' Re-reads the same CST already stored on the line above, so the
                            ' column ends with the same trimmed value.
                            SetTrataNothingTabela(Registro, "CST", lista(iitem)("imposto")("PIS")("PISOutr"))
                            SetTrataNothingTabela(Registro, "vBC", lista(iitem)("imposto")("PIS")("PISOutr"))
                            SetTrataNothingTabela(Registro, "pPIS", lista(iitem)("imposto")("PIS")("PISOutr"))
                            SetTrataNothingTabela(Registro, "qBCProd", lista(iitem)("imposto")("PIS")("PISOutr"))
                            SetTrataNothingTabela(Registro, "vAliqProd", lista(iitem)("imposto")("PIS")("PISOutr"))
                            SetTrataNothingTabela(Registro, "vPIS", lista(iitem)("imposto")("PIS")("PISOutr"))
                        Else
                            ' Reached only when none of the four earlier groups had a CST. PISST
                            ' values are copied, but CST stays "". If PISST is also absent, every
                            ' field except nItem stays "".
                            SetTrataNothingTabela(Registro, "vBC", lista(iitem)("imposto")("PIS")("PISST"))
                            SetTrataNothingTabela(Registro, "pPIS", lista(iitem)("imposto")("PIS")("PISST"))
                            SetTrataNothingTabela(Registro, "qBCProd", lista(iitem)("imposto")("PIS")("PISST"))
                            SetTrataNothingTabela(Registro, "vAliqProd", lista(iitem)("imposto")("PIS")("PISST"))
                            SetTrataNothingTabela(Registro, "vPIS", lista(iitem)("imposto")("PIS")("PISST"))
                        End If
                    End If
                End If
            End If
            ' Added on every path, so PIS always has exactly one row per item.
            Item_tabItens_PIS.Rows.Add(Registro)

            ' Mirrors the PIS chain for COFINS, with the order COFINSAliq, COFINSQtde, COFINSNT,
            ' COFINSOutr, then COFINSST. It has the same rule that a group wins only with a
            ' non-empty CST. Needs imposto/COFINS to exist.
            Registro = CriarLinhaEmBranco(Item_tabItens_COFINS.NewRow, Item_tabItens_COFINS.Columns.Count)
            Registro("nItem") = itemID
            SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("COFINS")("COFINSAliq"))
            ' COFINSAliq fills the percentage columns and indSomaCOFINSST; the quantity columns
            ' stay "".
            If tmp.Trim.Length <> 0 Then
                Registro("CST") = tmp.Trim
                SetTrataNothingTabela(Registro, "vBC", lista(iitem)("imposto")("COFINS")("COFINSAliq"))
                SetTrataNothingTabela(Registro, "pCOFINS", lista(iitem)("imposto")("COFINS")("COFINSAliq"))
                SetTrataNothingTabela(Registro, "vCOFINS", lista(iitem)("imposto")("COFINS")("COFINSAliq"))
                SetTrataNothingTabela(Registro, "indSomaCOFINSST", lista(iitem)("imposto")("COFINS")("COFINSAliq"))
            Else
                SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("COFINS")("COFINSQtde"))
                If tmp.Trim.Length <> 0 Then
                    Registro("CST") = tmp.Trim
                    SetTrataNothingTabela(Registro, "qBCProd", lista(iitem)("imposto")("COFINS")("COFINSQtde"))
                    SetTrataNothingTabela(Registro, "vAliqProd", lista(iitem)("imposto")("COFINS")("COFINSQtde"))
                    SetTrataNothingTabela(Registro, "vCOFINS", lista(iitem)("imposto")("COFINS")("COFINSQtde"))
                Else
                    ' COFINSNT contributes only its CST.
                    SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("COFINS")("COFINSNT"))
                    If tmp.Trim.Length <> 0 Then
                        Registro("CST") = tmp.Trim
                    Else
                        SetTrataNothing(tmp, "CST", lista(iitem)("imposto")("COFINS")("COFINSOutr"))
                        If tmp.Trim.Length <> 0 Then
                            Registro("CST") = tmp.Trim
                            SetTrataNothingTabela(Registro, "CST", lista(iitem)("imposto")("COFINS")("COFINSOutr"))
                            SetTrataNothingTabela(Registro, "vBC", lista(iitem)("imposto")("COFINS")("COFINSOutr"))
                            SetTrataNothingTabela(Registro, "pCOFINS", lista(iitem)("imposto")("COFINS")("COFINSOutr"))
                            SetTrataNothingTabela(Registro, "qBCProd", lista(iitem)("imposto")("COFINS")("COFINSOutr"))
                            SetTrataNothingTabela(Registro, "vAliqProd", lista(iitem)("imposto")("COFINS")("COFINSOutr"))
                            SetTrataNothingTabela(Registro, "vCOFINS", lista(iitem)("imposto")("COFINS")("COFINSOutr"))
                        Else
                            ' Fallback with no CST check, as in the PIS chain: CST stays "", and
                            ' the values come from COFINSST when present.
                            SetTrataNothingTabela(Registro, "vBC", lista(iitem)("imposto")("COFINS")("COFINSST"))
                            SetTrataNothingTabela(Registro, "pCOFINS", lista(iitem)("imposto")("COFINS")("COFINSST"))
                            SetTrataNothingTabela(Registro, "qBCProd", lista(iitem)("imposto")("COFINS")("COFINSST"))
                            SetTrataNothingTabela(Registro, "vAliqProd", lista(iitem)("imposto")("COFINS")("COFINSST"))
                            SetTrataNothingTabela(Registro, "vCOFINS", lista(iitem)("imposto")("COFINS")("COFINSST"))
                        End If
                    End If
                End If
            End If
            Item_tabItens_COFINS.Rows.Add(Registro)

            ' infAdProd is read from det itself, not from prod. Only after this read is the item
            ' row complete.
            SetTrataNothingTabela(RegistroItem, "infAdProd", lista(iitem)("infAdProd"))
            ' Added last, so any earlier change to RegistroItem, including the ISS switch to "S",
            ' is kept in the table.
            Item_tabItens.Rows.Add(RegistroItem)
        Next


    End Sub

End Class
