''' <summary>
''' The e-malote of an inbox, in the central base: its technical sheet (TORROREXMalote, one row per
''' inbox, kind of list and document, with executor, origin of the information, details, the day
''' the documents are due and the client's signature) and the monthly deliveries
''' (TORROREXClienteMaloteEntregas, one row per inbox, month and document, with the last
''' processing, its status and the situation of the month: "A" open, "F" closed).
''' </summary>
Public Class TSPEDMalote

    Private ConnectionStringDB2 As String = ""
    Private ConnectionStringDB As String = ""

    ''' <summary>Values of the sheet row read by PopularTabelaMalote.</summary>
    Public Executor As String = ""
    Public OrigemInformacao As String = ""
    Public Detalhamento As String = ""
    Public DiaLimite As String = ""

    ''' <summary>The client's signature of the sheet, read by BuscarLogAssinaturas and PopularGridMaloteEntregas.</summary>
    Public LogAssinatura As String = ""
    Public DataHoraAssinatura As String = ""

    ''' <summary>Text put before the status of the next ProcessarMaloteEntrega (e.g. the system the file came from).</summary>
    Public StatusComplemento As String = ""

    Public Sub New(ByVal ConnectionStringDB2 As String, ByVal ConnectionStringDB As String)
        Me.ConnectionStringDB2 = ConnectionStringDB2
        Me.ConnectionStringDB = ConnectionStringDB
    End Sub

