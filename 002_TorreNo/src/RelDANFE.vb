Imports System.Data.SqlClient
Imports System.Math
Imports TORROREXFuncoes


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Class RelDANFE


    Partial Class RelDANFEDataTable

    End Class
End Class
