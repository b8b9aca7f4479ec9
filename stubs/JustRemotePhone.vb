' Stand-in for the JustRemotePhone remote phone service (a phone on another device), which can't be
' had here. It dials nothing: each number it is asked to call is written as a line to the log file
' named by the environment variable JUSTPHONE_LOG (no file when it is not set).
Namespace JustRemotePhone.RemotePhoneService

    Public Enum ApplicationState
        Disconnected = 0
        Ready = 1
        Connected = 2
    End Enum

    Public Class Phone
        Public Sub [Call](ByVal numero As String)
            Dim archivo As String = Environment.GetEnvironmentVariable("JUSTPHONE_LOG")
            If String.IsNullOrEmpty(archivo) Then Exit Sub
            SyncLock GetType(Phone)
                IO.File.AppendAllText(archivo, numero & Environment.NewLine)
            End SyncLock
        End Sub
    End Class

    Public Class Application
        Private ReadOnly _nombre As String
        Private ReadOnly _phone As New Phone

        Public Sub New(ByVal nombre As String)
            _nombre = nombre
            State = ApplicationState.Ready
        End Sub

        Public Property State As ApplicationState

        Public ReadOnly Property Phone As Phone
            Get
                Return _phone
            End Get
        End Property

        Public Sub BeginConnect(ByVal reconectar As Boolean)
            State = ApplicationState.Connected
        End Sub

        Public Sub BeginDisconnect()
            State = ApplicationState.Ready
        End Sub
    End Class

End Namespace
