''' <summary>
''' The TurboSPED import tickets of the central base: the ticket table TORROREXTurboSpedTicket and
''' its procedure PrTORROREXTurboSpedTicket (@Funcao 'D' dashboard, 'T' ten oldest, 'M' monitor,
''' 'G' monitor chart, and the status changes 'A', 'D', 'K' of the queue screens), the ticket
''' options of each inbox kept in TORROREXCaixaEntrada, and the centralizer/inbox lists of the
''' queue and malote screens, limited to what the user may see.
''' </summary>
Public Class TSPED

    Private Const OpcaoTodos As String = "<Todos>"

#Region "Listas de centralizadores e caixas de entrada"

    ''' <summary>
    ''' Fills the combo (ComboBox or ToolStripComboBox) with "Nome-Identificacao" of the active
    ''' centralizers the user may see, after "&lt;Todos&gt;" when ComTodos. An empty profile is
    ''' read from the user's record.
    ''' </summary>
    Public Sub PopularCentralizadores(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, ByVal Combo As Object, _
                                      ByVal ComTodos As Boolean, ByVal PerfilUsuario As String)
        Dim Lista As ComboBox = ComboDe(Combo)
        Lista.Items.Clear()
        If ComTodos Then Lista.Items.Add(OpcaoTodos)

        If If(PerfilUsuario, "").Trim.Length = 0 Then PerfilUsuario = PerfilDoUsuario(ConnectionStringDB2, UsuarioLogin)

        Dim SQL As String = "select c.Identificacao, c.Nome from TORROREXCentralizador c (nolock) where c.Status = 'A'"
        Dim Valores As New List(Of Object)
        If PerfilUsuario = "5" Then
            SQL &= " and exists (select 1 from TORROREXUsuariosAdminCentralizadores a (nolock) where a.Centralizador = c.Identificacao and a.CPF = ?)"
            Valores.Add(UsuarioLogin.Trim)
        ElseIf PerfilUsuario > "5" Then
            SQL &= " and exists (select 1 from TORROREXUsuariosAdminCaixasEntradas u (nolock) where u.Centralizador = c.Identificacao and u.CPF = ?)"
            Valores.Add(UsuarioLogin.Trim)
        End If
        SQL &= " order by c.Nome"

        For Each Linha As DataRow In AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray).Rows
            Lista.Items.Add(TextoItem(Linha("Nome"), Linha("Identificacao")))
        Next
    End Sub

    ''' <summary>
    ''' Fills the combo with "Nome-Identificacao" of the active inboxes of the centralizer that the
    ''' user may see (AdminUser holds the user's profile), after "&lt;Todos&gt;" when ComTodos.
    ''' </summary>
    Public Sub PopularCaixaEntrada(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, ByVal AdminUser As String, _
                                   ByVal Combo As Object, ByVal Centralizador As String, ByVal ComTodos As Boolean)
        Dim Lista As ComboBox = ComboDe(Combo)
        Lista.Items.Clear()
        If ComTodos Then Lista.Items.Add(OpcaoTodos)
        For Each Linha As DataRow In CaixasPermitidas(ConnectionStringDB2, UsuarioLogin, AdminUser, Centralizador).Rows
            Lista.Items.Add(TextoItem(Linha("NomeCaixaEntrada"), Linha("CaixaEntrada")))
        Next
    End Sub

    ''' <summary>Puts in Lista the identification of every inbox the user may see.</summary>
    Public Sub PopularCaixaEntradaPermissoes(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, ByVal AdminUser As String, _
                                             ByRef Lista As List(Of String))
        If Lista Is Nothing Then Lista = New List(Of String)
        Lista.Clear()
        For Each Linha As DataRow In CaixasPermitidas(ConnectionStringDB2, UsuarioLogin, AdminUser, "").Rows
            Lista.Add(Linha("CaixaEntrada").ToString.Trim)
        Next
    End Sub

    ''' <summary>
    ''' The inboxes the user may see, joined by "|", for PopularGrid; "" when the profile sees
    ''' every inbox (below "5").
    ''' </summary>
    Public Sub ListaCaixaEntradaPermissoes(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, ByVal AdminUser As String, _
                                           ByRef ListaPermitidas As String)
        ListaPermitidas = ""
        If PerfilEfetivo(ConnectionStringDB2, UsuarioLogin, AdminUser) < "5" Then Exit Sub
        Dim Lista As New List(Of String)
        PopularCaixaEntradaPermissoes(ConnectionStringDB2, UsuarioLogin, AdminUser, Lista)
        ListaPermitidas = String.Join("|", Lista.ToArray)
    End Sub

    Private Function CaixasPermitidas(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, ByVal AdminUser As String, _
                                      ByVal Centralizador As String) As DataTable
        Dim Perfil As String = PerfilEfetivo(ConnectionStringDB2, UsuarioLogin, AdminUser)
        Dim SQL As String = UniversoCaixasEntradasPermitidas.SQLCaixasPermitidas(Perfil)
        Dim Valores As New List(Of Object)
        If Perfil >= "5" Then Valores.Add(UsuarioLogin.Trim)
        If If(Centralizador, "").Trim.Length <> 0 And Centralizador <> OpcaoTodos Then
            SQL = SQL.Replace(" order by ", " and c.Identificacao = ? order by ")
            Valores.Add(Centralizador.Trim)
        End If
        SQL = SQL.Replace("order by c.Identificacao, e.Identificacao", "order by e.Nome")
        Return AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray)
    End Function

    ''' <summary>AdminUser when it holds a profile code, else the profile of the user's record.</summary>
    Private Function PerfilEfetivo(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, ByVal AdminUser As String) As String
        If IsNumeric(If(AdminUser, "").Trim) Then Return AdminUser.Trim
        Return PerfilDoUsuario(ConnectionStringDB2, UsuarioLogin)
    End Function

    Private Function PerfilDoUsuario(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String) As String
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select PerfilUsuario = isnull(PerfilUsuario,'') from TORROREXUsuariosAdmin (nolock) where CPF = ? or Usuario = ?", _
            UsuarioLogin.Trim, UsuarioLogin.Trim)
        If Tabela.Rows.Count = 0 Then Return "6"
        Return Tabela.Rows(0)("PerfilUsuario").ToString.Trim
    End Function

    ''' <summary>The text of a list item: the name, "-" and the code, which callers take as the
    ''' last part after "-".</summary>
    Public Shared Function TextoItem(ByVal Nome As Object, ByVal Codigo As Object) As String
        Return Nome.ToString.Trim & "-" & Codigo.ToString.Trim
    End Function

    ''' <summary>The code at the end of a list item ("Nome-Codigo"); the whole text when it has no "-".</summary>
    Public Shared Function CodigoItem(ByVal Texto As String) As String
        Dim Partes() As String = If(Texto, "").Split("-"c)
        Return Partes(Partes.Length - 1).Trim
    End Function

    Private Shared Function ComboDe(ByVal Combo As Object) As ComboBox
        If TypeOf Combo Is ToolStripComboBox Then Return DirectCast(Combo, ToolStripComboBox).ComboBox
        Return DirectCast(Combo, ComboBox)
    End Function

    ''' <summary>The codes of the centralizers listed in a combo, "&lt;Todos&gt;" left out.</summary>
    Private Shared Function CodigosDaLista(ByVal Combo As Object) As List(Of String)
        Dim Codigos As New List(Of String)
        For Each Item As Object In ComboDe(Combo).Items
            If Item.ToString <> OpcaoTodos Then Codigos.Add(CodigoItem(Item.ToString))
        Next
        Return Codigos
    End Function

