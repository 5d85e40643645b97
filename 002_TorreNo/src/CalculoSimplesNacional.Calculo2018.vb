''' <summary>
''' The rate of the Simples Nacional from 2018 on (LC 123, art. 18, as of LC 155/2016), the money
''' texts of the calculation screens as numbers, and the documents behind the revenue of a month
''' (the detail screen TORROREXDetalhamento).
''' </summary>
Partial Public Class CalculoSimplesNacional

    ''' <summary>
    ''' A value of the screens as a number: "R$ 1.234,50", "1.234,50" (current culture) or a
    ''' number; empty, Nothing or DBNull give 0.
    ''' </summary>
    Public Shared Function ValorMoeda(ByVal Valor As Object) As Double
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return 0
        If TypeOf Valor Is String Then
            Dim Texto As String = CStr(Valor).Replace("R$", "").Trim
            If Texto = "" Then Return 0
            Return Double.Parse(Texto, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture)
        End If
        Return Convert.ToDouble(Valor)
    End Function

    ''' <summary>
    ''' The rate (in %) of a revenue whose bracket is Faixa (nominal rate in Aliquota, the amount
    ''' to deduct in Deducao, the share in % of each tax in COFINS, CSLL, ICMS, CPP, IRPJ, PIS, IPI
    ''' and ISS): the effective rate (RBT12 x Aliquota - Deducao) / RBT12, less the shares of the
    ''' taxes in Excluidos (those the revenue does not pay here: suspended, substituted, immune...).
    ''' Never below zero.
    ''' </summary>
    Public Shared Function CalculaAliquota2018(ByVal RBT12 As Double, ByVal Faixa As DataRow, ByVal Excluidos As IEnumerable(Of String)) As Double
        If RBT12 <= 0 Then Return 0
        Dim Nominal As Double = ValorMoeda(Faixa("Aliquota"))
        Dim Deducao As Double = 0
        If Faixa.Table.Columns.Contains("Deducao") Then Deducao = ValorMoeda(Faixa("Deducao"))

        Dim Efetiva As Double = (RBT12 * Nominal / 100 - Deducao) / RBT12 * 100
        If Efetiva < 0 Then Efetiva = 0

        Dim Aliquota As Double = Efetiva
        For Each Imposto As String In Excluidos
            Aliquota -= Efetiva * ValorMoeda(Faixa(Imposto)) / 100
        Next
        If Aliquota < 0 Then Aliquota = 0
        Return Aliquota
    End Function

    ''' <summary>
    ''' The items of the month's documents of one kind into the table "Receita" of ds (DT_DOC,
    ''' NUM_DOC, CFOP, COD_ITEM, PRODUTO, VL_ITEM, CST_ICMS_DOC, CST_PISCOFINS_DOC): "ECF" the
    ''' fiscal printer coupons (C400), "SAT" the CF-e (C800), "NF" the invoices of the model of Tipo
    ''' (C100/C170), issued ones or, with Devolucao, the returns received.
    ''' </summary>
    Public Sub CarregaDet(ByVal CaixaEntrada As String, ByVal Mes As String, ByVal Ano As String, ByRef ds As DataSet,
                          ByVal Escrita As String, ByVal Devolucao As Boolean, ByVal Tipo As String)
        Dim Valores As New List(Of Object) From {If(CaixaEntrada, "").Trim, Ano, Mes}
        Dim SQLDet As String
        If Escrita = "ECF" Then
            SQLDet = "SELECT DT_DOC = C405_DT_DOC, NUM_DOC = C460_NUM_DOC, CFOP = C470_CFOP, COD_ITEM = C470_COD_ITEM, PRODUTO = p.Descricao," &
                     " VL_ITEM = C470_VL_ITEM, CST_ICMS_DOC = C470_CST_ICMS, CST_PISCOFINS_DOC = C481_CST_PIS" &
                     " FROM Buffer_C400 b (NOLOCK) LEFT JOIN Produtos p (NOLOCK) ON p.Produto = b.C470_COD_ITEM" &
                     " WHERE b.CaixaEntrada = ? AND b.Ano = ? AND b.Mes = ? ORDER BY C405_DT_DOC, C460_NUM_DOC"
        ElseIf Escrita = "SAT" Then
            SQLDet = "SELECT DT_DOC, NUM_DOC = NUM_CFE, CFOP, COD_ITEM, PRODUTO = p.Descricao, VL_ITEM," &
                     " CST_ICMS_DOC = CST_ICMS, CST_PISCOFINS_DOC = CST_PIS" &
                     " FROM Buffer_C800 b (NOLOCK) LEFT JOIN Produtos p (NOLOCK) ON p.Produto = b.COD_ITEM" &
                     " WHERE b.CaixaEntrada = ? AND b.Ano = ? AND b.Mes = ? AND b.COD_SIT NOT IN ('02', '03') ORDER BY DT_DOC, NUM_CFE"
        Else
            Dim Modelo As String = "55"
            Select Case If(Tipo, "").Trim.ToUpper
                Case "NFC-E" : Modelo = "65"
                Case "CTE" : Modelo = "57"
                Case "NF1" : Modelo = "01"
            End Select
            SQLDet = "SELECT DT_DOC, NUM_DOC, CFOP = C170_CFOP, COD_ITEM = C170_COD_ITEM, PRODUTO = p.Descricao, VL_ITEM = C170_VL_ITEM," &
                     " CST_ICMS_DOC = C170_CST_ICMS, CST_PISCOFINS_DOC = C170_CST_PIS" &
                     " FROM Buffer_C100 b (NOLOCK) LEFT JOIN Produtos p (NOLOCK) ON p.Produto = b.C170_COD_ITEM" &
                     " WHERE b.CaixaEntrada = ? AND b.Ano = ? AND b.Mes = ? AND b.COD_MOD = ? AND b.IND_OPER = ?" &
                     " AND b.COD_SIT NOT IN ('02', '03', '04', '05') ORDER BY DT_DOC, NUM_DOC"
            Valores.Add(Modelo)
            ' The returns received are entries (0); the revenue itself is the documents issued (1).
            Valores.Add(IIf(Devolucao, "0", "1"))
        End If

        If ds Is Nothing Then ds = New DataSet
        If ds.Tables.Contains("Receita") Then ds.Tables.Remove("Receita")
        Using Conexao As New OleDb.OleDbConnection(Diversos.ConnectionStringDB)
            Conexao.Open()
            Using Comando As New OleDb.OleDbCommand(SQLDet, Conexao)
                Comando.CommandTimeout = 0
                For i As Integer = 0 To Valores.Count - 1
                    Comando.Parameters.AddWithValue("@p" & i, Valores(i))
                Next
                Using Adaptador As New OleDb.OleDbDataAdapter(Comando)
                    Adaptador.Fill(ds, "Receita")
                End Using
            End Using
        End Using
    End Sub

End Class
