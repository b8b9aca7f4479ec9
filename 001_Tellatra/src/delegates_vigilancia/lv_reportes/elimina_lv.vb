' Prunes a report ListView. The id in each row's fourth column is looked up in the no_reportes
' table through the shared dbs_vigilancia connection. The lookup is narrowed by the chosen client,
' and also by the operator station when est_num_opr is positive. Rows with no matching record are
' removed. The work runs on the form's UI thread with one recordset per row, and errors are
' swallowed after any open recordset is closed.
Imports ADODB
Namespace delegates_vigilancia.lv_reportes
Module elimina_lv
    Private rst_eli As Recordset
    Private Delegate Sub DELappendText_lv_report_elim(ByVal form As Form, ByVal lv1 As ListView, ByVal cliente As ComboBox)
    Public Sub apendtext_elimina_lv(ByVal form As Form, ByVal lv1 As ListView, ByVal cliente As ComboBox)
        Dim rst_eli As Recordset = Nothing
        Try
            If form Is Nothing Then
                Exit Sub
            End If
            If form.IsDisposed Then
                Exit Sub
            End If
            If lv1 Is Nothing Then
                Exit Sub
            End If
            If lv1.IsDisposed Then
                Exit Sub
            End If
            If (form.InvokeRequired) Then
                Dim d As New DELappendText_lv_report_elim(AddressOf apendtext_elimina_lv)
                form.Invoke(d, New Object() {form, lv1, cliente})
            Else
                Try
                    If lv1.Items.Count > 0 Then
                        ' The upper bound is fixed from the starting count, so after removals the
                        ' index check below ends the loop before it reads past the shrinking list.
                        For i = 0 To lv1.Items.Count - 1
                            If i >= lv1.Items.Count Then
                                Exit For
                            End If
                            rst_eli = New Recordset()
                            ' With a client chosen, rows are matched on the last four characters
                            ' of the combo text, so "Client 0123" gives cuenta_mst '0123'. Without
                            ' one, only the id is matched. Every branch reads dbs_vigilancia.
                            If cliente.Text <> "" Then
                                ' The station number is placed inside quotes, so it is compared as
                                ' text. The id and client text have their single quotes doubled
                                ' before they are inserted.
                                If est_num_opr > 0 Then
                                    rst_eli.Open("select id,cuenta_mst,estacion from no_reportes where id = '" & Replace(lv1.Items.Item(i).SubItems.Item(3).Text, "'", "''") & "' and cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                Else
                                    rst_eli.Open("select id,cuenta_mst from no_reportes where id = '" & Replace(lv1.Items.Item(i).SubItems.Item(3).Text, "'", "''") & "' and cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                End If
                            Else
                                If est_num_opr > 0 Then
                                    rst_eli.Open("select id, estacion from no_reportes where id = '" & Replace(lv1.Items.Item(i).SubItems.Item(3).Text, "'", "''") & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                Else
                                    rst_eli.Open("select id from no_reportes where id = '" & Replace(lv1.Items.Item(i).SubItems.Item(3).Text, "'", "''") & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                End If
                            End If
                            ' EOF straight after opening means no record matched every filter.
                            If rst_eli.EOF Then
                                lv1.Items.Item(i).Remove()
                                ' Stepping i back makes the next pass revisit this index, which
                                ' now holds the following row. For example, with rows 0 to 4 and
                                ' row 1 removed, i returns to 0 and then reaches 1 again, which is
                                ' the old row 2.
                                i = i - 1
                            End If
                            ' Closing and releasing the recordset on each pass keeps only one
                            ' recordset open at a time.
                            rst_eli.Close()
                            rst_eli = Nothing
                        Next
                    End If
                Catch ex As Exception
                    ' After a failure, the current recordset is closed if its State shows it open,
                    ' and the loop stops. Rows not yet checked stay in the list.
                    If rst_eli IsNot Nothing Then
                        If rst_eli.State > 0 Then
                            rst_eli.Close()
                        End If
                        rst_eli = Nothing
                    End If
                    Err.Clear()
                End Try
            End If
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
End Module
End Namespace
