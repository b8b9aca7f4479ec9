' Opens a Frm_web1 pop-up from any thread. The call is marshalled onto frm1's thread, and frm1
' shows a wait cursor while the new window loads.
Namespace Delegates_pop_up_cam.pop_up_cam_frm1
Module Container_pop_up
    Private Delegate Sub delappendtext(ByVal frm1 As Form, ByVal variables() As String)
    Public Sub appendtext(ByVal frm1 As Form, ByVal variables() As String)
        Try
            If frm1 Is Nothing Then
                Exit Sub
            End If
            If frm1.IsDisposed Then
                Exit Sub
            End If
            If (frm1.InvokeRequired) Then
                Dim d As New delappendtext(AddressOf appendtext)
                frm1.Invoke(d, New Object() {frm1, variables})
            Else
                frm1.Cursor = Cursors.WaitCursor
                Try
                Dim mm As New Frm_web1
                ' The array needs at least five entries: address, account, client, title and
                ' window name. A shorter array throws, and the outer Catch shows the message.
                Dim web As String = variables(0)
                Dim cta_mst As String = variables(1)
                Dim clie_mnsj As String = variables(2)
                Dim titulo As String = variables(3)
                Dim nom_form As String = variables(4)
                mm.cargar_web(web, cta_mst, clie_mnsj, titulo)
                mm.Name = nom_form
                mm.Show()
                Finally
                frm1.Cursor = Cursors.Default
                End Try
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Module
End Namespace
