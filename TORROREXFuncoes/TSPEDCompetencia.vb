''' <summary>
''' The monthly competences of the TurboSPED base (table TSPEDCompetencia, one row per inbox,
''' year and month): the federal status (Status), the state status (StatusSefaz), the CIAP
''' status (StatusCIAP), each "A" open or "F" closed with who and when, and the dates of the
''' last integrations and calculations that the competence screen compares. Opening a month
''' opens the later ones too; closing it closes the earlier ones. The federal competence is
''' kept for the whole CNPJ (the first 8 digits of the inbox).
''' </summary>
Public Class TSPEDCompetencia

    Private ConnectionString As String = ""

    ''' <summary>The date columns AtualizaStatusAcaoCompetencia may stamp.</summary>
    Public Shared ReadOnly ColunasData() As String = {"DtUltIntegracaoXMLEnt", "DtUltIntegracaoXMLSai", "DtUltIntegracaoNFEnt", "DtUltIntegracaoNFSai", _
                                                      "DtUltIntegracaoCTEEnt", "DtUltIntegracaoCTESai", "DtUltIntegracaoECF", _
                                                      "DtUltApuracaoPISCOFINS", "DtUltApuracaoICMS", "DtUltCalculoLivroICMS"}

    Public Sub New(ByVal ConnectionString As String)
        Me.ConnectionString = ConnectionString
    End Sub

    ''' <summary>Fills the grid with every competence of the base, the latest first.</summary>
    Public Sub PopularGrid(ByVal Grid As DataGridView)
        Grid.Columns.Clear()
        Grid.DataSource = AcessoBanco.Consultar(ConnectionString, _
            "select CaixaEntrada, Ano, Mes, CIAP = isnull(CIAP,'N'), Status, DataHoraUltimoStatus, UsuarioUltimoStatus," & _
            " StatusSefaz, DataHoraUltimoStatusSefaz, UsuarioUltimoStatusSefaz, StatusCIAP, DataHoraUltimoStatusCIAP, UsuarioUltimoStatusCIAP," & _
            " DataHoraBloqueioFilaTicket, TicketTSPEDAberturaTicket, " & String.Join(", ", ColunasData) & _
            " from TSPEDCompetencia (nolock) order by CaixaEntrada, Ano desc, Mes desc")
    End Sub

    ''' <summary>Whether the base keeps the CIAP (some competence with CIAP other than "N").</summary>
    Public Function VerificaCIAP() As Boolean
        Return AcessoBanco.Consultar(ConnectionString, "select top 1 1 from TSPEDCompetencia (nolock) where isnull(CIAP,'N') <> 'N'").Rows.Count > 0
    End Function

    ''' <summary>Deletes the competences after the current month that have nothing integrated or calculated yet.</summary>
    Public Sub ExcluirCompetenciaFuturaSemMovimento()
        Dim SQL As String = "delete from TSPEDCompetencia where Ano + Mes > ?"
        For Each Coluna As String In ColunasData
            SQL &= " and " & Coluna & " is null"
        Next
        AcessoBanco.Executar(ConnectionString, SQL, Format(Now, "yyyyMM"))
    End Sub

    ''' <summary>
    ''' The inbox's current competence: the oldest month whose state competence is open. Ano and
    ''' Mes keep the values they came with when the inbox has no open competence.
    ''' </summary>
    Public Sub CompetenciaAtual(ByVal CaixaEntrada As String, ByRef Ano As String, ByRef Mes As String)
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionString, _
            "select top 1 Ano, Mes from TSPEDCompetencia (nolock) where CaixaEntrada = ? and StatusSefaz = 'A' order by Ano, Mes", _
            If(CaixaEntrada, "").Trim)
        If Tabela.Rows.Count = 0 Then Exit Sub
        Ano = Tabela.Rows(0)("Ano").ToString.Trim
        Mes = Tabela.Rows(0)("Mes").ToString.Trim
    End Sub

    ''' <summary>
    ''' Status of the inbox's competence: StatusFederal and StatusSefaz ("A" open, "F" closed),
    ''' a text describing both in Descricao and StatusCIAP. A month without a row counts as
    ''' closed when a later or equal month is closed, else as open. Without a connection string
    ''' (the screens' date events run while they are built, before their callers hand them the
    ''' connection strings) no base is read and the month counts as open.
    ''' </summary>
    Public Sub RetornarStatusCompetencia(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, _
                                         ByRef StatusFederal As String, ByRef StatusSefaz As String, _
                                         Optional ByRef Descricao As String = "", Optional ByRef StatusCIAP As String = "")
        Dim AnoMes As String = Format(CInt(Val(Ano)), "0000") & Format(CInt(Val(Mes)), "00")
        Dim Tabela As DataTable = If(If(ConnectionString, "").Trim.Length = 0, New DataTable, AcessoBanco.Consultar(ConnectionString, _
            "select Ano, Mes, Status, StatusSefaz, StatusCIAP from TSPEDCompetencia (nolock) where CaixaEntrada = ? order by Ano, Mes", _
            If(CaixaEntrada, "").Trim))

        Dim Linhas As New List(Of String())
        For Each Linha As DataRow In Tabela.Rows
            Linhas.Add(New String() {Linha("Ano").ToString.Trim & Linha("Mes").ToString.Trim, Linha("Status").ToString.Trim, _
                                     Linha("StatusSefaz").ToString.Trim, Linha("StatusCIAP").ToString.Trim})
        Next
        StatusFederal = StatusDoMes(Linhas, AnoMes, 1)
        StatusSefaz = StatusDoMes(Linhas, AnoMes, 2)
        StatusCIAP = StatusDoMes(Linhas, AnoMes, 3)
        Descricao = "Competência " & Right(AnoMes, 2) & "/" & Left(AnoMes, 4) & ": Federal " & NomeStatus(StatusFederal) & _
                    ", Sefaz " & NomeStatus(StatusSefaz) & ", CIAP " & NomeStatus(StatusCIAP)
    End Sub

    ''' <summary>
    ''' The status of one month from the inbox's rows (yyyyMM, federal, state, CIAP), column
    ''' Coluna: the month's own status when it has one, else "F" when a later month is closed
    ''' (closing a month closes the earlier ones), else "A".
    ''' </summary>
    Public Shared Function StatusDoMes(ByVal Linhas As List(Of String()), ByVal AnoMes As String, ByVal Coluna As Integer) As String
        For Each Linha As String() In Linhas
            If Linha(0) = AnoMes AndAlso Linha(Coluna).Length <> 0 Then Return Linha(Coluna)
        Next
        For Each Linha As String() In Linhas
            If Linha(0) > AnoMes AndAlso Linha(Coluna) = "F" Then Return "F"
        Next
        Return "A"
    End Function

    Private Shared Function NomeStatus(ByVal Status As String) As String
        If Status = "F" Then Return "Fechada"
        Return "Aberta"
    End Function

    ''' <summary>
    ''' Records an action on the inbox's competence: the row is made when missing (all open), and
    ''' when Campo names one of the integration or calculation date columns, that column gets the
    ''' present time. Integracao and Calculo tell which kind of column the caller stamps.
    ''' </summary>
    Public Sub AtualizaStatusAcaoCompetencia(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String, _
                                             ByVal Integracao As Boolean, ByVal Calculo As Boolean, ByVal Campo As String)
        Dim A As String = Format(CInt(Val(Ano)), "0000")
        Dim M As String = Format(CInt(Val(Mes)), "00")
        CriarCompetencia(CaixaEntrada, A, M, Usuario)
        If Array.IndexOf(ColunasData, If(Campo, "").Trim) >= 0 Then
            AcessoBanco.Executar(ConnectionString, "update TSPEDCompetencia set " & Campo.Trim & " = getdate() where CaixaEntrada = ? and Ano = ? and Mes = ?", _
                                 CaixaEntrada.Trim, A, M)
        End If
    End Sub

    Private Sub CriarCompetencia(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String)
        AcessoBanco.Executar(ConnectionString, _
            "if not exists (select 1 from TSPEDCompetencia where CaixaEntrada = ? and Ano = ? and Mes = ?)" & _
            " insert into TSPEDCompetencia (CaixaEntrada, Ano, Mes, CIAP, Status, DataHoraUltimoStatus, UsuarioUltimoStatus," & _
            " StatusSefaz, DataHoraUltimoStatusSefaz, UsuarioUltimoStatusSefaz, StatusCIAP, DataHoraUltimoStatusCIAP, UsuarioUltimoStatusCIAP)" & _
            " values (?, ?, ?, 'N', 'A', getdate(), ?, 'A', getdate(), ?, 'A', getdate(), ?)", _
            If(CaixaEntrada, "").Trim, Ano, Mes, If(CaixaEntrada, "").Trim, Ano, Mes, Usuario, Usuario, Usuario)
    End Sub

    Public Function AbrirCompetenciaFederal(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        Return MudarStatus("Status", "DataHoraUltimoStatus", "UsuarioUltimoStatus", True, "A", CaixaEntrada, Ano, Mes, Usuario)
    End Function

    Public Function FecharCompetenciaFederal(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        Return MudarStatus("Status", "DataHoraUltimoStatus", "UsuarioUltimoStatus", True, "F", CaixaEntrada, Ano, Mes, Usuario)
    End Function

    ''' <summary>Closes the services invoices of the CNPJ's competence with the federal one.</summary>
    Public Function FecharCompetenciaNFServico(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        Return MudarStatus("StatusNFServico", "DataHoraUltimoStatusNFServico", "UsuarioUltimoStatusNFServico", True, "F", CaixaEntrada, Ano, Mes, Usuario)
    End Function

    Public Function AbrirCompetenciaSefaz(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        Return MudarStatus("StatusSefaz", "DataHoraUltimoStatusSefaz", "UsuarioUltimoStatusSefaz", False, "A", CaixaEntrada, Ano, Mes, Usuario)
    End Function

    Public Function FecharCompetenciaSefaz(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        Return MudarStatus("StatusSefaz", "DataHoraUltimoStatusSefaz", "UsuarioUltimoStatusSefaz", False, "F", CaixaEntrada, Ano, Mes, Usuario)
    End Function

    Public Function AbrirCompetenciaCIAP(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        Return MudarStatus("StatusCIAP", "DataHoraUltimoStatusCIAP", "UsuarioUltimoStatusCIAP", False, "A", CaixaEntrada, Ano, Mes, Usuario)
    End Function

    Public Function FecharCompetenciaCIAP(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        Return MudarStatus("StatusCIAP", "DataHoraUltimoStatusCIAP", "UsuarioUltimoStatusCIAP", False, "F", CaixaEntrada, Ano, Mes, Usuario)
    End Function

    ''' <summary>
    ''' Sets one status: opening ("A") reaches the month and the later ones, closing ("F") the
    ''' month and the earlier ones still open. PorCNPJ reaches every inbox of the CNPJ. A database
    ''' error is shown and gives False.
    ''' </summary>
    Private Function MudarStatus(ByVal ColunaStatus As String, ByVal ColunaDataHora As String, ByVal ColunaUsuario As String, ByVal PorCNPJ As Boolean, _
                                 ByVal NovoStatus As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal Usuario As String) As Boolean
        Dim AnoMes As String = Format(CInt(Val(Ano)), "0000") & Format(CInt(Val(Mes)), "00")
        Dim SQL As String = "update TSPEDCompetencia set " & ColunaStatus & " = ?, " & ColunaDataHora & " = getdate(), " & ColunaUsuario & " = ?"
        If PorCNPJ Then
            SQL &= " where substring(CaixaEntrada, 1, 8) = ?"
        Else
            SQL &= " where CaixaEntrada = ?"
        End If
        If NovoStatus = "A" Then
            SQL &= " and Ano + Mes >= ? and isnull(" & ColunaStatus & ",'A') <> 'A'"
        Else
            SQL &= " and Ano + Mes <= ? and isnull(" & ColunaStatus & ",'A') <> 'F'"
        End If
        Dim Chave As String = If(CaixaEntrada, "").Trim
        If PorCNPJ Then Chave = Left(Chave, 8)
        Try
            AcessoBanco.Executar(ConnectionString, SQL, NovoStatus, If(Usuario, ""), Chave, AnoMes)
            Return True
        Catch ex As Exception
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

End Class
