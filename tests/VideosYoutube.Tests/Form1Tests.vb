<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 through its menus as a user does; modal dialogs and message boxes are answered
' from a Windows Forms timer while they are open.
Public Class Form1Tests

    Private Const ServerPort As Integer = 8766
    ''' <summary>
    ''' Shared by all tests, so the listener thread starts once per run. These statics are safe to
    ''' share only because the assembly attribute runs tests one at a time.
    ''' </summary>
    Private Shared serverStarted As Boolean
    ''' <summary>
    ''' Press saves the caption of each dialog it answers here, so a test can check which dialog was
    ''' open.
    ''' </summary>
    Private Shared lastDialogTitle As String

    ' Runs act once the message loop that is running, or the modal one that is about to run, gets to it.
    Private Shared Sub Later(act As Action)
        ' Windows Forms timers tick on the UI thread, so act runs inside whichever message loop is
        ' pumping then. The 300 ms delay gives ShowDialog or MessageBox time to start its modal
        ' loop first.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' Stopping before act makes the timer fire once. Otherwise it could
                               ' tick again while act's own modal dialog is open.
                               t.Stop()
                               act()
                           End Sub
        t.Start()
    End Sub

    ' Answers the dialog that will be open: types text into its focused box, then presses a button.
    Private Shared Sub Press(button As String, Optional text As String = Nothing)
        Later(Sub()
                  ' The last entry in OpenForms is taken to be the dialog that just opened over
                  ' the main window.
                  Dim f As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                  lastDialogTitle = f.Text
                  ' Text goes to the focused control, such as the file-name box or the input box.
                  ' Nothing leaves it as it is, for a bare button press.
                  If text IsNot Nothing Then f.ActiveControl.Text = text
                  ' The button is matched by its exact caption, such as "Open", "Yes" or
                  ' "Cancelar".
                  f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
              End Sub)
    End Sub

    ' Starts the YouTube feed stand-in once on ServerPort and sends the program's web requests to
    ' proxyPort: ServerPort reaches it, another port reaches nothing.
    Private Shared Sub UseServer(proxyPort As Integer)
        If Not serverStarted Then
            ' A background thread, because Main loops forever accepting requests and would
            ' otherwise keep the test process alive.
            Dim t As New Threading.Thread(Sub() YouTubeServer.Program.Main({ServerPort.ToString()})) With {.IsBackground = True}
            t.Start()
            ' Gives the listener time to start before the first search is sent.
            Threading.Thread.Sleep(500)
            serverStarted = True
        End If
        ' Set on every call, so each test picks its own route. With 8767 no server answers, and
        ' the request throws.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & proxyPort)
    End Sub

    ' Makes a movie file and opens it through Arquivo > Procurar Localmente - PC; returns its path.
    Private Shared Function OpenMovie(main As Form1) As String
        Dim movie As String = Path.Combine(Path.GetTempPath(), "filme.swf")
        File.WriteAllText(movie, "")
        ' Queued before the click, because the click opens a modal file dialog and blocks until
        ' the timer answers it.
        Press("Open", movie)
        main.ProcurarLocalmentePCToolStripMenuItem.PerformClick()
        Return movie
    End Function

    <Fact>
    Public Sub Start_opens_the_main_window_without_an_error()
        ' Filled inside the timer callback and asserted after Main returns, since Main runs the
        ' message loop until the window closes.
        Dim forms As Integer, main As Form1 = Nothing, menus As String = Nothing, shown As Boolean
        Later(Sub()
                  forms = Application.OpenForms.Count
                  main = Application.OpenForms(0)
                  menus = String.Join(" ", main.MenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
                  shown = main.flashmedia.Visible AndAlso main.lbResultados.Visible
                  ' Closing the main window ends the loop that Form1.Main runs; without this the
                  ' test would hang.
                  main.Close()
              End Sub)
        Form1.Main()
        Assert.Equal(1, forms)
        Assert.Equal("EXECUTAR VÍDEOS DO YOUTUBE", main.Text)
        Assert.Equal("Arquivo Vídeo", menus)
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub Sair_asks_and_only_Yes_ends_the_program()
        Dim openAfterNo, openAfterYes As Boolean
        Later(Sub()
                  Dim main As Form1 = Application.OpenForms(0)
                  ' Each answer is queued before the click that opens the confirmation box.
                  Press("No")
                  main.SairToolStripMenuItem.PerformClick()
                  openAfterNo = main.Visible
                  Press("Yes")
                  main.SairToolStripMenuItem.PerformClick()
                  openAfterYes = main.Visible
                  ' If Yes failed to close the window, closing it here still lets Form1.Main
                  ' return, so the assertion fails instead of hanging.
                  If openAfterYes Then main.Close()
              End Sub)
        Form1.Main()
        Assert.True(openAfterNo)
        Assert.False(openAfterYes)
        Assert.Equal("Encerrar", lastDialogTitle)
    End Sub

    <Fact>
    Public Sub Local_movie_loads_and_plays_and_Cancel_keeps_the_player()
        Using main As New Form1
            main.Show()
            Dim movie As String = OpenMovie(main)
            Assert.Equal("FLA Files|*.fla|ShockWave Files|*.swf|All Files|*.*", main.ofd1.Filter)
            Assert.Equal(movie, main.flashmedia.Movie)
            Assert.True(main.flashmedia.Playing)
            Assert.Equal("Pausar", main.ExecutarToolStripMenuItem.Text)
            ' Cancelling the file dialog must keep the earlier movie loaded and playing.
            Press("Cancel")
            main.ProcurarLocalmentePCToolStripMenuItem.PerformClick()
            Assert.Equal(movie, main.flashmedia.Movie)
            Assert.True(main.flashmedia.Playing)
        End Using
    End Sub

    <Fact>
    Public Sub Video_menu_pauses_plays_again_and_stops()
        Using main As New Form1
            main.Show()
            OpenMovie(main)
            ' While a movie plays, this item reads "Pausar" and pauses; once paused or stopped, it
            ' reads "Executar" and plays.
            main.ExecutarToolStripMenuItem.PerformClick()
            Assert.False(main.flashmedia.Playing)
            Assert.Equal("Executar", main.ExecutarToolStripMenuItem.Text)
            main.ExecutarToolStripMenuItem.PerformClick()
            Assert.True(main.flashmedia.Playing)
            Assert.Equal("Pausar", main.ExecutarToolStripMenuItem.Text)
            main.PararToolStripMenuItem.PerformClick()
            Assert.False(main.flashmedia.Playing)
            Assert.Equal("Executar", main.ExecutarToolStripMenuItem.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Search_lists_matching_titles_in_order_and_Cancel_or_no_match_leaves_none()
        UseServer(ServerPort)
        Using main As New Form1
            main.Show()
            Press("OK", "VIOLÃO aula")
            main.ProcurarNoYouTubeToolStripMenuItem.PerformClick()
            Assert.Equal({"Aula de violão para iniciantes", "Violão clássico: aula de escalas"}, main.lbResultados.Items.Cast(Of String)())
            ' "Cancelar" is the input box's own button. Cancelling clears earlier results instead
            ' of keeping them.
            Press("Cancelar")
            main.ProcurarNoYouTubeToolStripMenuItem.PerformClick()
            Assert.Empty(main.lbResultados.Items)
            Press("OK", "nada disso")
            main.ProcurarNoYouTubeToolStripMenuItem.PerformClick()
            Assert.Empty(main.lbResultados.Items)
        End Using
    End Sub

    <Fact>
    Public Sub Picking_a_result_plays_its_address()
        UseServer(ServerPort)
        Using main As New Form1
            main.Show()
            Press("OK", "aula de")
            main.ProcurarNoYouTubeToolStripMenuItem.PerformClick()
            ' Setting SelectedIndex alone, with no click, is enough to load the second result's
            ' youtube.com/v/ address and play it.
            main.lbResultados.SelectedIndex = 1
            Assert.Equal("http://www.youtube.com/v/r5sT6h0fGrw", main.flashmedia.Movie)
            Assert.True(main.flashmedia.Playing)
        End Using
    End Sub

    <Fact>
    Public Sub Failed_search_request_shows_its_error_and_lists_nothing()
        UseServer(ServerPort + 1)
        Using main As New Form1
            main.Show()
            Press("OK", "aula")
            Dim errorShown As Boolean
            ' The count is taken when this timer ticks: more than one open form means an error box
            ' is showing. The nested Press then dismisses it with OK.
            Later(Sub()
                      errorShown = Application.OpenForms.Count > 1
                      Press("OK")
                  End Sub)
            main.ProcurarNoYouTubeToolStripMenuItem.PerformClick()
            Assert.True(errorShown)
            Assert.Empty(main.lbResultados.Items)
        End Using
    End Sub

End Class
