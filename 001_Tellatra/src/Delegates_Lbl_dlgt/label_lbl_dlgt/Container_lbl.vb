' Sets a label's text from any thread, and does nothing when the form or label is missing or
' disposed.
Imports System


Namespace Delegates_Lbl_dlgt.label_lbl_dlgt

    Public Module Container_lbl

        Private Delegate Sub DELappendText(ByRef Frm As Form, ByRef lbl As Label, ByRef text As String)


        Sub appendText(ByRef Frm As Form, ByRef lbl As Label, ByRef text As String)
            Try
                If Frm Is Nothing Then Exit Sub
                If Frm.IsDisposed = True Then Exit Sub
                If lbl Is Nothing Then Exit Sub
                If lbl.IsDisposed = True Then Exit Sub
                If Frm.InvokeRequired = True Then
                    Dim d As New DELappendText(AddressOf appendText)
                    ' Runs this same method again on the form's thread, where InvokeRequired is
                    ' False, so the Else branch sets the text.
                    Frm.Invoke(d, New Object() {Frm, lbl, text})
                Else
                    lbl.Text = text
                End If

            Catch ex As Exception
                ' Any exception is discarded, so callers never see a failure.
                Err.Clear()
            End Try
        End Sub


    End Module


End Namespace
