' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine.Database, Tables and Table
' (not the real engine). Table i is the report's i-th data table, as SetDataSource left it.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class Database

        Private ReadOnly _tables As Tables

        Friend Sub New(ByVal relatorio As ReportDocument)
            _tables = New Tables(relatorio)
        End Sub

        Public ReadOnly Property Tables As Tables
            Get
                Return _tables
            End Get
        End Property

    End Class

    Public Class Tables

        Private ReadOnly _relatorio As ReportDocument
        Private ReadOnly _tabelas As New Dictionary(Of Integer, Table)

        Friend Sub New(ByVal relatorio As ReportDocument)
            _relatorio = relatorio
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Table
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                If Not _tabelas.ContainsKey(index) Then _tabelas(index) = New Table(_relatorio, index)
                Return _tabelas(index)
            End Get
        End Property

    End Class

    Public Class Table

        Private ReadOnly _relatorio As ReportDocument
        Private ReadOnly _indice As Integer

        Friend Sub New(ByVal relatorio As ReportDocument, ByVal indice As Integer)
            _relatorio = relatorio
            _indice = indice
        End Sub

        Public ReadOnly Property Name As String
            Get
                If _indice < _relatorio.Tabelas.Count AndAlso _relatorio.Tabelas(_indice) IsNot Nothing Then
                    Return _relatorio.Tabelas(_indice).TableName
                End If
                Return "Table" & (_indice + 1).ToString()
            End Get
        End Property

        Public ReadOnly Property LogOnInfo As New Global.CrystalDecisions.Shared.TableLogOnInfo

        ' The data comes from SetDataSource, not from a database, so there is no logon to apply.
        Public Sub ApplyLogOnInfo(ByVal logOnInfo As Global.CrystalDecisions.Shared.TableLogOnInfo)
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            While _relatorio.Tabelas.Count <= _indice
                _relatorio.Tabelas.Add(Nothing)
            End While
            _relatorio.Tabelas(_indice) = dataTable
        End Sub

    End Class

End Namespace
