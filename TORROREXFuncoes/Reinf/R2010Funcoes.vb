''' <summary>
''' EFD-REINF R-2010 (serviços tomados) and R-2020 (serviços prestados), one screen for both
''' (TipoServico "T" is R-2010, any other R-2020): the event in table R2010REINF / R2020REINF and
''' its notes, one row per note and service type, in R2010REINFNotas / R2020REINFNotas. The
''' event's totals are the sums of its notes; loading an event builds its XML (evtServTom or
''' evtServPrest) in XMLEvt.
''' </summary>
Public Class R2010Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    ''' <summary>The participant's notes screen names the same base by this name.</summary>
    Public ConnectionStringLANROBEX As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""
    ''' <summary>"T" for R-2010 (tomados), "P" for R-2020 (prestados).</summary>
    Public TipoServico As String = "T"
    ''' <summary>"R2010" or "R2020", and the screen the change came from; kept with the notes.</summary>
    Public Evento As String = ""
    Public Origem As String = ""
    ''' <summary>Why notes were deleted; kept in the event.</summary>
    Public Justificativa As String = ""
    Public cnpjPrestador As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsCentralizador As String = ""
    ''' <summary>The last SQL run, for the REINF log.</summary>
    Public SQL As String = ""
    Public XMLEvt As String = ""

    ''' <summary>The event's fields (columns of R2010REINF / R2020REINF) and its notes, as loaded by BuscaRegistroIDR2010/2020.</summary>
    Public Registro As DataRow
    Public Notas As New DataTable

    Private Shared ReadOnly ColunasNota() As String = {"numDocto", "serie", "dtEmissaoNF", "tpServico", "obs", "vlrBruto", "vlrBaseRet", "vlrRetencao", "vlrRetSub",
                                                        "vlrNRetPrinc", "vlrServicos15", "vlrServicos20", "vlrServicos25", "vlrAdicional", "vlrNRetAdic"}
    ''' <summary>Each total of the event and the column of the notes it sums.</summary>
    Private Shared ReadOnly Totais(,) As String = {{"vlrTotalBruto", "vlrBruto"}, {"vlrTotalBaseRet", "vlrBaseRet"}, {"vlrTotalRetPrinc", "vlrRetencao"},
                                                   {"vlrTotalRetAdic", "vlrAdicional"}, {"vlrTotalNRetPrinc", "vlrNRetPrinc"}, {"vlrTotalNRetAdic", "vlrNRetAdic"}}

    Private Function Base() As String
        If ConnectionStringMYGASGER IsNot Nothing AndAlso ConnectionStringMYGASGER.Trim <> "" Then Return ConnectionStringMYGASGER
        Return ConnectionStringLANROBEX
    End Function

    Private Function Tabela() As String
        Return If(TipoServico.Trim = "T", "R2010REINF", "R2020REINF")
    End Function

    ''' <summary>The notes of the grid become the notes of the R-2010 event ID; the totals follow.</summary>
    Public Sub SalvaR2010ItensGrid(ByVal Grid As DataGridView)
        TipoServico = "T"
        SalvaNotas(Grid)
    End Sub

    ''' <summary>The notes of the grid become the notes of the R-2020 event ID; the totals follow.</summary>
    Public Sub SalvaR2020ItensGrid(ByVal Grid As DataGridView)
        TipoServico = "P"
        SalvaNotas(Grid)
    End Sub

    Private Sub SalvaNotas(ByVal Grid As DataGridView)
        ReinfComum.Executar(Base(), "DELETE FROM " & Tabela() & "Notas WHERE ID = ?", ID.Trim)
        Dim Nomes As New List(Of String) From {"ID", "CaixaEntrada"}
        Nomes.AddRange(ColunasNota)
        Nomes.AddRange({"Origem", "Usuario", "DataHora"})
        Dim Insert As String = "INSERT INTO " & Tabela() & "Notas (" & String.Join(", ", Nomes) & ") VALUES (" & String.Join(", ", Nomes.Select(Function(n) "?")) & ")"
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            Dim Valores As New List(Of Object) From {ID.Trim, CaixaEntrada}
            Valores.AddRange(ColunasNota.Select(Function(c) CObj(ReinfGrade.Celula(Linha, c))))
            Valores.AddRange({Origem, Usuario, Now})
            ReinfComum.Executar(Base(), Insert, Valores.ToArray)
        Next
        CalculaTotais()
        SQL = Insert
    End Sub

    ''' <summary>Deletes note NF of the R-2010 event IDNota (every note when NF is empty) and keeps the justification.</summary>
    Public Sub ExcluiNota2010Itens(ByVal IDNota As String, ByVal NF As String)
        TipoServico = "T"
        If NF Is Nothing OrElse NF.Trim = "" Then
            SQL = "DELETE FROM R2010REINFNotas WHERE ID = ?"
            ReinfComum.Executar(Base(), SQL, IDNota.Trim)
        Else
            SQL = "DELETE FROM R2010REINFNotas WHERE ID = ? AND numDocto = ?"
            ReinfComum.Executar(Base(), SQL, IDNota.Trim, NF.Trim)
        End If
        If Justificativa.Trim <> "" Then ReinfComum.Executar(Base(), "UPDATE R2010REINF SET Justificativa = ? WHERE ID = ?", Justificativa, IDNota.Trim)
    End Sub

    ''' <summary>Deletes the event IDExcluir with its notes.</summary>
    Public Sub ExcluiRegistroR2010REINF(ByVal IDExcluir As String)
        ReinfComum.Executar(Base(), "DELETE FROM " & Tabela() & "Notas WHERE ID = ?", IDExcluir.Trim)
        SQL = "DELETE FROM " & Tabela() & " WHERE ID = ?"
        ReinfComum.Executar(Base(), SQL, IDExcluir.Trim)
    End Sub

    ''' <summary>The totals of the event ID become the sums of its notes.</summary>
    Public Sub CalculaTotais()
        Dim Somas As New List(Of String)
        For i As Integer = 0 To Totais.GetUpperBound(0)
            Somas.Add(Totais(i, 0) & " = (SELECT COALESCE(SUM(CAST(REPLACE(REPLACE(N." & Totais(i, 1) & ", '.', ''), ',', '.') AS DECIMAL(18, 2))), 0) FROM " &
                      Tabela() & "Notas N WHERE N.ID = ?)")
        Next
        SQL = "UPDATE " & Tabela() & " SET " & String.Join(", ", Somas) & " WHERE ID = ?"
        ReinfComum.Executar(Base(), SQL, Enumerable.Repeat(CObj(ID.Trim), Somas.Count + 1).ToArray)
    End Sub

    ''' <summary>Loads the R-2010 event ID (of prestador cnpjPrestador when given) with its notes and builds its XML.</summary>
    Public Sub BuscaRegistroIDR2010()
        TipoServico = "T"
        Busca()
    End Sub

    ''' <summary>Loads the R-2020 event ID with its notes and builds its XML.</summary>
    Public Sub BuscaRegistroIDR2020()
        TipoServico = "P"
        Busca()
    End Sub

    Private Sub Busca()
        Dim Eventos As DataTable = ReinfComum.Consultar(Base(), "SELECT * FROM " & Tabela() & " WHERE ID = ?", ID.Trim)
        If Eventos.Rows.Count = 0 Then Throw New Exception("Evento " & If(TipoServico = "T", "R-2010", "R-2020") & " " & ID & " não encontrado.")
        Registro = Eventos.Rows(0)
        If cnpjPrestador Is Nothing OrElse cnpjPrestador.Trim = "" Then cnpjPrestador = ReinfComum.Campo(Registro, "cnpjPrestador")
        Notas = ReinfComum.Consultar(Base(), "SELECT * FROM " & Tabela() & "Notas WHERE ID = ? ORDER BY serie, numDocto", ID.Trim)
        GeraXMLEvento()
    End Sub

    ''' <summary>
    ''' Builds in XMLEvt the event of Registro and Notas (layout v2.01.02): evtServTom for R-2010,
    ''' evtServPrest for R-2020. A note is one nfs with one infoTpServ per service type; the totals
    ''' are the sums of the notes.
    ''' </summary>
    Public Sub GeraXMLEvento()
        Dim Tomados As Boolean = TipoServico.Trim = "T"
        Dim ns As XNamespace = ReinfComum.EspacoNomes(If(Tomados, "evtTomadorServicos", "evtPrestadorServicos"))
        Dim Campo = Function(c As String) ReinfComum.Campo(Registro, c)
        Dim Soma = Function(c As String) Notas.Rows.Cast(Of DataRow).Sum(Function(r) Valor(ReinfComum.Campo(r, c)))

        Dim TotaisXML As New List(Of XElement) From {
            ReinfGrade.ValorObr(ns + "vlrTotalBruto", NotasBrutas()),
            ReinfGrade.ValorObr(ns + "vlrTotalBaseRet", Soma("vlrBaseRet")),
            ReinfGrade.ValorObr(ns + "vlrTotalRetPrinc", Soma("vlrRetencao")),
            ReinfGrade.ValorOpc(ns + "vlrTotalRetAdic", Soma("vlrAdicional")),
            ReinfGrade.ValorOpc(ns + "vlrTotalNRetPrinc", Soma("vlrNRetPrinc")),
            ReinfGrade.ValorOpc(ns + "vlrTotalNRetAdic", Soma("vlrNRetAdic"))}

        Dim Grupo As XElement
        Dim Estab As XElement
        If Tomados Then
            Grupo = New XElement(ns + "idePrestServ", ReinfComum.Obr(ns + "cnpjPrestador", ReinfComum.SoDigitos(cnpjPrestador)), TotaisXML,
                                 ReinfComum.Obr(ns + "indCPRB", ReinfComum.PadraoSeVazio(Campo("indCPRB"), "0")), NfsXML(ns))
            Estab = New XElement(ns + "infoServTom",
                                 New XElement(ns + "ideEstabObra",
                                              ReinfComum.Obr(ns + "tpInscEstab", ReinfComum.PadraoSeVazio(Campo("tpInscEstab"), "1")),
                                              ReinfComum.Obr(ns + "nrInscEstab", ReinfComum.SoDigitos(Campo("nrInscEstab"))),
                                              ReinfComum.Obr(ns + "indObra", ReinfComum.PadraoSeVazio(Campo("indObra"), "0")),
                                              Grupo))
        Else
            Grupo = New XElement(ns + "ideTomador",
                                 ReinfComum.Obr(ns + "tpInscTomador", ReinfComum.PadraoSeVazio(Campo("tpInscTomador"), "1")),
                                 ReinfComum.Obr(ns + "nrInscTomador", ReinfComum.SoDigitos(Campo("nrInscTomador"))),
                                 ReinfComum.Obr(ns + "indObra", ReinfComum.PadraoSeVazio(Campo("indObra"), "0")),
                                 TotaisXML, NfsXML(ns))
            Estab = New XElement(ns + "infoServPrest",
                                 New XElement(ns + "ideEstabPrest",
                                              ReinfComum.Obr(ns + "tpInscEstabPrest", ReinfComum.PadraoSeVazio(Campo("tpInscEstab"), "1")),
                                              ReinfComum.Obr(ns + "nrInscEstabPrest", ReinfComum.SoDigitos(Campo("nrInscEstab"))),
                                              Grupo))
        End If

        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, If(Tomados, "evtServTom", "evtServPrest"), ID,
            ReinfComum.IdeEventoPeriodico(ns, Campo("indRetif"), Campo("nrRecibo"), ReinfGrade.Periodo(Campo("perApur")), "", "", ""),
            ReinfComum.IdeContri(ns, Campo("tpInsc"), If(Campo("nrInsc") = "", CaixaEntrada, Campo("nrInsc"))),
            Estab)
        XMLEvt = ReinfComum.GravarEvento(Documento, "", If(Tomados, "R2010", "R2020"), ID)
    End Sub

    ''' <summary>A note's values for the layout: vlrBruto counts once per note, whatever its service types.</summary>
    Private Function NotasBrutas() As Decimal
        Return Notas.Rows.Cast(Of DataRow).GroupBy(Function(r) ChaveNota(r)).Sum(Function(g) Valor(ReinfComum.Campo(g.First, "vlrBruto")))
    End Function

    Private Shared Function ChaveNota(ByVal r As DataRow) As String
        Return ReinfComum.Campo(r, "serie") & "|" & ReinfComum.Campo(r, "numDocto") & "|" & ReinfGrade.Data(r, "dtEmissaoNF")
    End Function

    Private Function NfsXML(ByVal ns As XNamespace) As IEnumerable(Of XElement)
        Return Notas.Rows.Cast(Of DataRow).GroupBy(Function(r) ChaveNota(r)).Select(
            Function(g) New XElement(ns + "nfs",
                                     ReinfComum.Obr(ns + "serie", ReinfComum.PadraoSeVazio(ReinfComum.Campo(g.First, "serie"), "0")),
                                     ReinfComum.Obr(ns + "numDocto", ReinfComum.Campo(g.First, "numDocto")),
                                     ReinfComum.Obr(ns + "dtEmissaoNF", ReinfGrade.Data(g.First, "dtEmissaoNF")),
                                     ReinfGrade.ValorObr(ns + "vlrBruto", ReinfComum.Campo(g.First, "vlrBruto")),
                                     ReinfComum.Opc(ns + "obs", ReinfComum.Campo(g.First, "obs")),
                                     g.Select(Function(r) New XElement(ns + "infoTpServ",
                                                                       ReinfComum.Obr(ns + "tpServico", ReinfComum.Campo(r, "tpServico")),
                                                                       ReinfGrade.ValorObr(ns + "vlrBaseRet", ReinfComum.Campo(r, "vlrBaseRet")),
                                                                       ReinfGrade.ValorObr(ns + "vlrRetencao", ReinfComum.Campo(r, "vlrRetencao")),
                                                                       ReinfGrade.ValorOpc(ns + "vlrRetSub", ReinfComum.Campo(r, "vlrRetSub")),
                                                                       ReinfGrade.ValorOpc(ns + "vlrNRetPrinc", ReinfComum.Campo(r, "vlrNRetPrinc")),
                                                                       ReinfGrade.ValorOpc(ns + "vlrServicos15", ReinfComum.Campo(r, "vlrServicos15")),
                                                                       ReinfGrade.ValorOpc(ns + "vlrServicos20", ReinfComum.Campo(r, "vlrServicos20")),
                                                                       ReinfGrade.ValorOpc(ns + "vlrServicos25", ReinfComum.Campo(r, "vlrServicos25")),
                                                                       ReinfGrade.ValorOpc(ns + "vlrAdicional", ReinfComum.Campo(r, "vlrAdicional")),
                                                                       ReinfGrade.ValorOpc(ns + "vlrNRetAdic", ReinfComum.Campo(r, "vlrNRetAdic"))))))
    End Function

    ''' <summary>A value typed on the screen ("1.234,50") or kept by the base, as a number.</summary>
    Private Shared Function Valor(ByVal Texto As String) As Decimal
        Dim Layout As String = ReinfComum.ValorLayout(Texto)
        If Layout = "" Then Return 0D
        Return Decimal.Parse(Layout.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Prints the events of the month (Ano, Mes): every one, or only those sent with a receipt.</summary>
    Public Sub ImprimeRelGeral(ByVal ApenasEnviados As Boolean)
        SQL = "SELECT T.ID, T.perApur, T.nrInscEstab, T.cnpjPrestador, T.vlrTotalBruto, T.vlrTotalBaseRet, T.vlrTotalRetPrinc, T.indRetif, T.nrRecibo FROM " & Tabela() & " T " &
              "WHERE T.CaixaEntrada = ? AND T.Ano = ? AND T.Mes = ?"
        If ApenasEnviados Then SQL &= " AND EXISTS (SELECT 1 FROM REINFEnvios E WHERE E.ID = T.ID AND E.nrRecibo <> '')"
        SQL &= " ORDER BY T.ID"
        Dim Eventos As DataTable = ReinfComum.Consultar(Base(), SQL, CaixaEntrada, CInt(Ano).ToString, CInt(Mes).ToString)
        ReinfGrade.ImprimeLista(MySettingsNomeCentralizador & " - " & If(TipoServico.Trim = "T", "R-2010 - Serviços tomados", "R-2020 - Serviços prestados") & " - " &
                                CInt(Mes).ToString("00") & "/" & Ano & " - " & CaixaEntrada,
                                Eventos, {"ID", "perApur", "nrInscEstab", "cnpjPrestador", "vlrTotalBruto", "vlrTotalBaseRet", "vlrTotalRetPrinc", "nrRecibo"})
    End Sub

End Class
