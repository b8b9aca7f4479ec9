''' <summary>
''' Shows the procedure text stored for the event code, which frm_events passes in through
''' carga_procedimeinto before showing this form modally.
''' </summary>
Public Class Frm_procedimiento_evt
    Dim lengua As New lenguaje

    ''' <summary>
    ''' Puts the procedure text into TextBox1. It runs before the form is shown, and Load leaves
    ''' the text as it is.
    ''' </summary>
    Friend Sub carga_procedimeinto(ByVal procedimiento As String)
        TextBox1.Text = procedimiento
    End Sub

    Private Sub Frm_procedimiento_evt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lengua.lgj_frm_procedimiento()
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
