' Adds two private fields to a partial class: a helper object created with each instance and an
' initially empty string.
Option Strict Off
Option Explicit On

Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports Ionic.Utils.Zip
Imports JalroTo.localhost
Imports System.Data.SqlClient

Partial Public Class RFDMonitorTransmissao

    ''' <summary>
    ''' Created once per instance, so every use through this field shares that one object.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Starts as an empty string rather than Nothing.
    ''' </summary>
    Private IniFile As String = ""

End Class
