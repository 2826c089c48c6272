Imports System.Xml.Serialization
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Data classes mapped to XML by XmlSerializer: grid column settings stored as strings, and a
''' CompanyFile root holding one branch with one customer.
''' </summary>
Public Class ProCol

    <XmlElement()>
    Public Property index As String
    <XmlElement()>
    Public Property headerText As String
    <XmlElement()>
    Public Property width As String
    <XmlElement()>
    Public Property visible As String

End Class

<XmlRoot()>
Public Class CompanyFile

    <XmlElement()>
    Public Property Companybranch As Companybranch

End Class

Public Class Companybranch

    ''' <summary>
    ''' Serialized as an attribute on the Companybranch element.
    ''' </summary>
    <XmlAttribute()>
    Public Property name As String
    <XmlElement()>
    Public Property Customer As Customer

End Class

Public Class Customer

    <XmlElement()>
    Public Property name As String
    ''' <summary>
    ''' Non-numeric age text fails deserialization.
    ''' </summary>
    <XmlElement()>
    Public Property age As Integer

End Class
