''' <summary>
''' Opened from frm_client (Button14) for the client account and the number typed there;
''' cargar_app_ext shows both before the form is shown modally.
''' </summary>
Public Class Frm_App_Ext_Tipo

    Friend Sub cargar_app_ext(ByVal cliente As String, ByVal numero As String)
        Label1.Text = cliente
        Label2.Text = numero
        If idioma = "English" Then
            Me.Text = "External Application"
            Label3.Text = "Client"
            Label4.Text = "Number"
            SalirToolStripMenuItem.Text = "Exit"
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