#Region "Ficha técnica"

    ''' <summary>Reads one document of the inbox's sheet into Executor, OrigemInformacao, Detalhamento and DiaLimite.</summary>
    Public Sub PopularTabelaMalote(ByVal CaixaEntrada As String, ByVal Tipo As String, ByVal Documento As String)
        Executor = "" : OrigemInformacao = "" : Detalhamento = "" : DiaLimite = ""
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select Executor, OrigemInformacao, Detalhamento, DiaLimite from TORROREXMalote (nolock) where CaixaEntrada = ? and Tipo = ? and Documento = ?", _
            If(CaixaEntrada, "").Trim, Tipo, Documento)
        If Tabela.Rows.Count = 0 Then Exit Sub
        Executor = Tabela.Rows(0)("Executor").ToString.Trim
        OrigemInformacao = Tabela.Rows(0)("OrigemInformacao").ToString.Trim
        Detalhamento = Tabela.Rows(0)("Detalhamento").ToString.Trim
        DiaLimite = Tabela.Rows(0)("DiaLimite").ToString.Trim
    End Sub

    ''' <summary>
    ''' Writes one document of the sheet through the caller's connection and command, inside the
    ''' caller's transaction: the row is changed, or made when missing.
    ''' </summary>
    Public Sub SalvarTabelaMalote(ByVal DB As System.Data.OleDb.OleDbConnection, ByVal Comando As System.Data.OleDb.OleDbCommand, _
                                  ByVal CaixaEntrada As String, ByVal Tipo As String, ByVal Documento As String, ByVal Executor As String, _
                                  ByVal OrigemInformacao As String, ByVal Detalhamento As String, ByVal DiaLimite As Integer, ByVal Usuario As String)
        Comando.Connection = DB
        Comando.Parameters.Clear()
        Comando.CommandText = "update TORROREXMalote set Executor = ?, OrigemInformacao = ?, Detalhamento = ?, DiaLimite = ?," & _
                              " UsuarioAlteracao = ?, DataHoraAlteracao = getdate() where CaixaEntrada = ? and Tipo = ? and Documento = ?"
        Comando.Parameters.AddWithValue("@Executor", If(Executor, ""))
        Comando.Parameters.AddWithValue("@OrigemInformacao", If(OrigemInformacao, ""))
        Comando.Parameters.AddWithValue("@Detalhamento", If(Detalhamento, ""))
        Comando.Parameters.AddWithValue("@DiaLimite", DiaLimite)
        Comando.Parameters.AddWithValue("@UsuarioAlteracao", If(Usuario, ""))
        Comando.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, "").Trim)
        Comando.Parameters.AddWithValue("@Tipo", Tipo)
        Comando.Parameters.AddWithValue("@Documento", Documento)
        If Comando.ExecuteNonQuery() = 0 Then
            Comando.CommandText = "insert into TORROREXMalote (Executor, OrigemInformacao, Detalhamento, DiaLimite, UsuarioAlteracao, DataHoraAlteracao," & _
                                  " CaixaEntrada, Tipo, Documento) values (?, ?, ?, ?, ?, getdate(), ?, ?, ?)"
            Comando.ExecuteNonQuery()
        End If
        Comando.Parameters.Clear()
    End Sub

    ''' <summary>The executors offered for a document of the sheet, for the client's kind of management.</summary>
    Public Sub PopularComboExecutor(ByVal Combo As ComboBox, ByVal Tipo As String, ByVal Documento As String, ByVal TipoClienteGestaoEmalote As String)
        PreencherOpcoes(Combo, "E", Tipo, Documento, TipoClienteGestaoEmalote)
    End Sub

    ''' <summary>The origins of the information offered for a document of the sheet.</summary>
    Public Sub PopularComboOrigemInformacao(ByVal Combo As ComboBox, ByVal Tipo As String, ByVal Documento As String)
        PreencherOpcoes(Combo, "O", Tipo, Documento, "")
    End Sub

    Private Sub PreencherOpcoes(ByVal Combo As ComboBox, ByVal Campo As String, ByVal Tipo As String, ByVal Documento As String, ByVal TipoCliente As String)
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select distinct Opcao from TORROREXMaloteOpcoes (nolock) where Campo = ? and Tipo = ? and Documento = ?" & _
            " and (isnull(TipoClienteGestaoEmalote,'') = '' or TipoClienteGestaoEmalote = ?) order by Opcao", _
            Campo, Tipo, Documento, If(TipoCliente, "").Trim)
        Combo.Items.Clear()
        Combo.Items.Add("")
        For Each Linha As DataRow In Tabela.Rows
            Combo.Items.Add(Linha("Opcao").ToString.Trim)
        Next
    End Sub

    ''' <summary>Reads the log and the date of the client's signature of the inbox's sheet.</summary>
    Public Sub BuscarLogAssinaturas(ByVal CaixaEntrada As String)
        LogAssinatura = "" : DataHoraAssinatura = ""
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select top 1 LogAssinatura = isnull(LogAssinatura,''), DataHoraAssinatura = isnull(convert(varchar(19), DataHoraAssinatura, 120),'')" & _
            " from TORROREXMalote (nolock) where CaixaEntrada = ? order by DataHoraAssinatura desc", If(CaixaEntrada, "").Trim)
        If Tabela.Rows.Count = 0 Then Exit Sub
        LogAssinatura = Tabela.Rows(0)("LogAssinatura").ToString.Trim
        DataHoraAssinatura = Tabela.Rows(0)("DataHoraAssinatura").ToString.Trim
    End Sub

    ''' <summary>
    ''' Whether the user may edit the sheet of a client with this kind of management: the
    ''' operational profile ("6") may not; the others may once the kind is set.
    ''' </summary>
    Public Function PossuiPerfilCadastroFichaTecnicaGestaoProcessos(ByVal TipoClienteGestaoEmalote As String, ByVal Usuario As String, _
                                                                    ByVal PerfilUsuario As String) As Boolean
        If If(TipoClienteGestaoEmalote, "").Trim.Length = 0 Then Return False
        Return If(PerfilUsuario, "").Trim <> "6"
    End Function

#End Region

