' Stand-in for the YouTube GData feed server, which is gone. GET /feeds/api/videos?q=WORDS answers
' an Atom feed of the videos in catalogo.txt ("ID<TAB>title" lines) whose titles hold every word of
' q, ignoring case, in catalogue order; any other path gets 404. Usage: YouTubeServer PORT
Public Module Program

    Public Sub Main(args As String())
        Dim catalogue As String() = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "catalogo.txt"))
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Using response As HttpListenerResponse = context.Response
                If context.Request.Url.AbsolutePath <> "/feeds/api/videos" Then
                    response.StatusCode = 404
                    Continue Do
                End If
                Dim words As String() = If(context.Request.QueryString("q"), "").Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                Dim atom As XNamespace = "http://www.w3.org/2005/Atom"
                Dim feed As New XElement(atom + "feed")
                For Each line As String In catalogue
                    Dim fields As String() = line.Split(ControlChars.Tab)
                    If words.All(Function(w) fields(1).IndexOf(w, StringComparison.CurrentCultureIgnoreCase) >= 0) Then
                        feed.Add(New XElement(atom + "entry",
                                              New XElement(atom + "id", "tag:youtube.com,2008:video:" & fields(0)),
                                              New XElement(atom + "title", fields(1))))
                    End If
                Next
                response.ContentType = "application/atom+xml; charset=utf-8"
                feed.Save(response.OutputStream)
            End Using
        Loop
    End Sub

End Module
