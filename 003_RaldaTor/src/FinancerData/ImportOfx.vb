' Converts an OFX bank statement file into an XML string. toXMLDocument keeps only lines that
' carry one of a fixed set of tags. It turns the three group tags into empty elements under a
' single root, and every other kept line into a child element of the most recently opened group.
' getTagName and getTagValue split each value line into its tag and its text. Groups are never
' nested, so each STMTTRN element sits beside BANKTRANLIST rather than inside it.
Imports System.IO
Imports System.Text
Imports System.Data.OleDb
Imports System.Xml

Namespace FinancerData
Public NotInheritable Class ImportOfx
    Public Function toXMLDocument(ByVal pathToOfxFile As String) As String
        If Not File.Exists(pathToOfxFile) Then Throw New FileNotFoundException()

        ' Lines are matched by substring, so closing tags such as </STMTTRN> are not kept. Each
        ' kept line is expected to hold one opening tag followed by its value.
        Dim lines = From line In File.ReadAllLines(pathToOfxFile) Where line.Contains("<BANKACCTFROM>") OrElse line.Contains("<BANKID>") OrElse line.Contains("<ACCTID>") _
                     OrElse line.Contains("<BANKTRANLIST>") OrElse line.Contains("<DTSTART>") OrElse line.Contains("<DTEND>") _
                     OrElse line.Contains("<STMTTRN>") OrElse line.Contains("<TRNTYPE>") _
                     OrElse line.Contains("<DTPOSTED>") OrElse line.Contains("<TRNAMT>") OrElse line.Contains("<FITID>") _
                     OrElse line.Contains("<CHECKNUM>") OrElse line.Contains("<MEMO>")

        Dim root As New XElement("root")
        Dim current As XElement = Nothing

        For lineIndex As Integer = 0 To lines.Count - 1
            If lines(lineIndex).ToString.IndexOf("<BANKACCTFROM>") <> -1 Then
                current = New XElement("BANKACCTFROM")
                root.Add(current)
            ElseIf lines(lineIndex).ToString.IndexOf("<BANKTRANLIST>") <> -1 Then
                current = New XElement("BANKTRANLIST")
                root.Add(current)
            ElseIf lines(lineIndex).ToString.IndexOf("<STMTTRN>") <> -1 Then
                current = New XElement("STMTTRN")
                root.Add(current)
            Else
                Dim tagName As String = ImportOfx.getTagName(lines(lineIndex))
                Dim el As New XElement(tagName)
                el.Value = ImportOfx.getTagValue(lines(lineIndex))
                ' Value tags attach to the most recently opened group, or to root before any
                ' group opens.
                If current Is Nothing Then root.Add(el) Else current.Add(el)
            End If
        Next

        Dim xml As String = "<?xml version=""1.0"" encoding=""utf-8""?>"
        xml &= root.ToString

        Return xml
    End Function
    Private Shared Function getTagName(ByVal line As String) As String
        ' For "<TRNAMT>-50.00" the name starts at index 1 and '>' sits at 7, which gives a length
        ' of 6 and the name TRNAMT.
        Dim index As Integer = line.IndexOf("<") + 1
        Dim endIndex As Integer = line.IndexOf(">")
        endIndex -= index
        Return line.Substring(index, endIndex)
    End Function
    Private Shared Function getTagValue(ByVal line As String) As String
        Dim index As Integer = line.IndexOf(">") + 1
        ' Everything after the first '>' becomes the value, trimmed; for "<TRNAMT>-50.00" that is
        ' "-50.00".
        Dim str As String = line.Substring(index).Trim
        ' A date value with a bracketed zone suffix keeps only its first 8 characters, which is the
        ' date part of the timestamp.
        If line.IndexOf("<DT") <> -1 AndAlso str.IndexOf("[") <> -1 Then str = str.Substring(0, 8)
        Return str
    End Function
End Class
End Namespace
