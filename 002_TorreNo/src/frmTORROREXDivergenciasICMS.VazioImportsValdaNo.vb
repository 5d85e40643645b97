Imports System.Data
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports TorreNo.Relatorio
Imports System.Xml
Imports RaldaTor
Imports System.Data.SqlClient
Imports ValdaNo

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form



End Class
