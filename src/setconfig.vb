Imports System.Xml

''' <summary>
''' Changes the value of appSettings entries matching KeyName in the application's configuration
''' file, then writes the file back.
''' </summary>
Public Class setconfig

   Public Shared Sub UpdateAppSettings(ByVal KeyName As String, ByVal KeyValue As String)
      Dim XmlDoc As New XmlDocument()
      XmlDoc.XmlResolver = Nothing
      'Load the App.Config file
      Dim ConfigFile As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile()

      XmlDoc.Load(ConfigFile)
      For Each xElement As XmlNode In XmlDoc.DocumentElement
         If xElement.Name = "appSettings" Then
            Dim xNode As XmlNode

            For Each xNode In xElement.ChildNodes
               ' Attributes are read by position: the first must hold the key and the second the
               ' value, so their order in the file matters.
               If xNode.NodeType = XmlNodeType.Element AndAlso xNode.Attributes(0).Value = KeyName Then
                  xNode.Attributes(1).Value = KeyValue
               End If

            Next

         End If
      Next
      XmlDoc.Save(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile())
   End Sub
End Class
