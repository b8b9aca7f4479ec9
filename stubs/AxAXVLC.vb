' Stand-in for the VLC ActiveX player (AxAXVLC.AxVLCPlugin2 with its AXVLC playlist), a renderer that
' can't be had here. It plays nothing: it keeps the playlist it is given and shows the address it is
' playing, or that it stopped.
Namespace AXVLC

    ''' <summary>
    ''' The name and options are ignored here, whereas the VLC plugin applies the options to the
    ''' item it adds.
    ''' </summary>
    Public Class IVLCPlaylistItems
        Friend ReadOnly lista As New List(Of String)

        Public ReadOnly Property count As Integer
            Get
                Return lista.Count
            End Get
        End Property

        Public Sub clear()
            lista.Clear()
        End Sub
    End Class

    Public Class IVLCPlaylist
        Private ReadOnly _items As New IVLCPlaylistItems
        Private ReadOnly _pantalla As Label
        Private _actual As Integer = -1

        Friend Sub New(ByVal pantalla As Label)
            _pantalla = pantalla
        End Sub

        Public ReadOnly Property items As IVLCPlaylistItems
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property itemCount As Integer
            Get
                Return _items.lista.Count
            End Get
        End Property

        Public ReadOnly Property isPlaying As Boolean
            Get
                ' This is true from play until stop even though nothing is played, whereas the VLC
                ' plugin reports actual playback.
                Return _actual >= 0
            End Get
        End Property

        Public Function add(ByVal uri As String, Optional ByVal name As Object = Nothing, Optional ByVal options As Object = Nothing) As Integer
            _items.lista.Add(uri)
            Return _items.lista.Count - 1
        End Function

        Public Sub play()
            If _items.lista.Count = 0 Then Exit Sub
            If _actual < 0 Then _actual = 0
            _pantalla.Text = "VLC: " & _items.lista(_actual)
        End Sub

        Public Sub [stop]()
            _actual = -1
            _pantalla.Text = "VLC: stop"
        End Sub
    End Class

End Namespace

Namespace AxAXVLC

    Public Class AxVLCPlugin2
        Inherits UserControl

        Private ReadOnly _pantalla As New Label
        Private ReadOnly _playlist As AXVLC.IVLCPlaylist

        Public Sub New()
            _pantalla.Dock = DockStyle.Fill
            _pantalla.TextAlign = ContentAlignment.MiddleCenter
            Controls.Add(_pantalla)
            _playlist = New AXVLC.IVLCPlaylist(_pantalla)
        End Sub

        Public Property Toolbar As Boolean

        Public ReadOnly Property playlist As AXVLC.IVLCPlaylist
            Get
                Return _playlist
            End Get
        End Property

        Public ReadOnly Property Pantalla As String
            Get
                Return _pantalla.Text
            End Get
        End Property
    End Class

End Namespace
