''' <summary>
''' The observations of the fiscal entries (register 0460 of the EFD ICMS/IPI, table
''' TabelaObservacoes: COD_OBS, TXT) offered by the adjustment screens.
''' </summary>
Public Class TORROREXObservacoes

    Private ReadOnly ConnectionStringMYGASGER As String
    Private ReadOnly ConnectionStringCENTRALIZADOR As String
    Private ReadOnly ConnectionStringSPED As String
    Private ReadOnly CaixaEntrada As String

    Public Sub New(ByVal ConnectionStringMYGASGER As String, ByVal ConnectionStringCENTRALIZADOR As String, ByVal ConnectionStringSPED As String, ByVal CaixaEntrada As String)
        Me.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        Me.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        Me.ConnectionStringSPED = ConnectionStringSPED
        Me.CaixaEntrada = CaixaEntrada
    End Sub

    ''' <summary>
    ''' Fills the given combo(s) (either may be Nothing) with "COD_OBS - TXT" items, the code
    ''' before the first "-" as the screens read it back; with ItemTodas the list starts with
    ''' "&lt;todas&gt;".
    ''' </summary>
    Public Sub PopulaCombo(ByVal ComboFiltro As ToolStripComboBox, ByVal Combo As ComboBox, ByVal ItemTodas As Boolean)
        ' the SPED base when given, the centralizer's otherwise
        Dim Base As String = If(ConnectionStringSPED IsNot Nothing AndAlso ConnectionStringSPED.Trim <> "", ConnectionStringSPED, ConnectionStringCENTRALIZADOR)
        Dim Dados As DataTable = AcessoBanco.Consultar(Base, "SELECT COD_OBS, TXT FROM TabelaObservacoes WITH (NOLOCK) ORDER BY COD_OBS")
        Dim Itens As New List(Of String)
        If ItemTodas Then Itens.Add("<todas>")
        For Each Linha As DataRow In Dados.Rows
            Itens.Add(Linha("COD_OBS").ToString.Trim & " - " & Linha("TXT").ToString.Trim)
        Next
        If ComboFiltro IsNot Nothing Then
            ComboFiltro.Items.Clear()
            ComboFiltro.Items.AddRange(Itens.ToArray)
        End If
        If Combo IsNot Nothing Then
            Combo.Items.Clear()
            Combo.Items.AddRange(Itens.ToArray)
        End If
    End Sub

End Class
