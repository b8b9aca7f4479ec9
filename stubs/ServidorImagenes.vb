' Stand-in for the image server, another program that keeps the snapshots of the cameras and serves
' them over HTTP; frm_cam_list loads http://<server>:8031/images/<file> from it. This one serves the
' files of a folder on this machine: GET /images/<file> answers the file <folder>/<file>, anything
' else 404. Start it with New ServidorImagenes(folder, "127.0.0.1", 8031) and Iniciar; Detener ends it.
' As a program (`scripts/start.sh images FOLDER`), Main serves FOLDER on 127.0.0.1:8031 until stopped.
Imports System.Net

Public Class ServidorImagenes
    Implements IDisposable

    Private ReadOnly _carpeta As String
    Private ReadOnly _oyente As New HttpListener
    Private _hilo As Threading.Thread

    Public Sub New(ByVal carpeta As String, Optional ByVal host As String = "127.0.0.1", Optional ByVal puerto As Integer = 8031)
        _carpeta = carpeta
        _oyente.Prefixes.Add("http://" & host & ":" & puerto & "/")
    End Sub

    Public Shared Sub Main(ByVal args As String())
        Dim servidor As New ServidorImagenes(args(0))
        servidor.Iniciar()
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Sub Iniciar()
        _oyente.Start()
        _hilo = New Threading.Thread(AddressOf atender)
        _hilo.IsBackground = True
        _hilo.Start()
    End Sub

    Public Sub Detener()
        If _oyente.IsListening Then _oyente.Stop()
        _oyente.Close()
    End Sub

    Private Sub atender()
        Do While _oyente.IsListening
            Dim contexto As HttpListenerContext
            Try
                contexto = _oyente.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Try
                Dim ruta As String = Uri.UnescapeDataString(contexto.Request.Url.AbsolutePath)
                Dim nombre As String = If(ruta.StartsWith("/images/"), IO.Path.GetFileName(ruta.Substring(8)), "")
                Dim archivo As String = IO.Path.Combine(_carpeta, nombre)
                If nombre <> "" AndAlso IO.File.Exists(archivo) Then
                    Dim datos As Byte() = IO.File.ReadAllBytes(archivo)
                    contexto.Response.ContentType = If(nombre.ToLower().EndsWith(".png"), "image/png", "image/jpeg")
                    contexto.Response.ContentLength64 = datos.Length
                    contexto.Response.OutputStream.Write(datos, 0, datos.Length)
                Else
                    contexto.Response.StatusCode = 404
                End If
                contexto.Response.Close()
            Catch ex As Exception
                contexto.Response.Abort()
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Detener()
    End Sub
End Class
