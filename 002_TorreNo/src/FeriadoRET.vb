' Maps an XML document rooted at "events" for XmlSerializer: one location element with city, state
' and country, plus repeated event elements whose fields are all kept as plain strings.
Imports System.Xml
Imports System.Xml.Serialization

<XmlRoot("events")> _
Public Class FeriadoRET
    <XmlElement("location")> Public location As FeriadoRETLocation
    ''' <summary>
    ''' Repeated event elements sit directly under the root, with no wrapper element, and fill this
    ''' array.
    ''' </summary>
    <XmlElement("event")> Public eventos() As FeriadoRETEvento
End Class

Public Class FeriadoRETLocation
    <XmlElement("city")> Public city As String
    <XmlElement("state")> Public state As String
    <XmlElement("country")> Public country As String
End Class

Public Class FeriadoRETEvento
    ''' <summary>
    ''' The date stays as raw text and is never parsed into a date type.
    ''' </summary>
    <XmlElement("date")> Public data As String
    <XmlElement("name")> Public name As String
    <XmlElement("link")> Public link As String
    <XmlElement("type")> Public type As String
    <XmlElement("description")> Public description As String
    <XmlElement("type_code")> Public type_code As String
End Class
