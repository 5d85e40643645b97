Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits Form

#Region "Divergências de ICMS"




#End Region


End Class
