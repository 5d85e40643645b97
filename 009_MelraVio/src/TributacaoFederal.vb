''' <summary>
''' Federal tax blocks of a product, each mapped to and from JSON by field name. The list of
''' revenue-code entries and the four PIS/COFINS settings hang directly off Produto.
''' </summary>
Public Class Tributacaofederal
    Public tiposDeReceitasNaoTributadas As List(Of Tiposdereceitasnaotributada)

End Class

''' <summary>
''' The four PIS/COFINS classes have identical fields but are separate types, one for each Produto
''' property.
''' </summary>
Public Class Piscofinsentradanaocumulativo
    Public cst As Integer
    Public pisAliquota As Single
    Public cofinsAliquota As Single
End Class

Public Class Piscofinsentradacumulativo
    Public cst As Integer
    Public pisAliquota As Single
    Public cofinsAliquota As Single
End Class

Public Class Piscofinssaidanaocumulativo
    Public cst As Integer
    Public pisAliquota As Single
    Public cofinsAliquota As Single
End Class

Public Class Piscofinssaidacumulativo
    Public cst As Integer
    Public pisAliquota As Single
    Public cofinsAliquota As Single
End Class

Public Class Tiposdereceitasnaotributada
    Public cstPisCofins As Integer
    Public codigoDaReceita As Integer
End Class
