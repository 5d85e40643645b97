''' <summary>
''' The auxiliary billing map of the SAT and NFC-e (frm08's reports): fills the MapaResumo (one
''' row per day and series) and MapaResumoSub (one row per series) tables of the report DataSet
''' from the rows of the TORROREXSatMapa / PrRFDNFCMapa results, and shows the report with its
''' subreport.
''' </summary>
Public NotInheritable Class MapaResumoRelatorio

    ''' <summary>
    ''' Copies the map rows of Origem into Destino (MapaResumo or MapaResumoSub). Cancellations and
    ''' discounts share one column: the NFC-e result brings them summed (tCANtDesc), the SAT rows
    ''' bring them apart.
    ''' </summary>
    Public Shared Sub Preencher(ByVal Destino As DataTable, ByVal Origem As DataTable, ByVal Identificacao As String, ByVal Nome As String)
        For Each O As DataRow In Origem.Rows
            Dim L As DataRow = Destino.NewRow
            L("NroFabricacao") = O("NSerieSat").ToString.Trim
            L("COOCuponsPrimeiro") = O("PrimeiroCFe").ToString
            L("COOCuponsUltimo") = O("UltimoCFe").ToString
            L("tDia") = MyVal(O("Movimento").ToString.Trim)
            If Origem.Columns.Contains("tCANtDesc") Then
                L("tCANtDesc") = MyVal(O("tCANtDesc").ToString)
            Else
                L("tCANtDesc") = MyVal(O("Descontos").ToString) + MyVal(O("Cancelados").ToString)
            End If
            L("tContabil") = MyVal(O("ValorContabil").ToString)
            L("tSUBST") = MyVal(O("SubsTrib").ToString)
            L("tISENTO") = MyVal(O("Isento").ToString)
            L("tNTrib") = MyVal(O("NaoTrib").ToString)
            L("tISS") = MyVal(O("ISS").ToString)
            L("tDebitado") = MyVal(O("TotalICMS").ToString)
            L("t07") = MyVal(O("Base1").ToString)
            L("tOutro") = MyVal(O("Base2").ToString)
            L("t08") = MyVal(O("Base3").ToString)
            L("t12") = MyVal(O("Base4").ToString)
            L("t18") = MyVal(O("Base5").ToString)
            L("t25") = MyVal(O("Base6").ToString)
            L("t11") = MyVal(O("Base7").ToString)
            L("tDinheiro") = MyVal(O("Dinheiro").ToString)
            L("tOutroMeio") = MyVal(O("Outros").ToString)
            L("PDV") = 1
            If Destino.Columns.Contains("DataMovimento") AndAlso Origem.Columns.Contains("DataEmissao") Then L("DataMovimento") = CDate(O("DataEmissao"))
            If Destino.Columns.Contains("Identificacao") Then L("Identificacao") = Identificacao
            If Destino.Columns.Contains("Nome") Then L("Nome") = Nome
            Destino.Rows.Add(L)
        Next
    End Sub

    ''' <summary>
    ''' Shows Relatorio (with its subreport NomeSub) over the two tables, with the inbox in the
    ''' heading of both; Aliq2, when given, is the second ICMS rate column of the NFC-e map, and
    ''' Quebras the sequence gaps found in the period.
    ''' </summary>
    Public Shared Sub Mostrar(ByVal Relatorio As CrystalDecisions.CrystalReports.Engine.ReportClass, ByVal NomeSub As String,
                              ByVal Principal As DataTable, ByVal Series As DataTable, ByVal Titulo As String, ByVal Identificacao As String,
                              ByVal Nome As String, ByVal IE As String, ByVal Endereco As String, ByVal Competencia As String, ByVal Aliq2 As String, ByVal Quebras As String)
        Dim Dados As New DataSet
        Dados.Tables.Add(Series)
        Dados.Tables.Add(Principal)
        Relatorio.SetDataSource(Principal)
        Relatorio.Subreports(NomeSub).SetDataSource(Series)
        Dim Sub1 As CrystalDecisions.CrystalReports.Engine.ReportDocument = Relatorio.Subreports(NomeSub)
        For Each Documento As CrystalDecisions.CrystalReports.Engine.ReportDocument In New CrystalDecisions.CrystalReports.Engine.ReportDocument() {Relatorio, Sub1}
            Documento.DataDefinition.FormulaFields("IE").Text = "'" & If(IE, "") & "'"
            Documento.DataDefinition.FormulaFields("Endereco").Text = "'" & If(Endereco, "").Replace("'", "") & "'"
            Documento.DataDefinition.FormulaFields("Nome").Text = "'" & If(Nome, "").Replace("'", "") & "'"
            Documento.DataDefinition.FormulaFields("Identificacao").Text = "'" & Identificacao & "'"
            If Aliq2 <> "" Then Documento.DataDefinition.FormulaFields("aliq2").Text = "'" & Aliq2 & "'"
        Next
        Relatorio.DataDefinition.FormulaFields("Title").Text = "'" & Titulo & "'"
        Sub1.DataDefinition.FormulaFields("Title").Text = "'" & Titulo & " por Série'"
        If Quebras <> "" Then Relatorio.DataDefinition.FormulaFields("Quebra").Text = "'" & Quebras.Replace("'", "") & "'"
        Sub1.DataDefinition.FormulaFields("Competencia").Text = "'" & Competencia & "'"
        Dim Visualizador As New TorreNo.rptViewer
        Visualizador.rptDocument = Relatorio
        Visualizador.ShowDialog()
    End Sub

End Class
