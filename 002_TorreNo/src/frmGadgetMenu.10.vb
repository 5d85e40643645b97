Imports TORROREXFuncoes.VariaveisPublicas
Imports TORROREXFuncoes.Functions

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region "MENSAGENS / ANOTAÇÕES REGISTRO 1900 "
#End Region




#Region " AJUSTES DE PERDAS - PIS / PASEP / COFINS "
#End Region

End Class