#Region "Entregas do mês"

    ''' <summary>
    ''' Records the processing of a document of the month: its status becomes "P", or "E" with
    ''' the error's text when Erro is given, after StatusComplemento; the row is made when missing.
    ''' </summary>
    Public Sub ProcessarMaloteEntrega(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal TipoDoc As String, _
                                      ByVal Erro As String, ByVal Usuario As String)
        Dim Status As String = If(If(Erro, "").Trim.Length = 0, "P", "E")
        Dim Complemento As String = StatusComplemento & If(Status = "E", Erro.Trim, "Aguardando Validação")
        Dim A As String = Format(CInt(Val(Ano)), "0000"), M As String = Format(CInt(Val(Mes)), "00")
        If AcessoBanco.Executar(ConnectionStringDB2, _
                "update TORROREXClienteMaloteEntregas set Status = ?, StatusComplemento = ?, DataProcessamento = getdate(), UsuarioProcessamento = ?" & _
                " where CaixaEntrada = ? and Ano = ? and Mes = ? and TipoDoc = ?", _
                Status, Complemento, Usuario, If(CaixaEntrada, "").Trim, A, M, TipoDoc) = 0 Then
            AcessoBanco.Executar(ConnectionStringDB2, _
                "insert into TORROREXClienteMaloteEntregas (Status, StatusComplemento, DataProcessamento, UsuarioProcessamento, CaixaEntrada, Ano, Mes, TipoDoc, Situacao)" & _
                " values (?, ?, getdate(), ?, ?, ?, ?, ?, 'A')", _
                Status, Complemento, Usuario, If(CaixaEntrada, "").Trim, A, M, TipoDoc)
        End If
        StatusComplemento = ""
    End Sub

    ''' <summary>Confirms that a processed document of the month was validated, keeping its protocol or receipt number.</summary>
    Public Sub ConfirmarValidacaoMaloteEntrega(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal TipoDoc As String, ByVal NumProtocolo As String)
        AcessoBanco.Executar(ConnectionStringDB2, _
            "update TORROREXClienteMaloteEntregas set Status = 'V', StatusComplemento = ?, NumProtocolo = ?" & _
            " where CaixaEntrada = ? and Ano = ? and Mes = ? and TipoDoc = ?", _
            "Validado" & If(If(NumProtocolo, "").Trim.Length <> 0, " - Protocolo/Recibo: " & NumProtocolo.Trim, ""), If(NumProtocolo, "").Trim, _
            If(CaixaEntrada, "").Trim, Format(CInt(Val(Ano)), "0000"), Format(CInt(Val(Mes)), "00"), TipoDoc)
    End Sub

    ''' <summary>The database server's present time, "yyyy/MM/dd HH:mm:ss".</summary>
    Public Function PegarTimeStampDataHoraProcessamento() As String
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, "select Agora = convert(varchar(19), getdate(), 120)")
        Return Tabela.Rows(0)("Agora").ToString.Trim.Replace("-", "/")
    End Function

    ''' <summary>Sets the situation of each document of the grid for the month, with who and when.</summary>
    Public Sub SalvarFechamentoMaloteEntregas(ByVal Grid As DataGridView, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, _
                                              ByVal DataHora As String, ByVal Situacao As String, ByVal Usuario As String)
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            AcessoBanco.Executar(ConnectionStringDB2, _
                "update TORROREXClienteMaloteEntregas set Situacao = ?, UsuarioSituacao = ?, DataHoraSituacao = ?" & _
                " where CaixaEntrada = ? and Ano = ? and Mes = ? and TipoDoc = ?", _
                Situacao, Usuario, CDate(DataHora), If(CaixaEntrada, "").Trim, Format(CInt(Val(Ano)), "0000"), Format(CInt(Val(Mes)), "00"), _
                Linha.Cells("TipoDoc").Value.ToString.Trim)
        Next
    End Sub

    ''' <summary>Opens again every document of the inbox's month.</summary>
    Public Sub ReabrirMaloteEntregas(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String)
        AcessoBanco.Executar(ConnectionStringDB2, _
            "update TORROREXClienteMaloteEntregas set Situacao = 'A', UsuarioSituacao = ?, DataHoraSituacao = getdate() where CaixaEntrada = ? and Ano = ? and Mes = ?", _
            Usuario, If(CaixaEntrada, "").Trim, Format(CInt(Val(Ano)), "0000"), Format(CInt(Val(Mes)), "00"))
    End Sub

    ''' <summary>
    ''' Fills the grid with the documents of the inbox's month and their deadline (the sheet's
    ''' day in the following month) and days late; gives back the e-mail for notices, the names of
    ''' the centralizer and the inbox, and reads the signature of the sheet.
    ''' </summary>
    Public Sub PopularGridMaloteEntregas(ByRef EmailNotificacaoTSPED As String, ByRef NomeCentralizador As String, ByRef NomeCaixaEntrada As String, _
                                         ByVal Grid As DataGridView, ByVal Centralizador As String, ByVal CaixaEntrada As String, _
                                         ByVal Ano As String, ByVal Mes As String)
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select EmailNotificacaoTSPED = isnull(e.EmailNotificacaoTSPED,''), NomeCaixaEntrada = e.Nome, NomeCentralizador = c.Nome" & _
            " from TORROREXCaixaEntrada e (nolock), TORROREXCentralizador c (nolock)" & _
            " where e.Centralizador = c.Identificacao and c.Identificacao = ? and e.Identificacao = ?", _
            If(Centralizador, "").Trim, If(CaixaEntrada, "").Trim)
        If Dados.Rows.Count > 0 Then
            EmailNotificacaoTSPED = Dados.Rows(0)("EmailNotificacaoTSPED").ToString.Trim
            NomeCentralizador = Dados.Rows(0)("NomeCentralizador").ToString.Trim
            NomeCaixaEntrada = Dados.Rows(0)("NomeCaixaEntrada").ToString.Trim
        End If

        Dim A As String = Format(CInt(Val(Ano)), "0000"), M As String = Format(CInt(Val(Mes)), "00")
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select m.CaixaEntrada, TipoDoc = m.Documento, Descricao = isnull(m.Detalhamento, m.Documento), m.DiaLimite," & _
            " d.DataProcessamento, d.UsuarioProcessamento, Situacao = isnull(d.Situacao,'A'), d.UsuarioSituacao, d.DataHoraSituacao," & _
            " Status = isnull(d.Status,''), m.Detalhamento, StatusComplemento = isnull(d.StatusComplemento,''), Ocorrencias = isnull(d.Ocorrencias,'')," & _
            " EmailNotificacaoComplementar = isnull(m.EmailNotificacaoComplementar,'')" & _
            " from TORROREXMalote m (nolock)" & _
            " left join TORROREXClienteMaloteEntregas d (nolock) on d.CaixaEntrada = m.CaixaEntrada and d.TipoDoc = m.Documento and d.Ano = ? and d.Mes = ?" & _
            " where m.CaixaEntrada = ? and isnull(m.Executor,'') not in ('', 'Não se Aplica') order by m.Tipo, m.Documento", _
            A, M, If(CaixaEntrada, "").Trim)

        Tabela.Columns.Add("DataLimite", GetType(String)).SetOrdinal(3)
        Tabela.Columns.Add("DiasAtrazo", GetType(Integer)).SetOrdinal(4)
        For Each Linha As DataRow In Tabela.Rows
            Dim Limite As Date = DataLimite(A, M, Linha("DiaLimite").ToString)
            Linha("DataLimite") = Format(Limite, "dd/MM/yyyy")
            Linha("DiasAtrazo") = DiasAtraso(Limite, Linha("Status").ToString.Trim, Today)
        Next
        Tabela.Columns.Remove("DiaLimite")

        Grid.Columns.Clear()
        Grid.DataSource = Tabela
        BuscarLogAssinaturas(CaixaEntrada)
    End Sub

    ''' <summary>The deadline of a month's documents: the day DiaLimite of the following month,
    ''' or its last day when the month is shorter.</summary>
    Public Shared Function DataLimite(ByVal Ano As String, ByVal Mes As String, ByVal DiaLimite As String) As Date
        Dim Seguinte As Date = New Date(CInt(Val(Ano)), CInt(Val(Mes)), 1).AddMonths(1)
        Dim Dia As Integer = Math.Max(1, Math.Min(CInt(Val(DiaLimite)), Date.DaysInMonth(Seguinte.Year, Seguinte.Month)))
        Return New Date(Seguinte.Year, Seguinte.Month, Dia)
    End Function

    ''' <summary>Days a document is late: 0 once processed or validated, or before its deadline.</summary>
    Public Shared Function DiasAtraso(ByVal Limite As Date, ByVal Status As String, ByVal Hoje As Date) As Integer
        If Status = "P" Or Status = "V" Then Return 0
        Return Math.Max(0, CInt((Hoje.Date - Limite.Date).TotalDays))
    End Function

