''' <summary>
''' One note per automatic E116 adjustment (by the origin screen code: 52, 54, 55, 57, 59) and
''' period of a CaixaEntrada, kept in table ObservacoesAjustesE116Automaticos; the E116
''' rebuilds take it as their complement.
''' </summary>
Public Class ObservacoesAjustesE116Automaticos

    Private ReadOnly ConnectionStringMYGASGER As String
    Private ReadOnly ConnectionStringCENTRALIZADOR As String
    Private ReadOnly ConnectionStringSPED As String
    Private ReadOnly CaixaEntrada As String

    ''' <summary>"0000".</summary>
    Public Ano As String = ""
    ''' <summary>"00".</summary>
    Public Mes As String = ""
    Public OrigemTela As String = ""
    Public Observacao As String = ""

    Public Sub New(ByVal ConnectionStringMYGASGER As String, ByVal ConnectionStringCENTRALIZADOR As String, ByVal ConnectionStringSPED As String, ByVal CaixaEntrada As String)
        Me.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        Me.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Me.ConnectionStringSPED = ConnectionStringSPED
        Me.CaixaEntrada = CaixaEntrada
    End Sub

    ''' <summary>The SPED base when given, the centralizer's otherwise.</summary>
    Private Function Base() As String
        If ConnectionStringSPED IsNot Nothing AndAlso ConnectionStringSPED.Trim <> "" Then Return ConnectionStringSPED
        Return ConnectionStringCENTRALIZADOR
    End Function

    ''' <summary>The notes of the period (columns OrigemTela and Observacao).</summary>
    Public Sub PopulaGridObservacoesCadastradas(ByVal Grid As DataGridView)
        Grid.DataSource = AcessoBanco.Consultar(Base(),
            "SELECT OrigemTela, Observacao FROM ObservacoesAjustesE116Automaticos WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? ORDER BY OrigemTela",
            CaixaEntrada, Ano, Mes)
    End Sub

    ''' <summary>Read-only full-row grid, last column filling the width, alternate rows shaded.</summary>
    Public Sub FormataDataGridView(ByVal Grid As DataGridView)
        Grid.DefaultCellStyle.NullValue = ""
        Grid.AllowUserToAddRows = False
        Grid.AllowUserToDeleteRows = False
        Grid.AllowUserToResizeRows = False
        Grid.ReadOnly = True
        Grid.MultiSelect = False
        Grid.RowHeadersVisible = False
        Grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Grid.AlternatingRowsDefaultCellStyle = New DataGridViewCellStyle With {.BackColor = Color.FromArgb(216, 228, 248)}
        For i As Integer = 0 To Grid.Columns.Count - 1
            Grid.Columns(i).AutoSizeMode = If(i = Grid.Columns.Count - 1, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.DisplayedCells)
        Next
    End Sub

    ''' <summary>Saves the note of OrigemTela for the period (replacing the one there). False when the save fails.</summary>
    Public Function IncluirRegistro() As Boolean
        Try
            AcessoBanco.Executar(Base(), "DELETE FROM ObservacoesAjustesE116Automaticos WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND OrigemTela = ?",
                                 CaixaEntrada, Ano, Mes, OrigemTela)
            AcessoBanco.Executar(Base(), "INSERT INTO ObservacoesAjustesE116Automaticos (CaixaEntrada, Ano, Mes, OrigemTela, Observacao) VALUES (?, ?, ?, ?, ?)",
                                 CaixaEntrada, Ano, Mes, OrigemTela, Observacao)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>Deletes the note of OrigemTela for the period. False when the delete fails.</summary>
    Public Function ExcluirRegistro() As Boolean
        Try
            AcessoBanco.Executar(Base(), "DELETE FROM ObservacoesAjustesE116Automaticos WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND OrigemTela = ?",
                                 CaixaEntrada, Ano, Mes, OrigemTela)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Return False
        End Try
    End Function

    ''' <summary>The note of that origin for the period, "" when there is none.</summary>
    Public Function RetornaObservacaoPorOrigemTela(ByVal Origem As String) As String
        Dim Dados As DataTable = AcessoBanco.Consultar(Base(),
            "SELECT Observacao FROM ObservacoesAjustesE116Automaticos WITH (NOLOCK) WHERE CaixaEntrada = ? AND Ano = ? AND Mes = ? AND OrigemTela = ?",
            CaixaEntrada, Ano, Mes, Origem)
        If Dados.Rows.Count = 0 Then Return ""
        Return Dados.Rows(0)("Observacao").ToString.Trim
    End Function

End Class
