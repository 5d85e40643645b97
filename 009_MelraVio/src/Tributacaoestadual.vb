''' <summary>
''' Per-state ICMS settings of a product, one entry per uf in Produto.tributacaoEstadual, mapped to
''' and from JSON by field name. Each ICMS scenario has its own class with the same origem, cst,
''' aliquota, reducao and csosn fields, and only origem may be Nothing. The scenarios are entry,
''' entry between stores, and exit to final, resale or transfer customers, with the exit cases also
''' given for Simples Nacional. Nullable Single and Boolean fields are left out of the update body
''' when Nothing, whereas ivaSt, aliquotaInterna and baseIcmr are always sent. difalFCP holds a list
''' of per-destination entries.
''' </summary>
Public Class Tributacaoestadual
        Public uf As String
        Public icmsDeEntrada As Icmsdeentrada
        Public icmsDeSaidaClienteFinal As Icmsdesaidaclientefinal
        Public icmsDeSaidaClienteRevenda As Icmsdesaidaclienterevenda
        Public icmsDeSaidaClienteTransferencia As Icmsdesaidaclientetransferencia
        Public icmsDeSaidaClienteFinalSimplesNacional As Icmsdesaidaclientefinalsimplesnacional
        Public icmsDeSaidaClienteRevendaSimplesNacional As Icmsdesaidaclienterevendasimplesnacional
        Public icmsDeSaidaClienteTransferenciaSimplesNacional As Icmsdesaidaclientetransferenciasimplesnacional
        Public ivaSt As Single
        Public fcpSt As Single?
        Public ivaStAjustado As Single?
        Public ivaStAjustado4 As Single?
        Public aliquotaInterna As Single
        Public baseIcmr As Single
        Public pautaFiscal As Single?
        Public cargaMediaFcp As Single?
        Public itemComReducaoNaBaseSt As Boolean?
        Public itemBeneficiado As Boolean?
        Public permiteIcmsDiferenteDaOrigem As Boolean?
        Public icmsDeEntradaEntreLojas As Icmsdeentradaentrelojas
        Public difalFCP As List(Of difalFCP)

End Class

''' <summary>
''' A JSON null for cst, aliquota, reducao or csosn makes deserialization throw, because those
''' fields are not nullable.
''' </summary>
Public Class Icmsdeentrada
    Public origem As Integer?
    Public cst As Integer
    Public aliquota As Single
    Public reducao As Single
    Public csosn As Integer
End Class

Public Class Icmsdeentradaentrelojas
    Public aliquota As Single
    Public csosn As Integer
    Public cst As Integer
    Public origem As Integer?
    Public reducao As Single
End Class

Public Class Icmsdesaidaclientefinal
    Public origem As Integer?
    Public cst As Integer
    Public aliquota As Single
    Public reducao As Single
    Public csosn As Integer
End Class

Public Class Icmsdesaidaclientefinalsimplesnacional
    Public origem As Integer?
    Public cst As Integer
    Public aliquota As Single
    Public reducao As Single
    Public csosn As Integer
End Class

Public Class Icmsdesaidaclienterevenda
    Public origem As Integer?
    Public cst As Integer
    Public aliquota As Single
    Public reducao As Single
    Public csosn As Integer
End Class

Public Class Icmsdesaidaclienterevendasimplesnacional
    Public origem As Integer?
    Public cst As Integer
    Public aliquota As Single
    Public reducao As Single
    Public csosn As Integer
End Class

Public Class Icmsdesaidaclientetransferencia
    Public origem As Integer?
    Public cst As Integer
    Public aliquota As Single
    Public reducao As Single
    Public csosn As Integer
End Class

Public Class Icmsdesaidaclientetransferenciasimplesnacional
    Public origem As Integer?
    Public cst As Integer
    Public aliquota As Single
    Public reducao As Single
    Public csosn As Integer
End Class

''' <summary>
''' Unlike the ICMS classes, origem here is a plain Integer, so a JSON null is not accepted for it
''' either.
''' </summary>
Public Class difalFCP
    Public aliquota As Single
    Public aliquotaFundoPobreza As Single
    Public aliquotaInternaDestino As Single
    Public cfop As Integer
    Public csosn As Integer
    Public cst As Integer
    Public leiFundoPobreza As String
    Public origem As Integer
    Public reducao As Single
    Public ufDestino As String
End Class
