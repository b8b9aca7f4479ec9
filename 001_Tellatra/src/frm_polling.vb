''' <summary>
''' Polling window of the console (Frmmon menu Polling). No file describes its content, so it is a
''' plain form whose menu closes it.
''' </summary>
Public Class frm_polling

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
