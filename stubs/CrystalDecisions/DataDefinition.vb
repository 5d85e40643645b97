' Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine.DataDefinition,
' FormulaFieldDefinitions and FormulaFieldDefinition (not the real engine). Without the report file
' a formula is made the first time its name is asked for, and keeps the text it is given.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class DataDefinition

        Private ReadOnly _formulaFields As New FormulaFieldDefinitions()

        Friend Sub New()
        End Sub

        Public ReadOnly Property FormulaFields As FormulaFieldDefinitions
            Get
                Return _formulaFields
            End Get
        End Property

        Public Property RecordSelectionFormula As String = ""

    End Class

    Public Class FormulaFieldDefinitions
        Implements IEnumerable

        Private ReadOnly _formulas As New List(Of FormulaFieldDefinition)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(ByVal fieldName As String) As FormulaFieldDefinition
            Get
                For Each formula As FormulaFieldDefinition In _formulas
                    If String.Equals(formula.FormulaName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return formula
                Next
                Dim nova As New FormulaFieldDefinition(fieldName)
                _formulas.Add(nova)
                Return nova
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As FormulaFieldDefinition
            Get
                Return _formulas(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _formulas.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _formulas.GetEnumerator()
        End Function

    End Class

    Public Class FormulaFieldDefinition

        Private ReadOnly _nome As String

        Friend Sub New(ByVal nome As String)
            _nome = nome
        End Sub

        Public ReadOnly Property FormulaName As String
            Get
                Return _nome
            End Get
        End Property

        Public Property Text As String = ""

    End Class

End Namespace
