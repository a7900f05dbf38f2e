' Stand-in for the Shockwave Flash ActiveX control's Windows Forms wrapper: there is no COM and no
' Flash player here. It renders nothing; it holds the movie and whether it plays, and shows both as text.
Public Class AxShockwaveFlash
    Inherits Control
    Implements ComponentModel.ISupportInitialize

    Private strMovie As String
    Private blnPlaying As Boolean

    Public Property OcxState As AxHost.State

    ' Setting the movie loads and plays it, as the real control does.
    Public Property Movie As String
        Get
            Return strMovie
        End Get
        Set(value As String)
            strMovie = value
            Play()
        End Set
    End Property

    Public ReadOnly Property Playing As Boolean
        Get
            Return blnPlaying
        End Get
    End Property

    ' Layer 0 holds the main movie, the only one this stand-in shows.
    Public Sub LoadMovie(layer As Integer, url As String)
        If layer = 0 Then strMovie = url
        Invalidate()
    End Sub

    Public Sub Play()
        blnPlaying = True
        Invalidate()
    End Sub

    Public Sub [Stop]()
        blnPlaying = False
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim strState As String = If(blnPlaying, "Executando: ", "Parado: ")
        e.Graphics.DrawString(strState & If(strMovie, "(nenhum filme)"), Font, Brushes.Black, ClientRectangle)
    End Sub

    Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class