#End Region

#Region "Conexão com o centralizador"

    ''' <summary>
    ''' Connection string of the centralizer's own base, made from its row in TORROREXCentralizador
    ''' (base type, local/remote server, port) for the user; "" when the centralizer is missing or
    ''' not active.
    ''' </summary>
    Public Function RemontarStringConexaoComCentralizador(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, _
                                                          ByVal Centralizador As String) As String
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select c.TipoBase, c.ServidorLocalRemoto, c.PortaIP from TORROREXCentralizador c (nolock) where c.Identificacao = ? and c.Status = 'A'", _
            If(Centralizador, "").Trim)
        If Tabela.Rows.Count = 0 Then Return ""
        Dim Funcoes As New TORROREXMonitorFuncoes
        Return Funcoes.RetornaProviderDatabaseCentralizador(Centralizador.Trim, Tabela.Rows(0)("TipoBase").ToString.Trim, _
                                                            Tabela.Rows(0)("ServidorLocalRemoto").ToString.Trim, _
                                                            Tabela.Rows(0)("PortaIP").ToString.Trim, UsuarioLogin, "", "")
    End Function

#End Region

#Region "Opções de ticket da caixa de entrada"

    ''' <summary>Status of the inbox's ticket queue: "P" stopped, "A" running.</summary>
    Public Function StatusFilaTicketTSPED(ByVal ConnectionStringDB2 As String, ByVal Centralizador As String, ByVal CaixaEntrada As String) As String
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select StatusFilaTicketTSPED = isnull(StatusFilaTicketTSPED,'A') from TORROREXCaixaEntrada (nolock) where Centralizador = ? and Identificacao = ?", _
            If(Centralizador, "").Trim, If(CaixaEntrada, "").Trim)
        If Tabela.Rows.Count = 0 Then Return ""
        Return Tabela.Rows(0)("StatusFilaTicketTSPED").ToString.Trim
    End Function

    ''' <summary>Stops ("P") or starts ("A") the inbox's ticket queue.</summary>
    Public Sub AlteraStatusFilaTicketTSPED(ByVal ConnectionStringDB2 As String, ByVal Status As String, ByVal Centralizador As String, ByVal CaixaEntrada As String)
        AcessoBanco.Executar(ConnectionStringDB2, _
            "update TORROREXCaixaEntrada set StatusFilaTicketTSPED = ? where Centralizador = ? and Identificacao = ?", _
            If(Status, "").Trim, If(Centralizador, "").Trim, If(CaixaEntrada, "").Trim)
    End Sub

    ''' <summary>
    ''' Whether the inbox opens tickets for imported documents: Status "A" when it does, the date
    ''' from which it does and how the documents are received.
    ''' </summary>
    Public Sub StatusTicketTSPEDAberturaTicket(ByVal ConnectionStringDB2 As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, _
                                               ByRef Status As String, ByRef DataInicio As String, ByRef Recebimento As String)
        LerOpcaoTicket(ConnectionStringDB2, Centralizador, CaixaEntrada, "TicketTSPEDAberturaTicket", Status, DataInicio, Recebimento)
    End Sub

    ''' <summary>
    ''' Whether the inbox's queue of entry invoices validates by itself: Status "A" when it does
    ''' ("P" manual), with its start and end.
    ''' </summary>
    Public Sub StatusTicketTSPEDFilaNFEntradaHabilitado(ByVal ConnectionStringDB2 As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, _
                                                        ByRef Status As String, ByRef Inicio As String, ByRef Encerramento As String)
        LerOpcaoTicket(ConnectionStringDB2, Centralizador, CaixaEntrada, "TicketTSPEDFilaNFEntrada", Status, Inicio, Encerramento)
    End Sub

    Private Sub LerOpcaoTicket(ByVal ConnectionStringDB2 As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal Opcao As String, _
                               ByRef Status As String, ByRef Data As String, ByRef Complemento As String)
        Status = "" : Data = "" : Complemento = ""
        Dim SQL As String = "select Status = isnull(" & Opcao & ",'N'), Data = isnull(convert(varchar(10), Data" & Opcao & ", 103),''),"
        SQL &= " Complemento = isnull(Complemento" & Opcao & ",'')"
        SQL &= " from TORROREXCaixaEntrada (nolock) where Centralizador = ? and Identificacao = ?"
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, SQL, If(Centralizador, "").Trim, If(CaixaEntrada, "").Trim)
        If Tabela.Rows.Count = 0 Then Exit Sub
        Status = Tabela.Rows(0)("Status").ToString.Trim
        Data = Tabela.Rows(0)("Data").ToString.Trim
        Complemento = Tabela.Rows(0)("Complemento").ToString.Trim
    End Sub

#End Region

#Region "Tickets"

    ''' <summary>
    ''' The ticket of a document: returns "Ticket|Status" ("0|" when there is none) and leaves
    ''' "DataHoraCriacaoTicket|COD_MOD" in Resultado.
    ''' </summary>
    Public Function RetornaNumeroTicketGerado(ByVal ConnectionStringDB2 As String, ByVal CaixaEntrada As String, ByVal ChaveAcesso As String, _
                                              ByRef Resultado As String) As String
        Resultado = ""
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select top 1 Ticket, Status, DataHoraCriacaoTicket, COD_MOD from TORROREXTurboSpedTicket (nolock) where CaixaEntrada = ? and ChaveAcessoDOC = ? order by Ticket desc", _
            If(CaixaEntrada, "").Trim, If(ChaveAcesso, "").Trim)
        If Tabela.Rows.Count = 0 Then Return "0|"
        Resultado = Tabela.Rows(0)("DataHoraCriacaoTicket").ToString.Trim & "|" & Tabela.Rows(0)("COD_MOD").ToString.Trim
        Return Tabela.Rows(0)("Ticket").ToString.Trim & "|" & Tabela.Rows(0)("Status").ToString.Trim
    End Function

    ''' <summary>
    ''' Whether the competence's ticket queue is blocked: the competence of the inbox has its
    ''' block date (DataHoraBloqueioFilaTicket) set.
    ''' </summary>
    Public Function FilaTicketTSPEDCompetenciaBloqueada(ByVal ConnectionStringDB2 As String, ByVal CaixaEntrada As String, _
                                                        ByVal Ano As String, ByVal Mes As String) As Boolean
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select 1 from TSPEDCompetencia (nolock) where CaixaEntrada = ? and Ano = ? and Mes = ? and DataHoraBloqueioFilaTicket is not null", _
            If(CaixaEntrada, "").Trim, Format(CInt(Val(Ano)), "0000"), Format(CInt(Val(Mes)), "00"))
        Return Tabela.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Tickets of the inbox's CNPJ root and competence that are not yet done (status below 3),
    ''' one "Ticket - Status - Documento" per line; "" when there is none. TipoTicket "F" counts
    ''' every branch of the CNPJ, as the federal file does.
    ''' </summary>
    Public Function TrazQtdeTicketsNaoExecutados(ByVal TipoTicket As String, ByVal Centralizador As String, ByVal CaixaEntrada As String, _
                                                 ByVal Ano As String, ByVal Mes As String, ByVal ConnectionStringDB2 As String) As String
        Dim SQL As String = "select Ticket, Status, CaixaEntrada, Serie, Numero from TORROREXTurboSpedTicket (nolock)"
        SQL &= " where Centralizador = ? and year(DataMovimento) = ? and month(DataMovimento) = ? and Status in ('1','2','4','5','6')"
        Dim Valores As New List(Of Object) From {If(Centralizador, "").Trim, CInt(Val(Ano)), CInt(Val(Mes))}
        If TipoTicket = "F" Then
            SQL &= " and substring(CaixaEntrada, 1, 8) = ?"
            Valores.Add(Left(If(CaixaEntrada, "").Trim, 8))
        Else
            SQL &= " and CaixaEntrada = ?"
            Valores.Add(If(CaixaEntrada, "").Trim)
        End If
        SQL &= " order by Ticket"
        Dim Texto As New System.Text.StringBuilder
        For Each Linha As DataRow In AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray).Rows
            Texto.AppendLine("Ticket " & Linha("Ticket").ToString.Trim & " - Status " & Linha("Status").ToString.Trim & _
                             " - " & Linha("CaixaEntrada").ToString.Trim & " Série " & Linha("Serie").ToString.Trim & " Nº " & Linha("Numero").ToString.Trim)
        Next
        Return Texto.ToString
    End Function

    ''' <summary>
    ''' Fills the queue grid with the tickets that pass the screen's filters: kinds of document,
    ''' movement dates, status (the number in brackets of the status text), age in minutes,
    ''' centralizer, inbox, ticket, number, ECF serial and the inboxes the user may see
    ''' (ListaPermitidas from ListaCaixaEntradaPermissoes, "" for all).
    ''' </summary>
    Public Sub PopularGrid(ByVal ConnectionStringDB2 As String, ByVal Grid As DataGridView, _
                           ByVal ECF As Boolean, ByVal XMLEntrada As Boolean, ByVal XMLSaida As Boolean, ByVal SAT As Boolean, ByVal NFC As Boolean, _
                           ByVal DataDe As String, ByVal DataAte As String, ByVal StatusTexto As String, ByVal Minutos As String, _
                           ByVal Centralizador As String, ByVal CaixaEntrada As String, ByVal PerfilUsuario As String, ByVal ComboCentralizador As Object, _
                           ByVal Ticket As String, ByVal Numero As String, ByVal NroFabricacao As String, ByVal ListaPermitidas As String)

        Dim Valores As New List(Of Object)
        Dim SQL As String = "select t.Ticket, t.Status, t.DataHoraCriacaoTicket, t.TipoArquivo, t.COD_MOD, t.IND_OPER, t.DataMovimento,"
        SQL &= " CentralizadorPK = t.Centralizador, CaixaEntradaPK = t.CaixaEntrada, CaixaEntrada = e.Nome,"
        SQL &= " t.CNPJCPFEmitente, t.Serie, t.Numero, t.NroFabricacao, t.SeqRecepcao, t.ChaveAcessoDOC, t.LogResultadoProcessamento,"
        SQL &= " StatusFilaTicketTSPED = isnull(e.StatusFilaTicketTSPED,'A')"
        SQL &= " from TORROREXTurboSpedTicket t (nolock)"
        SQL &= " left join TORROREXCaixaEntrada e (nolock) on e.Centralizador = t.Centralizador and e.Identificacao = t.CaixaEntrada"
        SQL &= " where 1 = 1"

        Dim Tipos As New List(Of String)
        If ECF Then Tipos.Add("t.TipoArquivo = 'ECF'")
        If XMLEntrada Then Tipos.Add("(t.COD_MOD = '55' and t.IND_OPER = '0')")
        If XMLSaida Then Tipos.Add("(t.COD_MOD = '55' and t.IND_OPER = '1')")
        If SAT Then Tipos.Add("t.COD_MOD = '59'")
        If NFC Then Tipos.Add("t.COD_MOD = '65'")
        If Tipos.Count > 0 Then SQL &= " and (" & String.Join(" or ", Tipos.ToArray) & ")"

        If IsDate(DataDe) And IsDate(DataAte) Then
            SQL &= " and t.DataMovimento >= ? and t.DataMovimento <= ?"
            Valores.Add(CDate(DataDe).Date)
            Valores.Add(CDate(DataAte).Date)
        End If

        Dim Status As String = StatusDoTexto(StatusTexto)
        If Status.Length <> 0 Then
            SQL &= " and t.Status = ?"
            Valores.Add(Status)
        End If

        If Val(Minutos) > 0 Then
            SQL &= " and t.DataHoraCriacaoTicket <= dateadd(minute, ?, getdate())"
            Valores.Add(-CInt(Val(Minutos)))
        End If

        If If(Centralizador, "").Trim.Length <> 0 And Centralizador <> OpcaoTodos Then
            SQL &= " and t.Centralizador = ?"
            Valores.Add(Centralizador.Trim)
        ElseIf PerfilUsuario >= "5" And ComboCentralizador IsNot Nothing Then
            SQL &= " and t.Centralizador in (" & ListaParametros(CodigosDaLista(ComboCentralizador), Valores) & ")"
        End If

        If If(CaixaEntrada, "").Trim.Length <> 0 And CaixaEntrada <> OpcaoTodos Then
            SQL &= " and t.CaixaEntrada = ?"
            Valores.Add(CaixaEntrada.Trim)
        End If

        If If(ListaPermitidas, "").Trim.Length <> 0 Then
            SQL &= " and t.CaixaEntrada in (" & ListaParametros(New List(Of String)(ListaPermitidas.Split("|"c)), Valores) & ")"
        End If

        If If(Ticket, "").Trim.Length <> 0 Then
            SQL &= " and t.Ticket = ?"
            Valores.Add(Ticket.Trim)
        End If
        If If(Numero, "").Trim.Length <> 0 Then
            SQL &= " and t.Numero = ?"
            Valores.Add(Numero.Trim)
        End If
        If If(NroFabricacao, "").Trim.Length <> 0 Then
            SQL &= " and t.NroFabricacao = ?"
            Valores.Add(NroFabricacao.Trim)
        End If
        SQL &= " order by t.Ticket"

        Grid.Columns.Clear()
        Grid.DataSource = AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray)
    End Sub

    ''' <summary>The status code inside the brackets of a status text: "Bloqueado (6)" gives "6";
    ''' "" for "&lt;Todos&gt;" or a text without brackets.</summary>
    Public Shared Function StatusDoTexto(ByVal StatusTexto As String) As String
        Dim Texto As String = If(StatusTexto, "")
        Dim Abre As Integer = Texto.LastIndexOf("(")
        Dim Fecha As Integer = Texto.LastIndexOf(")")
        If Abre < 0 Or Fecha <= Abre + 1 Then Return ""
        Return Texto.Substring(Abre + 1, Fecha - Abre - 1).Trim
    End Function

    ''' <summary>"?, ?, ?" for the values, which are added to Valores; "''" for none, which matches nothing.</summary>
    Private Shared Function ListaParametros(ByVal Itens As List(Of String), ByVal Valores As List(Of Object)) As String
        Dim Marcas As New List(Of String)
        For Each Item As String In Itens
            If Item.Trim.Length = 0 Then Continue For
            Marcas.Add("?")
            Valores.Add(Item.Trim)
        Next
        If Marcas.Count = 0 Then Return "''"
        Return String.Join(", ", Marcas.ToArray)
    End Function

    ''' <summary>
    ''' Applies Funcao ("A" send again, "D" remove, "K" pass over the intervention) to each ticket
    ''' selected in the grid, through the ticket procedure. False when nothing is selected.
    ''' </summary>
    Public Function ReenviarTicketStatusPendente(ByVal ConnectionStringDB2 As String, ByVal Grid As DataGridView, ByVal Funcao As String, _
                                                 ByVal StatusTexto As String) As Boolean
        If Grid.SelectedRows.Count = 0 Then Return False
        For Each Linha As DataGridViewRow In Grid.SelectedRows
            AcessoBanco.Executar(ConnectionStringDB2, "exec PrTORROREXTurboSpedTicket @Funcao = ?, @Ticket = ?, @StatusAnterior = ?", _
                                 Funcao, Linha.Cells("Ticket").Value.ToString.Trim, StatusDoTexto(StatusTexto))
        Next
        Return True
    End Function

    ''' <summary>
    ''' Tickets in status 7 (remove the booking): each selected ticket of the inbox has its
    ''' document taken out of the centralizer's base and is then closed in the central base.
    ''' </summary>
    Public Sub ProcessarTicketsStatus7(ByVal Grid As DataGridView, ByVal ConnectionStringCentralizador As String, ByVal CaixaEntrada As String, _
                                       ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String)
        For Each Linha As DataGridViewRow In Grid.SelectedRows
            If Linha.Cells("Status").Value.ToString.Trim <> "7" Then Continue For
            If Linha.Cells("CaixaEntradaPK").Value.ToString.Trim <> If(CaixaEntrada, "").Trim Then Continue For
            Dim Ticket As String = Linha.Cells("Ticket").Value.ToString.Trim
            AcessoBanco.Executar(ConnectionStringCentralizador, _
                "exec PrTORROREXTurboSpedTicket @Funcao = '7', @Ticket = ?, @CaixaEntrada = ?, @ChaveAcessoDOC = ?, @Usuario = ?", _
                Ticket, CaixaEntrada.Trim, Linha.Cells("ChaveAcessoDOC").Value.ToString.Trim, UsuarioLogin)
            AcessoBanco.Executar(ConnectionStringDB2, _
                "update TORROREXTurboSpedTicket set Status = '3', LogResultadoProcessamento = ? where Ticket = ?", _
                "Escrituração Removida por " & UsuarioLogin & " em " & Format(Now, "dd/MM/yyyy HH:mm"), Ticket)
        Next
    End Sub

    ''' <summary>
    ''' Sends the tickets in intervention (status 4) back to the queue when their inbox no longer
    ''' asks for that intervention, showing the progress on the bar and the label.
    ''' </summary>
    Public Sub RevisarStatusIntervencao(ByVal ConnectionStringDB2 As String, ByVal UsuarioLogin As String, ByVal Barra As Object, ByVal Rotulo As Object)
        Dim Tickets As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select Ticket from TORROREXTurboSpedTicket (nolock) where Status = '4' order by Ticket")
        Barra.Minimum = 0
        Barra.Maximum = Math.Max(Tickets.Rows.Count, 1)
        Barra.Value = 0
        For i As Integer = 0 To Tickets.Rows.Count - 1
            Rotulo.Text = "Revisando Ticket " & Tickets.Rows(i)("Ticket").ToString.Trim & " (" & (i + 1) & "/" & Tickets.Rows.Count & ")"
            AcessoBanco.Executar(ConnectionStringDB2, "exec PrTORROREXTurboSpedTicket @Funcao = 'R', @Ticket = ?, @Usuario = ?", _
                                 Tickets.Rows(i)("Ticket").ToString.Trim, UsuarioLogin)
            Barra.Value = i + 1
            Application.DoEvents()
        Next
        Rotulo.Text = "Revisão Concluída: " & Tickets.Rows.Count & " Ticket(s)"
    End Sub

#End Region

#Region "Painéis"

    ''' <summary>Totals of the tickets by kind and status for the dashboard, in Tabela.</summary>
    Public Sub RefreshDashBoard(ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, ByRef Tabela As DataTable, _
                                ByVal ComboCentralizador As Object, ByVal ComboCaixaEntrada As Object, ByVal DataDe As String, ByVal DataAte As String, _
                                ByVal CPF As String, ByVal UsuarioLogin As String)
        Dim Valores As New List(Of Object)
        Dim SQL As String = "exec PrTORROREXTurboSpedTicket @Funcao = 'D'" & FiltroPainel(PerfilUsuario, ComboCentralizador, ComboCaixaEntrada, Valores)
        If IsDate(DataDe) And IsDate(DataAte) Then
            SQL &= ", @DataMovimentoDE = ?, @DataMovimentoATE = ?"
            Valores.Add(Format(CDate(DataDe), "yyyy/MM/dd"))
            Valores.Add(Format(CDate(DataAte), "yyyy/MM/dd"))
        End If
        Tabela = AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray)
    End Sub

    ''' <summary>The ten oldest pending tickets, in Tabela.</summary>
    Public Sub RefreshDashBoardTop10(ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, ByRef Tabela As DataTable, ByVal ComboCentralizador As Object)
        Dim Valores As New List(Of Object)
        Dim SQL As String = "exec PrTORROREXTurboSpedTicket @Funcao = 'T'" & FiltroPainel(PerfilUsuario, ComboCentralizador, Nothing, Valores)
        Tabela = AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray)
    End Sub

    ''' <summary>The monitor's result sets (totals by status and queue state, then the grids of
    ''' each processing server), in Dados.</summary>
    Public Sub RefreshDashBoardMonitor(ByRef Dados As DataSet, ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, _
                                       ByVal ComboCentralizador As Object, ByVal ComboCaixaEntrada As Object)
        Dim Valores As New List(Of Object)
        Dim SQL As String = "exec PrTORROREXTurboSpedTicket @Funcao = 'M'" & FiltroPainel(PerfilUsuario, ComboCentralizador, ComboCaixaEntrada, Valores)
        Dados = ConsultarVarias(ConnectionStringDB2, SQL, Valores)
    End Sub

    ''' <summary>The monitor chart's values by processing server (column SERVIDOR), in Tabela.</summary>
    Public Sub RefreshDashBoardMonitorGrafico(ByRef Tabela As DataTable, ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, _
                                              ByVal ComboCentralizador As Object, ByVal ComboCaixaEntrada As Object)
        Dim Valores As New List(Of Object)
        Dim SQL As String = "exec PrTORROREXTurboSpedTicket @Funcao = 'G'" & FiltroPainel(PerfilUsuario, ComboCentralizador, ComboCaixaEntrada, Valores)
        Tabela = AcessoBanco.Consultar(ConnectionStringDB2, SQL, Valores.ToArray)
    End Sub

    ''' <summary>
    ''' The procedure's filters of a dashboard: the chosen centralizer, or for profile "5" and up
    ''' every centralizer of the combo ("|" list), and the chosen inbox.
    ''' </summary>
    Private Shared Function FiltroPainel(ByVal PerfilUsuario As String, ByVal ComboCentralizador As Object, ByVal ComboCaixaEntrada As Object, _
                                         ByVal Valores As List(Of Object)) As String
        Dim Filtro As String = ""
        Dim Centralizadores As String = ""
        If ComboCentralizador IsNot Nothing Then
            If ComboDe(ComboCentralizador).Text <> OpcaoTodos Then
                Centralizadores = CodigoItem(ComboDe(ComboCentralizador).Text)
            ElseIf PerfilUsuario >= "5" Then
                Centralizadores = String.Join("|", CodigosDaLista(ComboCentralizador).ToArray)
            End If
        End If
        If Centralizadores.Length <> 0 Then
            Filtro &= ", @ListaCentralizadores = ?"
            Valores.Add(Centralizadores)
        End If
        If ComboCaixaEntrada IsNot Nothing AndAlso ComboDe(ComboCaixaEntrada).Text.Length <> 0 AndAlso ComboDe(ComboCaixaEntrada).Text <> OpcaoTodos Then
            Filtro &= ", @CaixaEntrada = ?"
            Valores.Add(CodigoItem(ComboDe(ComboCaixaEntrada).Text))
        End If
        Return Filtro
    End Function

    Private Shared Function ConsultarVarias(ByVal ConnectionString As String, ByVal SQL As String, ByVal Valores As List(Of Object)) As DataSet
        Dim Dados As New DataSet
        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionString)
        Dim Comando As New System.Data.OleDb.OleDbCommand(SQL, Conexao)
        Comando.CommandTimeout = 0
        For i As Integer = 0 To Valores.Count - 1
            Comando.Parameters.AddWithValue("@p" & i, Valores(i))
        Next
        Try
            Conexao.Open()
            Dim Adaptador As New System.Data.OleDb.OleDbDataAdapter(Comando)
            Adaptador.Fill(Dados)
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
        Return Dados
    End Function

