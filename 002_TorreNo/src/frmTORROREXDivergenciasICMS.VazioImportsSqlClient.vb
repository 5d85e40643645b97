Imports RaldaTor
Imports System.Data.SqlClient

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits Form


End Class
