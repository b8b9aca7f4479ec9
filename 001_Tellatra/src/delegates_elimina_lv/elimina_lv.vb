' Removes from a ListView each item whose indice, read from subitem 9, no longer has a row in the
' temporales table, working on the form's UI thread via Invoke.
Imports ADODB

Namespace delegates_elimina_lv
Namespace elimina_lv
Public Module elimina_lv
    Dim rst_eli As ADODB.Recordset

    Private Delegate Sub DELappendText(ByVal form As Form, ByVal lv1 As ListView)
    Public Sub apendtext(ByVal form As Form, ByVal lv1 As ListView)
        Try
            If form Is Nothing Then Return
            If form.IsDisposed Then Return
            If lv1 Is Nothing Then Return
            If lv1.IsDisposed Then Return
            If form.InvokeRequired Then
                Dim d As New DELappendText(AddressOf apendtext)
                form.Invoke(d, New Object() {form, lv1})
            Else

                Try
                    If lv1.Items.Count > 0 Then
                        ' The upper bound is fixed when the loop starts, so the i >= Count check
                        ' stops it once removals have shortened the list.
                        For i As Integer = 0 To lv1.Items.Count - 1
                            If i >= lv1.Items.Count Then
                                Exit For
                            End If
                            rst_eli = New ADODB.Recordset
                            ' One query per item looks up the indice shown in subitem 9; no
                            ' matching row means the event is gone.
                            rst_eli.Open("select indice from temporales where indice = '" & texto_sql(lv1.Items.Item(i).SubItems(9).Text) & "'", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                            If rst_eli.EOF Then
                                lv1.Items(i).Remove()
                                ' Stepping back revisits index i, which now holds the next item:
                                ' removing item 0 sets i to -1 and Next returns it to 0.
                                i -= 1
                            End If
                            rst_eli.Close()
                        Next
                    End If
                Catch ex2 As Exception
                    ' Any error, including an item lacking subitem 9, ends the sweep; an open
                    ' recordset is closed and the error discarded.
                    If rst_eli.State > 0 Then rst_eli.Close()
                    Err.Clear()
                End Try


            End If
        Catch ex3 As Exception
            Err.Clear()
        End Try
    End Sub

    Private Function texto_sql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

End Module
End Namespace
End Namespace
