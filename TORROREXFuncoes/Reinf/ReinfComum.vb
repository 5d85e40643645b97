''' <summary>
''' What the EFD-REINF helpers share: the event XML of the public layout (v2.01.02), the event
''' file under the XML folder, and the parameterised access to the event tables.
''' </summary>
Friend Module ReinfComum

    Friend Const VersaoLayout As String = "v2_01_02"

    ''' <summary>The namespace of an event schema, e.g. "evtInfoContribuinte".</summary>
    Friend Function EspacoNomes(ByVal Schema As String) As XNamespace
        Return XNamespace.Get("http://www.reinf.esocial.gov.br/schemas/" & Schema & "/" & VersaoLayout)
    End Function

    ''' <summary>
    ''' The event identifier of the layout: "ID" followed by the 34 digits the screens build
    ''' (tpInsc, nrInsc padded to 14, date and time, sequence).
    ''' </summary>
    Friend Function IdEvento(ByVal ID As String) As String
        ID = ID.Trim
        If ID.StartsWith("ID") Then Return ID
        Return "ID" & ID
    End Function

    ''' <summary>Element with its text, or Nothing (left out of the XML) when the value is empty.</summary>
    Friend Function Opc(ByVal Nome As XName, ByVal Valor As Object) As XElement
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return Nothing
        Dim Texto As String = Valor.ToString.Trim
        If Texto = "" Then Return Nothing
        Return New XElement(Nome, Texto)
    End Function

    ''' <summary>Element with its text, written even when empty.</summary>
    Friend Function Obr(ByVal Nome As XName, ByVal Valor As Object) As XElement
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return New XElement(Nome, "")
        Return New XElement(Nome, Valor.ToString.Trim)
    End Function

    ''' <summary>Number of the inscription as the layout wants it: the CNPJ root (8 digits) for tpInsc 1.</summary>
    Friend Function NrInscContribuinte(ByVal tpInsc As String, ByVal nrInsc As String) As String
        Dim Digitos As String = SoDigitos(nrInsc)
        If tpInsc.Trim = "1" AndAlso Digitos.Length > 8 Then Return Digitos.Substring(0, 8)
        Return Digitos
    End Function

    Friend Function SoDigitos(ByVal Texto As String) As String
        If Texto Is Nothing Then Return ""
        Return New String(Texto.Where(Function(c) Char.IsDigit(c)).ToArray)
    End Function

    ''' <summary>"MM/yyyy" (or any date text) as the layout's "yyyy-MM"; empty stays empty.</summary>
    Friend Function PeriodoLayout(ByVal Periodo As String) As String
        If Periodo Is Nothing OrElse Periodo.Trim = "" Then Return ""
        Dim p As String = Periodo.Trim
        If p.Length = 7 AndAlso p(4) = "-"c Then Return p
        If p.Length = 7 AndAlso p(2) = "/"c Then Return p.Substring(3, 4) & "-" & p.Substring(0, 2)
        Return Format(CDate(p), "yyyy-MM")
    End Function

    ''' <summary>A date typed "dd/MM/yyyy" as the layout's "yyyy-MM-dd".</summary>
    Friend Function DataLayout(ByVal Data As String) As String
        If Data Is Nothing OrElse Data.Trim = "" Then Return ""
        Dim d As String = Data.Trim
        If d.Length = 10 AndAlso d(4) = "-"c Then Return d
        If d.Length >= 10 AndAlso d(2) = "/"c AndAlso d(5) = "/"c Then Return d.Substring(6, 4) & "-" & d.Substring(3, 2) & "-" & d.Substring(0, 2)
        Return Format(CDate(d), "yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' A value as the layout writes it ("1234,50"). A text is read in the Brazilian form the
    ''' screens type and show ("1.234,50", "1.000"), whatever the machine's culture; a number from
    ''' the base is taken as it is. "" when empty.
    ''' </summary>
    Friend Function ValorLayout(ByVal Valor As Object) As String
        If Valor Is Nothing OrElse IsDBNull(Valor) OrElse Valor.ToString.Trim = "" Then Return ""
        Dim v As Decimal
        If TypeOf Valor Is String Then
            Dim Texto As String = CStr(Valor).Trim
            v = Decimal.Parse(Texto, Globalization.NumberStyles.Number, New Globalization.CultureInfo("pt-BR"))
        Else
            v = Convert.ToDecimal(Valor)
        End If
        Return v.ToString("0.00", Globalization.CultureInfo.InvariantCulture).Replace(".", ",")
    End Function

    Friend Function IdeEventoTabela(ByVal ns As XNamespace, ByVal tpAmb As String, ByVal procEmi As String, ByVal verProc As String) As XElement
        Return New XElement(ns + "ideEvento",
                            Obr(ns + "tpAmb", PadraoSeVazio(tpAmb, TORROREXFuncoes.Diversos.Reinv_var_tpAmb)),
                            Obr(ns + "procEmi", PadraoSeVazio(procEmi, "1")),
                            Obr(ns + "verProc", PadraoSeVazio(verProc, TORROREXFuncoes.Diversos.Reinv_var_verProc)))
    End Function

    Friend Function IdeEventoPeriodico(ByVal ns As XNamespace, ByVal indRetif As String, ByVal nrRecibo As String, ByVal perApur As String,
                                       ByVal tpAmb As String, ByVal procEmi As String, ByVal verProc As String, Optional ByVal ComRetificacao As Boolean = True) As XElement
        Dim ide As New XElement(ns + "ideEvento")
        If ComRetificacao Then
            ide.Add(Obr(ns + "indRetif", PadraoSeVazio(indRetif, "1")))
            If indRetif IsNot Nothing AndAlso indRetif.Trim = "2" Then ide.Add(Obr(ns + "nrRecibo", nrRecibo))
        End If
        ide.Add(Obr(ns + "perApur", PeriodoLayout(perApur)))
        ide.Add(IdeEventoTabela(ns, tpAmb, procEmi, verProc).Elements)
        Return ide
    End Function

    Friend Function IdeContri(ByVal ns As XNamespace, ByVal tpInsc As String, ByVal nrInsc As String) As XElement
        Dim tp As String = PadraoSeVazio(tpInsc, "1")
        Return New XElement(ns + "ideContri", Obr(ns + "tpInsc", tp), Obr(ns + "nrInsc", NrInscContribuinte(tp, nrInsc)))
    End Function

    ''' <summary>The whole document: &lt;Reinf&gt; with the event element carrying its id.</summary>
    Friend Function DocumentoEvento(ByVal ns As XNamespace, ByVal TagEvento As String, ByVal ID As String, ParamArray Conteudo() As Object) As XDocument
        Return New XDocument(New XDeclaration("1.0", "UTF-8", Nothing),
                             New XElement(ns + "Reinf",
                                          New XElement(ns + TagEvento, New XAttribute("id", IdEvento(ID)), Conteudo)))
    End Function

    Friend Function PadraoSeVazio(ByVal Valor As String, ByVal Padrao As String) As String
        If Valor Is Nothing OrElse Valor.Trim = "" Then Return Padrao
        Return Valor.Trim
    End Function

    ''' <summary>
    ''' Writes the event into PathXML\REINF\ (named by event and ID) and returns the XML text
    ''' that the helpers keep in XMLEvt.
    ''' </summary>
    Friend Function GravarEvento(ByVal Documento As XDocument, ByVal PathXML As String, ByVal Evento As String, ByVal ID As String) As String
        Dim Texto As String = Documento.Declaration.ToString & Documento.Root.ToString(SaveOptions.DisableFormatting)
        If PathXML IsNot Nothing AndAlso PathXML.Trim <> "" Then
            Dim Pasta As String = IO.Path.Combine(PathXML, "REINF")
            IO.Directory.CreateDirectory(Pasta)
            IO.File.WriteAllText(IO.Path.Combine(Pasta, Evento & "-" & ID.Trim & ".xml"), Texto, New Text.UTF8Encoding(False))
        End If
        Return Texto
    End Function

#Region "Banco"

    ''' <summary>Runs a query with positional (?) parameters and returns its rows.</summary>
    Friend Function Consultar(ByVal ConnectionString As String, ByVal SQL As String, ParamArray Valores() As Object) As DataTable
        Return AcessoBanco.Consultar(ConnectionString, SQL, Valores)
    End Function

    ''' <summary>Runs a command with positional (?) parameters; returns the rows affected.</summary>
    Friend Function Executar(ByVal ConnectionString As String, ByVal SQL As String, ParamArray Valores() As Object) As Integer
        Return AcessoBanco.Executar(ConnectionString, SQL, Valores)
    End Function

    ''' <summary>Text of a column of the first row, "" when there is no row or the value is null.</summary>
    Friend Function Campo(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Linha Is Nothing OrElse Not Linha.Table.Columns.Contains(Coluna) OrElse IsDBNull(Linha(Coluna)) Then Return ""
        Return Linha(Coluna).ToString.Trim
    End Function

    ''' <summary>
    ''' Saves one event row: the row of that ID is replaced by the given columns, so a save of
    ''' an existing ID updates it. Returns the INSERT run.
    ''' </summary>
    Friend Function GravarLinha(ByVal ConnectionString As String, ByVal Tabela As String, ByVal ID As String, ByVal Colunas As Dictionary(Of String, Object)) As String
        Executar(ConnectionString, "DELETE FROM " & Tabela & " WHERE ID = ?", ID)
        Dim Nomes As New List(Of String) From {"ID"}
        Dim Valores As New List(Of Object) From {ID}
        For Each c As KeyValuePair(Of String, Object) In Colunas
            Nomes.Add(c.Key)
            Valores.Add(c.Value)
        Next
        Dim SQL As String = "INSERT INTO " & Tabela & " (" & String.Join(", ", Nomes) & ") VALUES (" &
                            String.Join(", ", Nomes.Select(Function(n) "?")) & ")"
        Executar(ConnectionString, SQL, Valores.ToArray)
        Return SQL
    End Function

    ''' <summary>The contact of the last R-1000 kept for the CaixaEntrada (Nothing when none).</summary>
    Friend Function ContatoR1000(ByVal ConnectionString As String, ByVal CaixaEntrada As String) As DataRow
        Dim Contato As DataTable = Consultar(ConnectionString,
            "SELECT TOP 1 nmCtt, cpfCtt, foneFixo, foneCel, email FROM R1000REINF WHERE CaixaEntrada = ? ORDER BY DataHora DESC", CaixaEntrada)
        If Contato.Rows.Count = 0 Then Return Nothing
        Return Contato.Rows(0)
    End Function

#End Region

#Region "Digitos verificadores"

    ''' <summary>True when the 11 digits of the CPF carry its two check digits.</summary>
    Friend Function CPFValido(ByVal CPF As String) As Boolean
        Dim d As String = SoDigitos(CPF)
        If d.Length <> 11 OrElse d.Distinct.Count = 1 Then Return False
        Dim Calculado As String = d.Substring(0, 9)
        For Passo As Integer = 0 To 1
            Dim Soma As Integer = 0
            Dim Peso As Integer = Calculado.Length + 1
            For Each c As Char In Calculado
                Soma += (AscW(c) - 48) * Peso
                Peso -= 1
            Next
            Dim Resto As Integer = Soma Mod 11
            Calculado &= If(Resto < 2, 0, 11 - Resto).ToString
        Next
        Return Calculado = d
    End Function

    ''' <summary>True when the 14 digits of the CNPJ carry its two check digits.</summary>
    Friend Function CNPJValido(ByVal CNPJ As String) As Boolean
        Dim d As String = SoDigitos(CNPJ)
        If d.Length <> 14 OrElse d.Distinct.Count = 1 Then Return False
        Dim Calculado As String = d.Substring(0, 12)
        For Passo As Integer = 0 To 1
            Dim Soma As Integer = 0
            Dim Peso As Integer = 2
            For i As Integer = Calculado.Length - 1 To 0 Step -1
                Soma += (AscW(Calculado(i)) - 48) * Peso
                Peso = If(Peso = 9, 2, Peso + 1)
            Next
            Dim Resto As Integer = Soma Mod 11
            Calculado &= If(Resto < 2, 0, 11 - Resto).ToString
        Next
        Return Calculado = d
    End Function

#End Region

End Module
