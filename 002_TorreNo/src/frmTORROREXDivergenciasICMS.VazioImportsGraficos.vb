Imports TORROREXFuncoes
Imports RaldaTor.Funcoes
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.File
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form




End Class
