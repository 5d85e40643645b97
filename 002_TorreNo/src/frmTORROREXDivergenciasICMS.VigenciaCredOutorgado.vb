' Adds a menu item field and two public Date fields to the partial form class.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents btnAnaliseXMLemitidoComICMSSTVazio As System.Windows.Forms.ToolStripMenuItem

#Region "Variáveis Globais"







    ''' <summary>
    ''' Until assigned, both dates hold Date's default, midnight on 1/1/0001.
    ''' </summary>
    Public VigenciaInicialCreditoOutorgado As Date
    Public VigenciaFinalCreditoOutorgado As Date




#End Region
End Class
