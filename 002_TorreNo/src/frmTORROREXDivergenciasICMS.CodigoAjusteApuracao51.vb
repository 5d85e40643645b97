Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Math
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    '--Cria um objeto para conexão com o banco de dados

    '--------------------------------------------
    '---------------------------------------------



    Public COD_AJ_APUR_51 As String = ""




End Class
