Imports System.Data.Odbc
Imports System.Data.OleDb

Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form





End Class
