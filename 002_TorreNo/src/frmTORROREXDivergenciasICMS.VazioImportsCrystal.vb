Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form





End Class
