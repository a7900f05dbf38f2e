' Stand-in for Google's GData .NET client, which no registry here serves: only what the program
' calls. A feed's entries are fetched for real with System.Net.WebRequest, so Mono's proxy setting
' applies, and read from the Atom feed that answers; a failed request throws.
Namespace Google.GData.Client

    Public Class FeedQuery
        Public Property Uri As Uri
    End Class

    Public Class Feed(Of T As {Google.YouTube.Video, New})
        Private ReadOnly query As FeedQuery

        Public Sub New(service As Google.GData.YouTube.YouTubeService, query As FeedQuery)
            Me.query = query
        End Sub

        Public ReadOnly Iterator Property Entries As IEnumerable(Of T)
            Get
                Dim atom As XNamespace = "http://www.w3.org/2005/Atom"
                Dim doc As XDocument
                Using response As WebResponse = WebRequest.Create(query.Uri).GetResponse()
                    doc = XDocument.Load(response.GetResponseStream())
                End Using
                For Each entry As XElement In doc.Root.Elements(atom + "entry")
                    Yield New T With {.Title = entry.Element(atom + "title").Value, .Id = entry.Element(atom + "id").Value}
                Next
            End Get
        End Property
    End Class

End Namespace

Namespace Google.GData.YouTube

    Public Class YouTubeService
        Public Sub New(applicationName As String, developerKey As String)
        End Sub
    End Class

End Namespace

Namespace Google.YouTube

    Public Class YouTubeRequestSettings
        Public Sub New(applicationName As String, client As String, developerKey As String)
        End Sub
    End Class

    Public Class YouTubeRequest
        Public Sub New(settings As YouTubeRequestSettings)
        End Sub
    End Class

    Public Class Video
        Public Property Title As String
        Public Property Id As String
    End Class

End Namespace
