' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine.ReportDocument (not the real engine):
' keeps the file it loads, its data, formulas, parameters and sub-reports, and exports a plain rendering.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private _arquivo As String
        Private ReadOnly _tabelas As New List(Of DataTable)
        Private ReadOnly _parametros As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private _dataDefinition As DataDefinition
        Private _database As Database
        Private _reportDefinition As ReportDefinition
        Private _subreports As Subreports
        Private _summaryInfo As SummaryInfo
        Private _nomeSubrelatorio As String

        Public Sub New()
            MyBase.New()
        End Sub

        ' Sub-report of another document, named as the caller names it.
        Friend Sub New(ByVal nome As String)
            Me.New()
            _nomeSubrelatorio = nome
        End Sub

        ''' <summary>Remembers the report file; its layout is not read.</summary>
        Public Sub Load(ByVal filename As String)
            _arquivo = filename
        End Sub

        ''' <summary>Releases the report: its file, data and parameters are forgotten.</summary>
        Public Sub Close()
            _arquivo = Nothing
            _tabelas.Clear()
            _parametros.Clear()
        End Sub

        ''' <summary>A DataSet gives all its tables, in order.</summary>
        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _tabelas.Clear()
            For Each tabela As DataTable In dataSet.Tables
                _tabelas.Add(tabela)
            Next
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            _tabelas.Clear()
            _tabelas.Add(dataTable)
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            _parametros(name) = val
        End Sub

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                If _dataDefinition Is Nothing Then _dataDefinition = New DataDefinition()
                Return _dataDefinition
            End Get
        End Property

        Public ReadOnly Property Database As Database
            Get
                If _database Is Nothing Then _database = New Database(Me)
                Return _database
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                If _reportDefinition Is Nothing Then _reportDefinition = New ReportDefinition()
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                If _subreports Is Nothing Then _subreports = New Subreports()
                Return _subreports
            End Get
        End Property

        Public ReadOnly Property SummaryInfo As SummaryInfo
            Get
                If _summaryInfo Is Nothing Then _summaryInfo = New SummaryInfo()
                Return _summaryInfo
            End Get
        End Property

        ''' <summary>Writes the report's data to the file at filename, in the given format.</summary>
        Public Sub ExportToDisk(ByVal formatType As Global.CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
            Select Case formatType
                Case Global.CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                    IO.File.WriteAllBytes(fileName, Renderizacao.Pdf(Linhas()))
                Case Else
                    Throw New NotSupportedException("Formato de exportação não suportado: " & formatType.ToString())
            End Select
        End Sub

        ' Tables in order; Database.Tables(i) reads and writes the same list.
        Friend ReadOnly Property Tabelas As List(Of DataTable)
            Get
                Return _tabelas
            End Get
        End Property

        Friend ReadOnly Property Nome As String
            Get
                If _nomeSubrelatorio IsNot Nothing Then Return _nomeSubrelatorio
                If Not String.IsNullOrEmpty(_arquivo) Then Return IO.Path.GetFileName(_arquivo)
                Return Me.GetType().Name
            End Get
        End Property

        ' Plain rendering: name, formulas, parameters, then each table (header and rows, ";"-separated),
        ' then each sub-report the same way.
        Friend Function Linhas() As List(Of String)
            Dim saida As New List(Of String)
            saida.Add(Nome)
            If _dataDefinition IsNot Nothing Then
                For Each formula As FormulaFieldDefinition In _dataDefinition.FormulaFields
                    saida.Add(formula.FormulaName & ": " & Renderizacao.ValorFormula(formula.Text))
                Next
            End If
            For Each parametro As KeyValuePair(Of String, Object) In _parametros
                saida.Add(parametro.Key & ": " & Convert.ToString(parametro.Value))
            Next
            If _summaryInfo IsNot Nothing AndAlso Not String.IsNullOrEmpty(_summaryInfo.ReportComments) Then
                saida.Add(_summaryInfo.ReportComments)
            End If
            For Each tabela As DataTable In _tabelas
                If tabela Is Nothing Then Continue For
                saida.Add("")
                saida.AddRange(Renderizacao.LinhasTabela(tabela))
            Next
            If _subreports IsNot Nothing Then
                For Each subrelatorio As ReportDocument In _subreports.Todos
                    saida.Add("")
                    saida.AddRange(subrelatorio.Linhas())
                Next
            End If
            Return saida
        End Function

    End Class

End Namespace
