''' <summary>
''' The consumption class (COD_CONS of the C500 register) kept for each product of a CaixaEntrada
''' in table PLUxClasseConsumo of the SPED base.
''' </summary>
Public Class PLUxClasseConsumo

    Private ReadOnly ConnectionStringSPED As String
    Private ReadOnly CaixaEntrada As String

    Public Produto As String = ""
    ''' <summary>Filled by SelectRegistro; "" when the product has none.</summary>
    Public ClasseConsumo As String = ""

    Public Sub New(ByVal ConnectionStringSPED As String, ByVal CaixaEntrada As String)
        Me.ConnectionStringSPED = ConnectionStringSPED
        Me.CaixaEntrada = CaixaEntrada
    End Sub

    ''' <summary>Reads the class of Produto.</summary>
    Public Sub SelectRegistro()
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringSPED,
            "SELECT ClasseConsumo FROM PLUxClasseConsumo WITH (NOLOCK) WHERE CaixaEntrada = ? AND Produto = ?", CaixaEntrada, If(Produto, "").Trim)
        ClasseConsumo = If(Dados.Rows.Count = 0, "", Dados.Rows(0)("ClasseConsumo").ToString.Trim)
    End Sub

End Class
