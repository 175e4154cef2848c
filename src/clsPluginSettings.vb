Imports System.Xml.Serialization

''' <summary>
''' The plug-in's settings, which the host stores as XML text and shows in a property grid.
''' </summary>
Public Class clsPluginSettings
    Public Property Enabled As Boolean
    Public Property SortOrder As Byte

    Public Shared Function DeserializeFromXML(sXML As String) As clsPluginSettings
        Using oReader As New IO.StringReader(sXML)
            Return CType(New XmlSerializer(GetType(clsPluginSettings)).Deserialize(oReader), clsPluginSettings)
        End Using
    End Function

    Public Function SerializeToXML() As String
        Using oWriter As New IO.StringWriter
            Call New XmlSerializer(GetType(clsPluginSettings)).Serialize(oWriter, Me)
            Return oWriter.ToString
        End Using
    End Function
End Class
