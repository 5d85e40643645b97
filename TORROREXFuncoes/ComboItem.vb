''' <summary>
''' A list of text/value pairs for a ComboBox or a grid combo column. The callers add the pairs
''' with add(text, value) and then bind the list; the bound items show getText and keep getValue.
''' </summary>
Public Class ComboItem

    ''' <summary>
    ''' One entry of the list. getText and getValue are properties, so that DisplayMember and
    ''' ValueMember can name them.
    ''' </summary>
    Public Class ItemTextValue

        Private _Text As String = ""
        Private _Value As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal Text As String, ByVal Value As String)
            _Text = Text
            _Value = Value
        End Sub

        Public ReadOnly Property getText() As String
            Get
                Return _Text
            End Get
        End Property

        Public ReadOnly Property getValue() As String
            Get
                Return _Value
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return _Text
        End Function

    End Class

    Private Itens As New List(Of ItemTextValue)

    Public Sub add(ByVal Text As String, ByVal Value As String)
        Itens.Add(New ItemTextValue(Text, Value))
    End Sub

    ''' <summary>
    ''' Each bound control gets its own copy of the list, so that two combos filled from one
    ''' ComboItem on the same form do not share the selected position.
    ''' </summary>
    Public Sub Bind(ByVal Combo As ComboBox)
        Combo.DataSource = Nothing
        Combo.DisplayMember = "getText"
        Combo.ValueMember = "getValue"
        Combo.DataSource = New List(Of ItemTextValue)(Itens)
    End Sub

    Public Sub BindComboBoxCell(ByVal Coluna As DataGridViewComboBoxColumn)
        Coluna.DataSource = Nothing
        Coluna.DisplayMember = "getText"
        Coluna.ValueMember = "getValue"
        Coluna.DataSource = New List(Of ItemTextValue)(Itens)
    End Sub

End Class