#End Region

#Region "Fechamento de documentos e malote"

    ''' <summary>
    ''' Whether the entry invoice was already booked; Data receives its booking date
    ''' (DataEntradaSaidaApuracao) and TipoDOCOperacao its operation.
    ''' </summary>
    Public Function DataFechamentoNFE(ByVal ConnectionStringCentralizador As String, ByVal CaixaEntrada As String, ByVal CNPJCPFEmitente As String, _
                                      ByVal Serie As String, ByVal Numero As String, ByRef Data As Date, ByRef TipoDOCOperacao As String) As Boolean
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringCentralizador, _
            "select top 1 DataEntradaSaidaApuracao, IND_OPER from TORROREXNota1 (nolock) where CaixaEntrada = ? and CNPJCPFEmitente = ? and Serie = ? and Numero = ? and DataEntradaSaidaApuracao is not null", _
            If(CaixaEntrada, "").Trim, If(CNPJCPFEmitente, "").Trim, If(Serie, "").Trim, CLng(Val(Numero)))
        If Tabela.Rows.Count = 0 Then Return False
        Data = CDate(Tabela.Rows(0)("DataEntradaSaidaApuracao"))
        TipoDOCOperacao = Tabela.Rows(0)("IND_OPER").ToString.Trim
        Return True
    End Function

    ''' <summary>Whether the inbox's malote of the month is closed for the entry invoices (document NFEE, see TSPEDMalote).</summary>
    Public Function VerificaFechamentoMaloteNFEE(ByVal ConnectionStringDB2 As String, ByVal CaixaEntrada As String, ByVal Ano As Integer, ByVal Mes As Integer) As Boolean
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select 1 from TORROREXClienteMaloteEntregas (nolock) where CaixaEntrada = ? and Ano = ? and Mes = ? and TipoDoc = 'NFEE' and Situacao = 'F'", _
            If(CaixaEntrada, "").Trim, Format(Ano, "0000"), Format(Mes, "00"))
        Return Tabela.Rows.Count > 0
    End Function

#End Region

End Class
