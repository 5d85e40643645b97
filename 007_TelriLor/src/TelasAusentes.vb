' Screens that frmTelriLor, frmSolicitacao3 and the referential screens open but whose files the
' first commit does not hold. Each is only the window its callers create and show, with the
' values they set on it before ShowDialog (and read back after it); their own content is not in
' the first commit.

''' <summary>Updates the TAGs with the tax indicators of the federal matrix (menu "TAG").</summary>
Public Class frmMatrizTag
    Inherits System.Windows.Forms.Form
    ''' <summary>Which screen opened it ("MENU").</summary>
    Public OrigemTela As String = ""
End Class

''' <summary>Change management (Gestão de Mudança).</summary>
Public Class frmMudancaAbertura
    Inherits System.Windows.Forms.Form
End Class

''' <summary>
''' Registers an ITWorks EAN (series 995 FLV, 996 ITWorks products, 997 manufacturer EAN from the
''' requests). The request screen reads NCM, ProdutoReferencialSPED and ItWorksEAN back after it
''' closes; an empty ItWorksEAN means nothing was registered.
''' </summary>
Public Class frmGeraEANITWorks
    Inherits System.Windows.Forms.Form
    Public SerieOrigem As String = ""
    Public OrigemTela As String = ""
    Public EAN As String = ""
    Public NCM As String = ""
    Public ProdutoReferencialSPED As String = ""
    Public Descricao As String = ""
    Public Unidade As String = ""
    Public CaixaEntrada As String = ""
    Public ItWorksEAN As String = ""
End Class

''' <summary>Maintenance of the referential matrix.</summary>
Public Class frmMatrizReferenciais
    Inherits System.Windows.Forms.Form
End Class

''' <summary>Referentials registered for the protocols.</summary>
Public Class TORROREXMatrizProtocolosProdutos
    Inherits System.Windows.Forms.Form
End Class

''' <summary>Referentials in the client's register with no tax for the client's UF.</summary>
Public Class frmReferenClientesSemUF
    Inherits System.Windows.Forms.Form
End Class

''' <summary>Referentials missing between UFs.</summary>
Public Class frmReferenInexistentesEntreUF
    Inherits System.Windows.Forms.Form
End Class

''' <summary>UFs of the protocols.</summary>
Public Class TORROREXMatrizProtocolosUF
    Inherits System.Windows.Forms.Form
End Class

''' <summary>Association of referential products to UFs.</summary>
Public Class TORROREXMatrizProtocolosProdutosUF
    Inherits System.Windows.Forms.Form
End Class

''' <summary>Explores the referentials; FiltroNCM holds the first 8 characters of a referential.</summary>
Public Class frmMatrizExplorarReferenciais
    Inherits System.Windows.Forms.Form
    Public FiltroNCM As String = ""
End Class

''' <summary>Parameters of the scenarios.</summary>
Public Class EFDParametrosCenario
    Inherits System.Windows.Forms.Form
End Class

''' <summary>PIS / COFINS scenarios.</summary>
Public Class EFDMatrizCenariosPISCOFINS
    Inherits System.Windows.Forms.Form
End Class

''' <summary>IPI scenarios.</summary>
Public Class EFDMatrizCenariosIPI
    Inherits System.Windows.Forms.Form
End Class

''' <summary>Productivity of the CAT team.</summary>
Public Class frmRFDprodutividadeEquipeCAT
    Inherits System.Windows.Forms.Form
End Class

''' <summary>Requests of ImpostoGrama and ImpostoCerto.</summary>
Public Class frmSolicitacaoImposto
    Inherits System.Windows.Forms.Form
End Class
