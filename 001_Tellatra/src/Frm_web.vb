''' <summary>
''' Map of an account (frm_img Mapa): cargar_mapa sets the caption to the account, its name and the
''' stored maps_google text and opens the map link in the web browser.
''' </summary>
Public Class Frm_web

    Friend Sub cargar_mapa(ByVal link As String, ByVal cuenta As String, ByVal nombre As String, ByVal texto As String)
        Try
            Me.Text = cuenta & " - " & nombre & " - " & texto
            WebBrowser1.Navigate(link)
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
