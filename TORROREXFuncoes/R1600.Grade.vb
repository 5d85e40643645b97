''' <summary>
''' The R1600 screen of 002 (frmR1600) loads its grid through this class.
''' </summary>
Partial Public Class R1600

    ''' <summary>
    ''' Fills the grid with the R1600 rows of the inbox for ANO/MES, as a DataSet whose table holds
    ''' COD_PART, DESCRICAO (the participant's name), TOT_CREDITO and TOT_DEBITO in that order, and
    ''' returns the sums of the credit and debit totals as text ("###,###,##0.00").
    ''' </summary>
    Public Sub PopulaGridR1600(ByVal dtg As System.Windows.Forms.DataGridView, ByRef TotalCredito As String, ByRef TotalDebito As String)
        Dim Dados As DataTable = AcessoBanco.Consultar(DB.ConnectionString,
            "SELECT COD_PART, TOT_CREDITO, TOT_DEBITO FROM R1600 WITH (NOLOCK) WHERE CaixaEntrada = ? AND ANO = ? AND MES = ? ORDER BY COD_PART",
            CaixaEntrada, CInt(Val(ANO)), CInt(Val(MES)))
        Dim ds As DataSet = MontaDadosGridR1600(Dados, TotalCredito, TotalDebito)
        dtg.DataSource = ds
        dtg.DataMember = ds.Tables(0).TableName
    End Sub

    ''' <summary>
    ''' The grid's table from the stored rows: each participant's name is looked up in the
    ''' centralizer's base; the totals sum the rows.
    ''' </summary>
    Private Function MontaDadosGridR1600(ByVal Dados As DataTable, ByRef TotalCredito As String, ByRef TotalDebito As String) As DataSet
        Dim Tabela As New DataTable("R1600")
        Tabela.Columns.Add("COD_PART", GetType(String))
        Tabela.Columns.Add("DESCRICAO", GetType(String))
        Tabela.Columns.Add("TOT_CREDITO", GetType(Decimal))
        Tabela.Columns.Add("TOT_DEBITO", GetType(Decimal))
        Dim Objeto As New Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        Dim SomaCredito As Decimal = 0D, SomaDebito As Decimal = 0D
        For Each Linha As DataRow In Dados.Rows
            Dim Codigo As String = Linha("COD_PART").ToString.Trim
            Dim Credito As Decimal = If(IsDBNull(Linha("TOT_CREDITO")), 0D, CDec(Linha("TOT_CREDITO")))
            Dim Debito As Decimal = If(IsDBNull(Linha("TOT_DEBITO")), 0D, CDec(Linha("TOT_DEBITO")))
            Tabela.Rows.Add(Codigo, Objeto.SelectItem(Codigo), Credito, Debito)
            SomaCredito += Credito
            SomaDebito += Debito
        Next
        TotalCredito = Format(SomaCredito, "###,###,##0.00")
        TotalDebito = Format(SomaDebito, "###,###,##0.00")
        Dim ds As New DataSet
        ds.Tables.Add(Tabela)
        Return ds
    End Function

End Class
