' Builds a camera pop-up that plays a stream in a VLC ActiveX control, and disposes that control
' when the window closes. appendtext moves onto frm2's thread and titles the window in English or
' Spanish from the shared idioma value. It then docks a player named AxVLCPlugin21 and starts the
' address playing. CustomBorderlessForm finds the player by that same name when it closes. Errors
' while the player is set up are swallowed, so the window still appears.
Imports System.Reflection
Imports System.Windows.Forms
Imports AxAXVLC
Namespace Delegates_pop_up_cam.pop_up_cam_frm2
Public Class CustomBorderlessForm
    Inherits System.Windows.Forms.Form
    Public Sub New(ByVal form As Form)
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Runs after the window has closed, disposing each player control.
    ''' </summary>
    Public Sub CustomBorderlessForm_FormClosed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.FormClosed
        For Each con As Control In Me.Controls
            If con.Name = "AxVLCPlugin21" Then
                Try
                    Dim vlc = con
                    vlc.Dispose()
                    vlc = Nothing
                Catch ex As Exception
                    Err.Clear()
                End Try
            End If
        Next
        Me.Close()
    End Sub
End Class
Module Container_pop_up

    Private Delegate Sub delappendtext(ByVal frm2 As Form, ByVal variables() As String)
    ''' <summary>
    ''' Builds a pop-up that streams variables(0) in a VLC player and shows it on frm2's thread,
    ''' leaving the other windows usable. It uses the same five-entry array as the web pop-up.
    ''' </summary>
    Public Sub appendtext(ByVal frm2 As Form, ByVal variables() As String)
        Try
            If frm2 Is Nothing Then
                Exit Sub
            End If
            If frm2.IsDisposed Then
                Exit Sub
            End If
            If (frm2.InvokeRequired) Then
                Dim d As New delappendtext(AddressOf appendtext)
                frm2.Invoke(d, New Object() {frm2, variables})
            Else
                Dim web As String = variables(0)
                Dim cta_mst As String = variables(1)
                Dim clie_mnsj As String = variables(2)
                Dim titulo As String = variables(3)
                Dim nom_form As String = variables(4)
                Dim ventana As New CustomBorderlessForm(frm2)
                ventana.Cursor = Cursors.WaitCursor
                Try
                    ' Any idioma value other than "English" gives the Spanish title. For example,
                    ' account "0123", client "ALFA" and title "Gate" give "ACCOUNT = 0123 - CLIENT
                    ' = ALFA - Gate".
                    If idioma = "English" Then
                        ventana.Text = "ACCOUNT = " & cta_mst & " - " & "CLIENT = " & clie_mnsj & " - " & titulo
                    Else
                        ventana.Text = "CUENTA = " & cta_mst & " - " & "CLIENTE = " & clie_mnsj & " - " & titulo
                    End If
                    ' A malformed address throws here, before the player exists. The Catch below
                    ' swallows it, and the window is still shown with its title but no player.
                    Dim uri As New Uri(web)
                    Dim ctrl As New AxAXVLC.AxVLCPlugin2()
                    ' The FormClosed handler finds the player by this exact name, so the name must
                    ' stay in step with it.
                    ctrl.Name = "AxVLCPlugin21"
                    ctrl.Dock = Windows.Forms.DockStyle.Fill
                    ctrl.Size = New System.Drawing.Size(1200, 780)
                    ' The ActiveX control is created before its Toolbar and playlist are set.
                    ctrl.CreateControl()
                    ctrl.Toolbar = True
                    ventana.Controls.Add(ctrl)
                    ' Leftover playlist items are cleared so the new stream is the only entry.
                    ' AbsoluteUri passes the parsed, normalised form of the address.
                    If ctrl.playlist.itemCount > 0 Then
                        ctrl.playlist.items.clear()
                    End If
                    ctrl.playlist.add(uri.AbsoluteUri, Missing.Value, Missing.Value)
                    ctrl.playlist.play()
                Catch ex As Exception
                    Err.Clear()
                End Try
                ventana.Name = nom_form
                ventana.Show()
                ' The cursor is reset after Show whether setup succeeded or not. A short variables
                ' array fails earlier, and the empty outer Catch drops it silently with no window.
                ventana.Cursor = Cursors.Default
            End If
        Catch ex As Exception
        End Try
    End Sub

End Module
End Namespace
