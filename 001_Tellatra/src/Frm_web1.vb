''' <summary>
''' Camera page in a web browser. cargar_web sets the caption to the account, client and area and
''' navigates to the camera address; callers then show the form (frm_lst_IP, the camera pop-up).
''' </summary>
Public Class Frm_web1

    Friend Sub cargar_web(ByVal url As String, ByVal cuenta As String, ByVal nombre As String, ByVal area As String)
        Try
            If idioma = "English" Then
                Me.Text = "ACCOUNT = " & cuenta & " - " & "CLIENT = " & nombre & " - " & area
            Else
                Me.Text = "CUENTA = " & cuenta & " - " & "CLIENTE = " & nombre & " - " & area
            End If
            WebBrowser1.Navigate(url)
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

End Class
