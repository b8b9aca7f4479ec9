''' <summary>
''' Splash form whose progress bar advances one step on each 10 ms timer tick, from 1 up to 10.
''' </summary>
Public Class frm_logo
    Dim contador
    Private Sub frm_logo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Interval = 10

        ProgressBar1.Maximum = 10
        ProgressBar1.Minimum = 1
        ProgressBar1.Style = ProgressBarStyle.Continuous
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' contador starts as Nothing, so the first tick makes it 1, which matches Minimum.
        contador += 1
        ProgressBar1.Value = contador
    End Sub
End Class
