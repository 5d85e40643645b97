''' <summary>
''' EFD-REINF R-2060 (contribuição previdenciária sobre a receita bruta, CPRB): the event in table
''' R2060REINF, its activities in R2060REINFItens, their adjustments in R2060REINFAjustes and
''' the suspension processes in R2060REINFProcessos.
''' </summary>
Public Class R2060Funcoes

    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    ''' <summary>The adjustments screen names the same base by this name.</summary>
    Public ConnectionStringLANROBEX As String = ""
    Public CaixaEntrada As String = ""
    Public Usuario As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public ID As String = ""
    ''' <summary>The last SQL run, for the REINF log.</summary>
    Public SQL As String = ""

    Public indRetif As String = "1"
    Public nrRecibo As String = ""
    Public perApur As String = ""
    Public tpInsc As String = "1"
    Public nrInsc As String = ""
    Public tpInscEstab As String = "1"
    Public nrInscEstab As String = ""
    Public vlrRecBrutaTotal As String = ""
    Public vlrCPApurTotal As String = ""
    Public vlrCPRBSuspTotal As String = ""
    ''' <summary>The activity the processes and adjustments being saved belong to.</summary>
    Public codAtivEcon As String = ""

    ''' <summary>Tables "Itens" and "Processos" of the event, filled by BuscaRegistroIDR2060.</summary>
    Public DataSetItens As New DataSet
    Public XMLEvt As String = ""

    Private Const Tabela As String = "R2060REINF"

    Private Function Base() As String
        If ConnectionStringMYGASGER IsNot Nothing AndAlso ConnectionStringMYGASGER.Trim <> "" Then Return ConnectionStringMYGASGER
        Return ConnectionStringLANROBEX
    End Function

    Private Shared Function Celula(ByVal Linha As DataGridViewRow, ByVal Coluna As String) As String
        If Linha.Cells(Coluna).Value Is Nothing Then Return ""
        Return Linha.Cells(Coluna).Value.ToString.Trim
    End Function

    Public Sub SalvaR2060()
        SQL = ReinfComum.GravarLinha(Base(), Tabela, ID.Trim, New Dictionary(Of String, Object) From {
            {"CaixaEntrada", CaixaEntrada}, {"Ano", Ano.ToString}, {"Mes", Mes.ToString}, {"indRetif", indRetif}, {"nrRecibo", nrRecibo},
            {"perApur", perApur}, {"tpInsc", tpInsc}, {"nrInsc", nrInsc}, {"tpInscEstab", tpInscEstab}, {"nrInscEstab", nrInscEstab},
            {"vlrRecBrutaTotal", vlrRecBrutaTotal}, {"vlrCPApurTotal", vlrCPApurTotal}, {"vlrCPRBSuspTotal", vlrCPRBSuspTotal},
            {"XMLEvt", XMLEvt}, {"Usuario", Usuario}, {"DataHora", Now}})
    End Sub

    ''' <summary>The activities of the event become the rows of the grid.</summary>
    Public Sub SalvaR2060Itens(ByVal Grid As DataGridView)
        ReinfComum.Executar(Base(), "DELETE FROM R2060REINFItens WHERE ID = ?", ID.Trim)
        SQL = "INSERT INTO R2060REINFItens (ID, codAtivEcon, vlrRecBrutaAtiv, vlrExcRecBruta, vlrAdicRecBruta, vlrBcCPRB, vlrCPRBapur, Usuario, DataHora) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            ReinfComum.Executar(Base(), SQL, ID.Trim, Celula(Linha, "codAtivEcon"), Celula(Linha, "vlrRecBrutaAtiv"), Celula(Linha, "vlrExcRecBruta"),
                                Celula(Linha, "vlrAdicRecBruta"), Celula(Linha, "vlrBcCPRB"), Celula(Linha, "vlrCPRBapur"), Usuario, Now)
        Next
    End Sub

    ''' <summary>Deletes the activity of the grid's current row, with its adjustments.</summary>
    Public Sub ExcluiR2060Itens(ByVal Grid As DataGridView)
        If Grid.CurrentRow Is Nothing Then Exit Sub
        Dim Codigo As String = Celula(Grid.CurrentRow, "codAtivEcon")
        ReinfComum.Executar(Base(), "DELETE FROM R2060REINFAjustes WHERE ID = ? AND codAtivEcon = ?", ID.Trim, Codigo)
        SQL = "DELETE FROM R2060REINFItens WHERE ID = ? AND codAtivEcon = ?"
        ReinfComum.Executar(Base(), SQL, ID.Trim, Codigo)
    End Sub

    ''' <summary>The processes of the event become the rows of the grid (tied to codAtivEcon when set).</summary>
    Public Sub SalvaR2060Processos(ByVal Grid As DataGridView)
        ReinfComum.Executar(Base(), "DELETE FROM R2060REINFProcessos WHERE ID = ?", ID.Trim)
        SQL = "INSERT INTO R2060REINFProcessos (ID, codAtivEcon, tpProc, nrProc, codSusp, vlrCPRBSusp, Usuario, DataHora) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            ReinfComum.Executar(Base(), SQL, ID.Trim, codAtivEcon, Celula(Linha, "tpProc"), Celula(Linha, "nrProc"), Celula(Linha, "codSusp"),
                                Celula(Linha, "vlrCPRBSusp"), Usuario, Now)
        Next
    End Sub

    ''' <summary>The adjustments of the activity codAtivEcon become the rows of the grid.</summary>
    Public Sub SalvaR2060Ajustes(ByVal Grid As DataGridView)
        ReinfComum.Executar(Base(), "DELETE FROM R2060REINFAjustes WHERE ID = ? AND codAtivEcon = ?", ID.Trim, codAtivEcon)
        SQL = "INSERT INTO R2060REINFAjustes (ID, codAtivEcon, tpAjuste, codAjuste, vlrAjuste, descAjuste, dtAjuste, Usuario, DataHora) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)"
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            ReinfComum.Executar(Base(), SQL, ID.Trim, codAtivEcon, Celula(Linha, "tpAjuste"), Celula(Linha, "codAjuste"), Celula(Linha, "vlrAjuste"),
                                Celula(Linha, "descAjuste"), Celula(Linha, "dtAjuste"), Usuario, Now)
        Next
    End Sub

    ''' <summary>Deletes the event and everything kept under it.</summary>
    Public Sub ExcluiRegistroR2060REINF(ByVal IDExcluir As String)
        For Each Filha As String In {"R2060REINFAjustes", "R2060REINFProcessos", "R2060REINFItens"}
            ReinfComum.Executar(Base(), "DELETE FROM " & Filha & " WHERE ID = ?", IDExcluir.Trim)
        Next
        SQL = "DELETE FROM " & Tabela & " WHERE ID = ?"
        ReinfComum.Executar(Base(), SQL, IDExcluir.Trim)
    End Sub

    ''' <summary>Loads the event of this ID with its activities and processes (DataSetItens).</summary>
    Public Sub BuscaRegistroIDR2060()
        SQL = "SELECT * FROM " & Tabela & " WHERE ID = ?"
        Dim Registro As DataTable = ReinfComum.Consultar(Base(), SQL, ID.Trim)
        If Registro.Rows.Count = 0 Then Throw New Exception("Evento R-2060 " & ID & " não encontrado.")
        Dim Linha As DataRow = Registro.Rows(0)
        CaixaEntrada = ReinfComum.Campo(Linha, "CaixaEntrada")
        Ano = ReinfComum.Campo(Linha, "Ano")
        Mes = ReinfComum.Campo(Linha, "Mes")
        indRetif = ReinfComum.Campo(Linha, "indRetif")
        nrRecibo = ReinfComum.Campo(Linha, "nrRecibo")
        perApur = ReinfComum.Campo(Linha, "perApur")
        tpInsc = ReinfComum.Campo(Linha, "tpInsc")
        nrInsc = ReinfComum.Campo(Linha, "nrInsc")
        tpInscEstab = ReinfComum.Campo(Linha, "tpInscEstab")
        nrInscEstab = ReinfComum.Campo(Linha, "nrInscEstab")
        vlrRecBrutaTotal = ReinfComum.Campo(Linha, "vlrRecBrutaTotal")
        vlrCPApurTotal = ReinfComum.Campo(Linha, "vlrCPApurTotal")
        vlrCPRBSuspTotal = ReinfComum.Campo(Linha, "vlrCPRBSuspTotal")
        XMLEvt = ReinfComum.Campo(Linha, "XMLEvt")

        DataSetItens = New DataSet
        Dim Itens As DataTable = ReinfComum.Consultar(Base(), "SELECT * FROM R2060REINFItens WHERE ID = ? ORDER BY codAtivEcon", ID.Trim)
        Itens.TableName = "Itens"
        Dim Processos As DataTable = ReinfComum.Consultar(Base(),
            "SELECT *, CASE tpProc WHEN '1' THEN 'Administrativo' WHEN '2' THEN 'Judicial' ELSE '' END AS tpProcNome FROM R2060REINFProcessos WHERE ID = ? ORDER BY nrProc", ID.Trim)
        Processos.TableName = "Processos"
        Dim Ajustes As DataTable = ReinfComum.Consultar(Base(), "SELECT * FROM R2060REINFAjustes WHERE ID = ?", ID.Trim)
        Ajustes.TableName = "Ajustes"
        DataSetItens.Tables.Add(Itens)
        DataSetItens.Tables.Add(Processos)
        DataSetItens.Tables.Add(Ajustes)
    End Sub

    ''' <summary>
    ''' Builds the evtCPRB event from the loaded event (BuscaRegistroIDR2060): one tipoCod per
    ''' activity with its adjustments and processes.
    ''' </summary>
    Public Sub GeraR2060XML(ByVal PathXML As String, ByVal GCD As String, ByVal Centralizador As String)
        Dim ns As XNamespace = ReinfComum.EspacoNomes("evtInfoCPRB")
        Dim ideEstab As New XElement(ns + "ideEstab",
                                     ReinfComum.Obr(ns + "tpInscEstab", tpInscEstab),
                                     ReinfComum.Obr(ns + "nrInscEstab", ReinfComum.SoDigitos(nrInscEstab)),
                                     ReinfComum.Obr(ns + "vlrRecBrutaTotal", ReinfComum.ValorLayout(vlrRecBrutaTotal)),
                                     ReinfComum.Obr(ns + "vlrCPApurTotal", ReinfComum.ValorLayout(vlrCPApurTotal)),
                                     ReinfComum.Opc(ns + "vlrCPRBSuspTotal", ReinfComum.ValorLayout(vlrCPRBSuspTotal)))

        Dim Itens As DataTable = If(DataSetItens.Tables.Contains("Itens"), DataSetItens.Tables("Itens"), New DataTable)
        Dim Processos As DataTable = If(DataSetItens.Tables.Contains("Processos"), DataSetItens.Tables("Processos"), New DataTable)
        Dim Ajustes As DataTable = If(DataSetItens.Tables.Contains("Ajustes"), DataSetItens.Tables("Ajustes"), New DataTable)
        Dim Primeira As Boolean = True
        For Each Item As DataRow In Itens.Rows
            Dim Codigo As String = ReinfComum.Campo(Item, "codAtivEcon")
            Dim tipoCod As New XElement(ns + "tipoCod",
                                        ReinfComum.Obr(ns + "codAtivEcon", Codigo),
                                        ReinfComum.Obr(ns + "vlrRecBrutaAtiv", ReinfComum.ValorLayout(ReinfComum.Campo(Item, "vlrRecBrutaAtiv"))),
                                        ReinfComum.Obr(ns + "vlrExcRecBruta", ReinfComum.ValorLayout(ReinfComum.Campo(Item, "vlrExcRecBruta"))),
                                        ReinfComum.Obr(ns + "vlrAdicRecBruta", ReinfComum.ValorLayout(ReinfComum.Campo(Item, "vlrAdicRecBruta"))),
                                        ReinfComum.Obr(ns + "vlrBcCPRB", ReinfComum.ValorLayout(ReinfComum.Campo(Item, "vlrBcCPRB"))),
                                        ReinfComum.Opc(ns + "vlrCPRBapur", ReinfComum.ValorLayout(ReinfComum.Campo(Item, "vlrCPRBapur"))))
            For Each Ajuste As DataRow In Ajustes.Rows
                If ReinfComum.Campo(Ajuste, "codAtivEcon") <> Codigo Then Continue For
                tipoCod.Add(New XElement(ns + "tipoAjuste",
                                         ReinfComum.Obr(ns + "tpAjuste", ReinfComum.Campo(Ajuste, "tpAjuste")),
                                         ReinfComum.Obr(ns + "codAjuste", ReinfComum.Campo(Ajuste, "codAjuste")),
                                         ReinfComum.Obr(ns + "vlrAjuste", ReinfComum.ValorLayout(ReinfComum.Campo(Ajuste, "vlrAjuste"))),
                                         ReinfComum.Obr(ns + "descAjuste", ReinfComum.Campo(Ajuste, "descAjuste")),
                                         ReinfComum.Obr(ns + "dtAjuste", ReinfComum.PeriodoLayout(ReinfComum.Campo(Ajuste, "dtAjuste")))))
            Next
            ' a process goes under its activity; one saved without activity goes under the first
            For Each Processo As DataRow In Processos.Rows
                Dim DoProcesso As String = ReinfComum.Campo(Processo, "codAtivEcon")
                If Not (DoProcesso = Codigo OrElse (DoProcesso = "" AndAlso Primeira)) Then Continue For
                tipoCod.Add(New XElement(ns + "infoProc",
                                         ReinfComum.Obr(ns + "tpProc", ReinfComum.Campo(Processo, "tpProc")),
                                         ReinfComum.Obr(ns + "nrProc", ReinfComum.Campo(Processo, "nrProc")),
                                         ReinfComum.Opc(ns + "codSusp", ReinfComum.Campo(Processo, "codSusp")),
                                         ReinfComum.Obr(ns + "vlrCPRBSusp", ReinfComum.ValorLayout(ReinfComum.Campo(Processo, "vlrCPRBSusp")))))
            Next
            ideEstab.Add(tipoCod)
            Primeira = False
        Next

        Dim Documento As XDocument = ReinfComum.DocumentoEvento(ns, "evtCPRB", ID,
            ReinfComum.IdeEventoPeriodico(ns, indRetif, nrRecibo, perApur, "", "", ""),
            ReinfComum.IdeContri(ns, tpInsc, nrInsc),
            New XElement(ns + "infoCPRB", ideEstab))
        XMLEvt = ReinfComum.GravarEvento(Documento, PathXML, "R2060", ID)
    End Sub

End Class
