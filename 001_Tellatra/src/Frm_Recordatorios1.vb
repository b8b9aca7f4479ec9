''' <summary>
''' Reminder window of one account. Frmmon.recordatorios sets its caption ("Recordatorio " and the
''' account name) and writes the account's current reminders into TextBox1 before the event form
''' shows it modally (frm_events_Shown); this form only displays that text.
''' </summary>
Public Class Frm_Recordatorios1
    Dim lengua As New lenguaje

    Private Sub Frm_Recordatorios1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TextBox1 is left as the caller filled it.
        lengua.lgj_frm_recordatprios1()
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