#End Region

#Region "Painéis"

    ''' <summary>
    ''' The malote dashboard of the month: per centralizer the count of inboxes by colour (Azul
    ''' closed, Verde every document in, Amarelo waiting within the deadline, Vermelho late), and
    ''' the inboxes with their colour.
    ''' </summary>
    Public Sub RefreshDashBoardMalote(ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, ByRef Centralizadores As DataTable, _
                                      ByRef CaixasEntrada As DataTable, ByVal Ano As String, ByVal Mes As String, ByVal ComboCentralizador As Object)
        Painel(ConnectionStringDB2, PerfilUsuario, Centralizadores, CaixasEntrada, Ano, Mes, ComboCentralizador, False)
    End Sub

    ''' <summary>The same dashboard for the deliveries, with Laranja for documents waiting for validation.</summary>
    Public Sub RefreshDashBoardMaloteEntregas(ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, ByRef Centralizadores As DataTable, _
                                              ByRef CaixasEntrada As DataTable, ByVal Ano As String, ByVal Mes As String, ByVal ComboCentralizador As Object)
        Painel(ConnectionStringDB2, PerfilUsuario, Centralizadores, CaixasEntrada, Ano, Mes, ComboCentralizador, True)
    End Sub

    Private Sub Painel(ByVal ConnectionStringDB2 As String, ByVal PerfilUsuario As String, ByRef Centralizadores As DataTable, _
                       ByRef CaixasEntrada As DataTable, ByVal Ano As String, ByVal Mes As String, ByVal ComboCentralizador As Object, ByVal ComLaranja As Boolean)
        Dim A As String = Format(CInt(Val(Ano)), "0000"), M As String = Format(CInt(Val(Mes)), "00")
        Dim Codigos As New List(Of String)
        Dim Combo As ComboBox = If(TypeOf ComboCentralizador Is ToolStripComboBox, DirectCast(ComboCentralizador, ToolStripComboBox).ComboBox, DirectCast(ComboCentralizador, ComboBox))
        If Combo.Text.Length <> 0 AndAlso Combo.Text <> "<Todos>" Then
            Codigos.Add(TSPED.CodigoItem(Combo.Text))
        Else
            For Each Item As Object In Combo.Items
                If Item.ToString <> "<Todos>" Then Codigos.Add(TSPED.CodigoItem(Item.ToString))
            Next
        End If

        Dim Valores As New List(Of Object) From {A, M}
        Dim Marcas As New List(Of String)
        For Each Codigo As String In Codigos
            Marcas.Add("?")
            Valores.Add(Codigo)
        Next
        If Marcas.Count = 0 Then Marcas.Add("''")

        Dim Linhas As DataTable = AcessoBanco.Consultar(ConnectionStringDB2, _
            "select Centralizador = c.Identificacao, NomeCentralizador = c.Nome, CaixaEntrada = e.Identificacao, NomeCaixaEntrada = e.Nome," & _
            " m.Documento, m.DiaLimite, Status = isnull(d.Status,''), Situacao = isnull(d.Situacao,'A')" & _
            " from TORROREXMalote m (nolock)" & _
            " join TORROREXCaixaEntrada e (nolock) on e.Identificacao = m.CaixaEntrada" & _
            " join TORROREXCentralizador c (nolock) on c.Identificacao = e.Centralizador" & _
            " left join TORROREXClienteMaloteEntregas d (nolock) on d.CaixaEntrada = m.CaixaEntrada and d.TipoDoc = m.Documento and d.Ano = ? and d.Mes = ?" & _
            " where e.Status = 'A' and isnull(m.Executor,'') not in ('', 'Não se Aplica') and c.Identificacao in (" & String.Join(", ", Marcas.ToArray) & ")" & _
            " order by c.Nome, e.Nome", Valores.ToArray)

        CaixasEntrada = New DataTable("CaixasEntrada")
        For Each Coluna As String In {"Centralizador", "NomeCentralizador", "CaixaEntrada", "NomeCaixaEntrada", "Cor"}
            CaixasEntrada.Columns.Add(Coluna, GetType(String))
        Next
        Centralizadores = New DataTable("Centralizadores")
        For Each Coluna As String In {"Centralizador", "NomeCentralizador", "Azul", "Amarelo", "Verde", "Vermelho", "Laranja"}
            Centralizadores.Columns.Add(Coluna, If(Coluna.StartsWith("Centralizador") Or Coluna = "NomeCentralizador", GetType(String), GetType(Integer)))
        Next

        Dim Indice As Integer = 0
        While Indice < Linhas.Rows.Count
            Dim Caixa As String = Linhas.Rows(Indice)("CaixaEntrada").ToString.Trim
            Dim Documentos As New List(Of String())
            Dim Primeira As DataRow = Linhas.Rows(Indice)
            While Indice < Linhas.Rows.Count AndAlso Linhas.Rows(Indice)("CaixaEntrada").ToString.Trim = Caixa
                Dim L As DataRow = Linhas.Rows(Indice)
                Dim Limite As Date = DataLimite(A, M, L("DiaLimite").ToString)
                Documentos.Add(New String() {L("Status").ToString.Trim, L("Situacao").ToString.Trim, DiasAtraso(Limite, L("Status").ToString.Trim, Today).ToString})
                Indice += 1
            End While
            Dim Cor As String = CorCaixaEntrada(Documentos, ComLaranja)
            CaixasEntrada.Rows.Add(Primeira("Centralizador").ToString.Trim, Primeira("NomeCentralizador").ToString.Trim, Caixa, Primeira("NomeCaixaEntrada").ToString.Trim, Cor)

            Dim Total As DataRow = Nothing
            For Each R As DataRow In Centralizadores.Rows
                If R("Centralizador").ToString = Primeira("Centralizador").ToString.Trim Then Total = R
            Next
            If Total Is Nothing Then
                Total = Centralizadores.Rows.Add(Primeira("Centralizador").ToString.Trim, Primeira("NomeCentralizador").ToString.Trim, 0, 0, 0, 0, 0)
            End If
            Total(Cor) = CInt(Total(Cor)) + 1
        End While
    End Sub

    ''' <summary>
    ''' The colour of an inbox in the month from its documents (status, situation, days late):
    ''' Azul when closed, Vermelho when any document is late, Laranja (deliveries dashboard only)
    ''' when one waits for validation, Verde when all are in, else Amarelo.
    ''' </summary>
    Public Shared Function CorCaixaEntrada(ByVal Documentos As List(Of String()), ByVal ComLaranja As Boolean) As String
        If Documentos.Count > 0 AndAlso Documentos.TrueForAll(Function(D) D(1) = "F") Then Return "Azul"
        If Documentos.Exists(Function(D) Val(D(2)) > 0) Then Return "Vermelho"
        If ComLaranja AndAlso Documentos.Exists(Function(D) D(0) = "P") Then Return "Laranja"
        If Documentos.Count > 0 AndAlso Documentos.TrueForAll(Function(D) D(0) = "P" Or D(0) = "V") Then Return "Verde"
        Return "Amarelo"
    End Function

#End Region

End Class
