''' <summary>
''' Enumerations that choose the target environment and which product service address to use.
''' </summary>
Public Class BlueSoftUtilidades
    Public Enum TipoAmbiente
        Homologacao = 0
        Producao = 1
    End Enum

    Public Enum TipoServico
        ConsultaProduto = 0
        AtualizaProduto = 1
    End Enum


End Class
