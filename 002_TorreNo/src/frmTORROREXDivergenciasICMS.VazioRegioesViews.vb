Imports TORROREXFuncoes
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region "VARIÁVEIS DE FORMULÁRIO"

#End Region

#Region "MONTAGEM DAS VIEWS"


#End Region

#Region "BOTÕES"






#End Region

#Region "RELATÓRIOS"


#End Region

End Class
