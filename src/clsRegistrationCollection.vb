' A string-to-string dictionary that controls its own XML form. WriteXml turns each entry into a
' "device" element whose "serial" attribute holds the key and whose text holds the value, and
' ReadXml rebuilds the entries from those elements.
Option Explicit On
Option Strict On
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.Schema

<XmlRoot("dictionary")> _
Public Class clsRegistrationCollection
    Inherits Dictionary(Of String, String)
    Implements System.Xml.Serialization.IXmlSerializable

#Region "IXmlSerializable Members"

    ''' <summary>
    ''' No schema is supplied; returning Nothing is the usual value for this member.
    ''' </summary>
    Public Function GetSchema() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
        Return Nothing
    End Function

    ''' <summary>
    ''' Expects the reader on the wrapper element. Dictionary.Add throws if two elements share a
    ''' serial.
    ''' </summary>
    Public Sub ReadXml(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml

        If reader.IsEmptyElement Then
            reader.Read()
            Return
        End If

        reader.Read()
        ' Each pass reads one child; ReadElementContentAsString moves the reader past it.
        While (reader.NodeType <> XmlNodeType.EndElement)

            reader.MoveToAttribute("serial")
            Dim strIndex As String = reader.Value
            reader.MoveToElement()
            Dim strElement As String = reader.ReadElementContentAsString()
            Add(strIndex, strElement)
        End While
        reader.ReadEndElement()

    End Sub

    ''' <summary>
    ''' Writes only the children; the caller writes the enclosing element. Key "A1" with value "x"
    ''' gives device serial="A1" containing x.
    ''' </summary>
    Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
        Dim index As String
        For Each index In Keys
            writer.WriteStartElement("device")
            writer.WriteAttributeString("serial", index)
            writer.WriteString(Me.Item(index))
            writer.WriteEndElement()
        Next

    End Sub

#End Region
End Class
