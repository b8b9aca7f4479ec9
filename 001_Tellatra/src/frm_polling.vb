''' <summary>
''' Lists the polling table of dbs: each account and whether its polling is active (frm_desh sets
''' activo to 'False' when an account is deactivated).
''' </summary>
Public Class frm_polling

    Private Sub frm_polling_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If idioma = "English" Then
                SalirToolStripMenuItem.Text = "Exit"
                ListView1.Columns(0).Text = "Account"
                ListView1.Columns(1).Text = "Active"
            End If
            ListView1.Items.Clear()
            Dim rs_polling As New ADODB.Recordset
            rs_polling.Open("select cuenta, activo from polling order by cuenta asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            Do While Not rs_polling.EOF
                ListView1.Items.Add(rs_polling.Fields("cuenta").Value.ToString).SubItems.Add(rs_polling.Fields("activo").Value.ToString)
                rs_polling.MoveNext()
            Loop
            rs_polling.Close()
            rs_polling = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
