' Stand-in for the appSettings of System.Configuration.ConfigurationManager, because Mono's
' RefreshSection does nothing: after the Control Panel has saved new settings, the program would go
' on reading those of its start. Only what the program calls is here: AppSettings, read from the
' program's config file, and RefreshSection, after which they are read from the file again.
Imports System.Collections.Specialized
Imports System.Xml

Namespace Global.System.Configuration

    Friend NotInheritable Class ConfigurationManager
        Private Shared settings As NameValueCollection

        Public Shared ReadOnly Property AppSettings As NameValueCollection
            Get
                If settings Is Nothing Then
                    Dim config As New XmlDocument
                    config.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
                    settings = New NameValueCollection
                    For Each add As XmlElement In config.SelectNodes("/configuration/appSettings/add")
                        settings(add.GetAttribute("key")) = add.GetAttribute("value")
                    Next
                End If
                Return settings
            End Get
        End Property

        Public Shared Sub RefreshSection(ByVal sectionName As String)
            settings = Nothing
        End Sub
    End Class

End Namespace
