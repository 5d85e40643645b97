Imports TORROREXFuncoes
Imports TorreNo.Relatorio
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form





End Class
