' Normalizes a fiscal printer totalizer code, compared in upper case, into a totalizer name, a
' four-character tax situation and a four-digit ICMS rate, all returned through ByRef parameters.
' Tests run in a fixed order, so a code that fits several rules takes the first one.
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.IO.Compression

Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    Private Sub TrataTotalizadoresECFSintregra(ByVal Coluna17 As String, ByRef vTotalizador As String, ByRef SitTrib As String _
         , ByRef AliqICMS As String)

        vTotalizador = Coluna17.ToUpper
        ' The rate stays "0000" unless a rate-bearing code sets it below.
        AliqICMS = "0000"

        If vTotalizador = "CAN-T" Or vTotalizador = "CAN-S" Then
            vTotalizador = "CANC"
            ' Padding with spaces and cutting to four gives a fixed-width situation, e.g. "CANC"
            ' stays "CANC" and "N" becomes "N   ".
            SitTrib = (vTotalizador + Space(4)).Substring(0, 4)

        ElseIf vTotalizador = "DT" Or vTotalizador = "DS" Then
            vTotalizador = "DESC"
            SitTrib = (vTotalizador + Space(4)).Substring(0, 4)

        ElseIf vTotalizador = "AT" Or vTotalizador = "AS" Then
            vTotalizador = "N"
            SitTrib = (vTotalizador + Space(4)).Substring(0, 4)

        ElseIf Mid(vTotalizador, 1, 1) = "I" Then
            vTotalizador = "I"
            SitTrib = (vTotalizador + Space(4)).Substring(0, 4)

        ElseIf Mid(vTotalizador, 1, 1) = "N" Or vTotalizador = "OPNF" _
                        Or vTotalizador = "DO" Or vTotalizador = "AO" Or vTotalizador = "CAN-O" _
                        Or vTotalizador = "IOF" Then
            vTotalizador = "N"
            SitTrib = (vTotalizador + Space(4)).Substring(0, 4)

        ElseIf Mid(vTotalizador, 1, 1) = "F" Then
            vTotalizador = "F"
            SitTrib = (vTotalizador + Space(4)).Substring(0, 4)

        ElseIf vTotalizador.IndexOf("T") >= 0 Then
            Dim vSubs As String() = vTotalizador.Split("T"c)
            AliqICMS = Funcoes.MyRight("0000" + vSubs(UBound(vSubs)).Trim, 4)
            If AliqICMS = "0000" Then
                ' A zero rate counts as exempt, but vTotalizador keeps the upper-cased input code.
                SitTrib = ("I" + Space(4)).Substring(0, 4)
            Else
                vTotalizador = AliqICMS
                SitTrib = AliqICMS
            End If

        Else
            ' When no rule matches, SitTrib keeps whatever value the caller passed in.
            If vTotalizador.IndexOf("S") >= 0 Then
                vTotalizador = "ISS"
                SitTrib = (vTotalizador + Space(4)).Substring(0, 4)
            End If

        End If

    End Sub

End Class
