' Tears down a camera pop-up window by stopping and disposing the VLC player control named
' AxVLCPlugin21 and then disposing the form itself. The work always runs on the form's own UI
' thread. Every error is swallowed.
Imports System.Windows.Forms
Imports AxAXVLC
Namespace Delegates_pop_up_cam.close_frm_pop_up

Module container_pop_up
    Private Delegate Sub delappentext(ByVal frm As Form)
    Public Sub appendtext(ByVal frm2 As Form)
        Try
            If frm2 Is Nothing Then
                Exit Sub
            End If
            If frm2.IsDisposed Then
                Exit Sub
            End If
            ' Invoke re-runs this method on the form's thread with the same argument and blocks
            ' the caller until it finishes, so the Else branch runs only there.
            If frm2.InvokeRequired Then
                Dim d As New delappentext(AddressOf appendtext)
                frm2.Invoke(d, New Object() {frm2})
            Else
                For Each con As Control In frm2.Controls
                    If con.Name = "AxVLCPlugin21" Then
                        Try
                            ' The pop-up's own player is stopped.
                            Dim vlc As AxVLCPlugin2 = con
                            Try
                                ' CreateControl ensures the ActiveX control exists before its
                                ' playlist is used. A failed stop is ignored so that disposal
                                ' still happens.
                                vlc.CreateControl()
                                vlc.playlist.stop()
                            Catch ex As Exception
                                Err.Clear()
                            End Try
                            vlc.Dispose()
                            vlc = Nothing
                        Catch ex As Exception
                            Err.Clear()
                        End Try
                    End If
                Next
                frm2.Dispose()
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
End Module
End Namespace
