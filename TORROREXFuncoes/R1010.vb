''' <summary>
''' Register 1010 of the EFD-Contribuições (processo referenciado, ação judicial) kept per
''' CaixaEntrada in table R1010, with its details (register 1011) in table R1011.
''' </summary>
Public Class R1010

    Private ReadOnly ConnectionStringMYGASGER As String
    Private ReadOnly ConnectionStringCENTRALIZADOR As String
    Private ReadOnly CaixaEntrada As String

    Public NUM_PROC As String = ""
    Public ID_SEC_JUD As String = ""
    Public ID_VARA As String = ""
    Public IND_NAT_ACAO As String = ""
    Public DESC_DEC_JUD As String = ""
    Public VigenciaInicio As String = ""
    Public VigenciaFinal As String = ""

    Public Sub New(ByVal ConnectionStringMYGASGER As String, ByVal ConnectionStringCENTRALIZADOR As String, ByVal CaixaEntrada As String)
        Me.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        Me.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Me.CaixaEntrada = CaixaEntrada
    End Sub

    Private Const Colunas As String = "NUM_PROC, ID_SEC_JUD, ID_VARA, IND_NAT_ACAO, DESC_DEC_JUD, VigenciaInicio, VigenciaFinal"

    ''' <summary>The processes of the CaixaEntrada.</summary>
    Public Sub PopulaGridR1010(ByVal Grid As DataGridView, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String)
        Grid.DataSource = AcessoBanco.Consultar(ConnectionStringMYGASGER,
            "SELECT " & Colunas & " FROM R1010 WITH (NOLOCK) WHERE CaixaEntrada = ? ORDER BY NUM_PROC", CaixaEntrada)
    End Sub

    ''' <summary>Loads the process of that number.</summary>
    Public Sub SelectR1010(ByVal NumeroProcesso As String)
        Carregar(AcessoBanco.Consultar(ConnectionStringMYGASGER,
            "SELECT " & Colunas & " FROM R1010 WITH (NOLOCK) WHERE CaixaEntrada = ? AND NUM_PROC = ?", CaixaEntrada, If(NumeroProcesso, "").Trim))
    End Sub

    ''' <summary>Loads the process of that number or, when no number is given, the CaixaEntrada's latest one.</summary>
    Public Sub SelectProcessoJudicial(ByVal NumeroProcesso As String)
        NumeroProcesso = If(NumeroProcesso, "").Trim
        Carregar(AcessoBanco.Consultar(ConnectionStringMYGASGER,
            "SELECT TOP 1 " & Colunas & " FROM R1010 WITH (NOLOCK) WHERE CaixaEntrada = ? AND (? = '' OR NUM_PROC = ?) ORDER BY DataHora DESC",
            CaixaEntrada, NumeroProcesso, NumeroProcesso))
    End Sub

    Private Sub Carregar(ByVal Dados As DataTable)
        If Dados.Rows.Count = 0 Then Exit Sub
        Dim Linha As DataRow = Dados.Rows(0)
        NUM_PROC = Linha("NUM_PROC").ToString.Trim
        ID_SEC_JUD = Linha("ID_SEC_JUD").ToString.Trim
        ID_VARA = Linha("ID_VARA").ToString.Trim
        IND_NAT_ACAO = Linha("IND_NAT_ACAO").ToString.Trim
        DESC_DEC_JUD = Linha("DESC_DEC_JUD").ToString.Trim
        VigenciaInicio = Linha("VigenciaInicio").ToString.Trim
        VigenciaFinal = Linha("VigenciaFinal").ToString.Trim
    End Sub

    ''' <summary>Saves the process (an existing number of the CaixaEntrada is replaced). False when the save fails.</summary>
    Public Function InserirR1010(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As Boolean
        Try
            AcessoBanco.Executar(ConnectionStringMYGASGER, "DELETE FROM R1010 WHERE CaixaEntrada = ? AND NUM_PROC = ?", CaixaEntrada, NUM_PROC.Trim)
            AcessoBanco.Executar(ConnectionStringMYGASGER,
                "INSERT INTO R1010 (CaixaEntrada, Ano, Mes, " & Colunas & ", DataHora) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                CaixaEntrada, Ano, Mes, NUM_PROC.Trim, ID_SEC_JUD.Trim, ID_VARA.Trim, IND_NAT_ACAO.Trim, DESC_DEC_JUD.Trim, VigenciaInicio.Trim, VigenciaFinal.Trim, Now)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>Deletes the process of this number, with its details. False when the delete fails.</summary>
    Public Function ExcluirR1010() As Boolean
        Try
            AcessoBanco.Executar(ConnectionStringMYGASGER, "DELETE FROM R1011 WHERE CaixaEntrada = ? AND NUM_PROC = ?", CaixaEntrada, NUM_PROC.Trim)
            AcessoBanco.Executar(ConnectionStringMYGASGER, "DELETE FROM R1010 WHERE CaixaEntrada = ? AND NUM_PROC = ?", CaixaEntrada, NUM_PROC.Trim)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>The details (register 1011) of the loaded process for the period.</summary>
    Public Sub CarregaItensR1011(ByVal Grid As DataGridView, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String)
        Grid.DataSource = AcessoBanco.Consultar(ConnectionStringMYGASGER,
            "SELECT * FROM R1011 WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND NUM_PROC = ?", CaixaEntrada, Ano, Mes, NUM_PROC.Trim)
    End Sub

End Class
