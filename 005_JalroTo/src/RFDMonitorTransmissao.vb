Option Strict Off
Option Explicit On

Imports RFDFuncoes.RFDMonitorFuncoes
Imports Ionic.Utils.Zip
Imports JalroTo.localhost
Imports System.Data.SqlClient

Partial Public Class RFDMonitorTransmissao

    Private Funcoes As New RFDFuncoes.RFDMonitorFuncoes
    ''' <summary>
    ''' Starts as an empty string, not Nothing, until assigned.
    ''' </summary>
    Private IniFile As String = ""

End Class
