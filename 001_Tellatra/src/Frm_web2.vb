Imports System.Reflection

''' <summary>
''' Camera stream in the VLC player control AxVLCPlugin21 (the name the pop-up close code looks
''' for). cargar_web sets the caption to the account, client and area and plays the address;
''' callers then show the form (frm_lst_IP).
''' </summary>
Public Class Frm_web2

    Friend Sub cargar_web(ByVal url As String, ByVal cuenta As String, ByVal nombre As String, ByVal area As String)
        Try
            If idioma = "English" Then
                Me.Text = "ACCOUNT = " & cuenta & " - " & "CLIENT = " & nombre & " - " & area
            Else
                Me.Text = "CUENTA = " & cuenta & " - " & "CLIENTE = " & nombre & " - " & area
            End If
            ' A malformed address throws here and the window opens without a stream.
            Dim uri As New Uri(url)
            ' The player must be created before its playlist can be used.
            AxVLCPlugin21.CreateControl()
            AxVLCPlugin21.Toolbar = True
            If AxVLCPlugin21.playlist.itemCount > 0 Then
                AxVLCPlugin21.playlist.items.clear()
            End If
            AxVLCPlugin21.playlist.add(uri.AbsoluteUri, Missing.Value, Missing.Value)
            AxVLCPlugin21.playlist.play()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Stops the stream when the window closes.
    ''' </summary>
    Private Sub Frm_web2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            AxVLCPlugin21.playlist.stop()
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

End Class
