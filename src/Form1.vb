' A Windows Forms player that searches YouTube through the GData API and plays either a chosen
' result or a local Flash file in an embedded Shockwave Flash control. The search handler fills
' the results list and arrVideoIDs in the same loop, so list item i and array element i describe
' the same video. The selection handler relies on that alignment to build the player URL. Play
' state lives only in the Executar menu item's Text, which the play, pause and stop handlers
' toggle between "Executar" and "Pausar".
Imports AxShockwaveFlashObjects
Imports Google.GData.Client
Imports Google.GData.YouTube
Imports Google.YouTube

Public Class Form1

    Private settings As YouTubeRequestSettings
    Private request As YouTubeRequest
    Private arrVideoIDs() As String
    Private Const strAppName As String = "Videos_Youtube"
    Private Const strKey As String = "YOUR_YOUTUBE_DEVELOPER_KEY"

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' If creating the request settings fails, the error is shown and the form still opens.
            settings = New YouTubeRequestSettings(strAppName, "Vídeos Youtube", strKey)
            request = New YouTubeRequest(settings)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ProcurarNoYouTubeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProcurarNoYouTubeToolStripMenuItem.Click

        ' Clearing the list raises SelectedIndexChanged with index -1, which the selection handler
        ' ignores.
        lbResultados.Items.Clear()
        Dim frmProcurar As New frmProcurar
        If frmProcurar.ShowDialog() = DialogResult.OK Then
            Dim strtext As String = frmProcurar.txtProcurar.Text
            Dim yts As New Google.GData.YouTube.YouTubeService(strAppName, strKey)
            ' EscapeDataString percent-encodes the search text so characters such as spaces or &
            ' stay inside the q parameter; "a b" becomes "a%20b".
            Dim uri As New Uri("http://gdata.youtube.com/feeds/api/videos?q=" + Uri.EscapeDataString(strtext))
            Dim query As New Google.GData.Client.FeedQuery()

            Try
                query.Uri = uri
                Dim vidFeed As New Google.GData.Client.Feed(Of Video)(yts, query)
                Dim i As Integer = 0
                For Each v As Video In vidFeed.Entries
                    lbResultados.Items.Add(v.Title.ToString)
                    ' ReDim Preserve grows the array by one element per entry and keeps the IDs
                    ' already stored.
                    ReDim Preserve arrVideoIDs(i)
                    arrVideoIDs(i) = v.Id.ToString
                    ' Keeps only the text after the last colon of the entry Id, so "x:y:Z9"
                    ' becomes "Z9".
                    arrVideoIDs(i) = arrVideoIDs(i).Substring(arrVideoIDs(i).LastIndexOf(":") + 1)
                    i = i + 1
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub

    Private Sub ProcurarLocalmentePCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProcurarLocalmentePCToolStripMenuItem.Click

        ofd1.Filter = "FLA Files|*.fla|ShockWave Files|*.swf|All Files|*.*"
        Try
            If ofd1.ShowDialog = DialogResult.OK Then
                Dim strfile As String = ofd1.FileName
                flashmedia.LoadMovie(0, strfile)
                flashmedia.Play()
                ' Setting the label to "Pausar" makes the next click on that menu item stop
                ' playback rather than start it.
                ExecutarToolStripMenuItem.Text = "Pausar"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub lbResultados_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbResultados.SelectedIndexChanged

        If lbResultados.SelectedIndex < 0 Then Exit Sub
        Try
            Dim strVideoPath As String = "http://www.youtube.com/watch?v=" + arrVideoIDs(lbResultados.SelectedIndex)
            ' Rewrites the watch-page URL into the /v/ form, which the Flash control loads as its
            ' movie.
            strVideoPath = strVideoPath.Replace("/watch?v=", "/v/")
            flashmedia.Movie = strVideoPath
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ExecutarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExecutarToolStripMenuItem.Click
        Try
            ' "Executar" means playback is stopped, so a click starts it; any other text means it
            ' is playing, so a click stops it.
            If ExecutarToolStripMenuItem.Text = "Executar" Then
                flashmedia.Play()
                ExecutarToolStripMenuItem.Text = "Pausar"
                Exit Sub
            Else
                flashmedia.Stop()
                ExecutarToolStripMenuItem.Text = "Executar"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PararToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PararToolStripMenuItem.Click
        Try
            flashmedia.Stop()
            ' Resets the toggle so the next play click starts playback.
            ExecutarToolStripMenuItem.Text = "Executar"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub SairToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SairToolStripMenuItem.Click
        If MessageBox.Show("Deseja encerrar a aplicação ?", "Encerrar", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub
End Class
