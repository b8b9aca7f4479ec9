' Keeps Windows Forms list views and a label in step with database tables from any thread. Each
' routine first returns if the form or control is missing or disposed. Called off the UI thread, a
' routine wraps itself in a private delegate and re-enters through form.Invoke, so the work runs
' on the thread that owns the controls. Add routines read a table and append rows whose id is not
' yet listed. The matching elimina routines query each listed id and drop items the same filters
' no longer return, so running both keeps a list matching the query.
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Win32.SafeHandles

Namespace delegates_elimina_lv.elimina_lv
    ''' <summary>
    ''' Drops list view rows whose key is gone from the temporales table, opening its own connection
    ''' through carga_db for the pass instead of using the shared one.
    ''' </summary>
    Public Module elimina_lv
        Dim rst_eli As ADODB.Recordset
        Private Delegate Sub DELappendText(ByVal form As Form, ByVal lv1 As ListView)
        ''' <summary>
        ''' On the UI thread, the text of each item's SubItems(9) is looked up as indice in
        ''' temporales, and the item is removed when no row comes back. From another thread it
        ''' re-enters itself through form.Invoke, which waits until the pass is done.
        ''' </summary>
        Sub apendtext(ByVal form As Form, ByVal lv1 As ListView)
            Dim Del_rst_eli As DELappendText
            Dim cnn As ADODB.Connection
            Dim rst_eli As ADODB.Recordset
            Try
                ' A closed form or disposed list makes the call a no-op, and checking before
                ' InvokeRequired keeps Invoke from being tried on a disposed form.
                If form Is Nothing OrElse form.IsDisposed Then Return
                If lv1 Is Nothing OrElse lv1.IsDisposed Then Return
                If Not form.InvokeRequired Then
                    Try
                        ' An empty list opens no connection at all.
                        If lv1.Items.Count > 0 Then
                            cnn = New ADODB.Connection
                            ' The pass runs only when carga_db returns True for the tellatra
                            ' connection.
                            If carga_db(cnn, "tellatra") Then
                                Dim i As Integer = 0
                                ' The upper bound is fixed when the loop starts, so removals are
                                ' handled by the guard on the next line and by stepping i back.
                                ' Example: with three items and item 0 missing, it is removed, i
                                ' drops to -1 and Next brings it to 0, so the item that moved into
                                ' slot 0 is checked; once i reaches the shrunken count the loop
                                ' exits.
                                For i = 0 To lv1.Items.Count - 1
                                    If i >= lv1.Items.Count Then Exit For
                                    rst_eli = New ADODB.Recordset
                                    ' A quote in the key text is doubled so it stays inside the
                                    ' SQL literal; the recordset is only read for EOF.
                                    rst_eli.Open("select indice from temporales where indice = '" & Replace(lv1.Items(i).SubItems(9).Text, "'", "''") & "'", cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    If rst_eli.EOF Then
                                        lv1.Items(i).Remove()
                                        ' Stepping back makes the next pass revisit the same
                                        ' index, which now holds the following item.
                                        i = i - 1
                                    End If
                                    rst_eli.Close()
                                Next
                            End If
                            ' On the normal path the connection is closed after the loop; an error
                            ' inside the loop leaves closing to the catch below.
                            cnn.Close()
                            cnn = Nothing
                        End If
                    Catch ex As Exception
                        ' Any failure ends the pass: items removed so far stay removed, and the
                        ' recordset and connection are closed only if their State shows them open.
                        Err.Clear()
                        If rst_eli IsNot Nothing Then
                            If rst_eli.State > 0 Then rst_eli.Close()
                            rst_eli = Nothing
                        End If
                        If cnn IsNot Nothing Then
                            If cnn.State > 0 Then cnn.Close()
                            cnn = Nothing
                        End If
                    End Try
                Else
                    ' The same arguments are marshalled through form.Invoke, where InvokeRequired
                    ' is False and the branch above does the work.
                    Del_rst_eli = New DELappendText(AddressOf apendtext)
                    form.Invoke(Del_rst_eli, New Object() {form, lv1})
                End If
            Catch ex As Exception
                ' Errors from the guards or from Invoke itself are discarded, so callers never see
                ' an exception from this routine.
                Err.Clear()
            End Try
        End Sub
    End Module
End Namespace

Namespace Delegates_Lbl_dlgt.label_lbl_dlgt
    ''' <summary>
    ''' Sets a label's text from any thread, using the same marshal-then-reenter pattern as the list
    ''' routines.
    ''' </summary>
    Public Module Container_lbl
        ' Crear el delegado que se usará
        ' en un hilo diferente hacia un formulario
        Private Delegate Sub DELappendText(ByRef Frm As Form, ByRef lbl As Label, ByRef text As String)
        ' Modifica el texto en un label
        Public Sub appendText(ByRef Frm As Form, ByRef lbl As Label, ByRef text As String)
            ' Verificar si no hay excepciones
            Dim del_appendText As DELappendText
            Try
                ' Nothing is updated when the form or label is gone.
                If Frm Is Nothing OrElse Frm.IsDisposed Then Return
                If lbl Is Nothing OrElse lbl.IsDisposed Then Return
                ' Valida si el formulario utiliza otros hilos
                If Frm.InvokeRequired Then
                    ' Crear el delegado
                    del_appendText = New DELappendText(AddressOf appendText)
                    ' Invocar al formulario para utilizar el delegado
                    Frm.Invoke(del_appendText, New Object() {Frm, lbl, text})
                Else
                    ' Realizar los cambios en el formulario
                    lbl.Text = text
                End If
            Catch ex As Exception
                ' Failures are discarded and the label keeps its previous text.
                Err.Clear()
                Return
            End Try
        End Sub
    End Module
End Namespace

Namespace delegates_vigilancia.lv_ingreso
    ''' <summary>
    ''' Fills a list view from the ingreso table: fecha in column 0, then cliente, vigilante,
    ''' empresa, turno and puestos, id in column 6 and evento in column 7. Rows already listed by id
    ''' are skipped, so repeated calls only append new ones.
    ''' </summary>
    Public Module agrega_lv
        Private Delegate Sub Delegate_lv_ingreso_agr(ByVal form As Form, ByVal lv As ListView, ByVal cliente As ComboBox)
        ''' <summary>
        ''' Reads through the dbs_vigilancia connection and uses est_num_opr for the station filter.
        ''' A Nothing cliente fails on its Text inside the inner Try, so the call then does nothing.
        ''' </summary>
        Sub appendtext_agr_lv(ByVal form As Form, ByVal lv As ListView, ByVal cliente As ComboBox)
            Dim Del_rst_agr As Delegate_lv_ingreso_agr
            Dim rst_agr As ADODB.Recordset
            Dim color1 As System.Drawing.Color
            Dim color2 As System.Drawing.Color
            Dim agrega As ListViewItem
            Dim indice As String
            Try
                If form Is Nothing OrElse form.IsDisposed Then Exit Sub
                If lv Is Nothing OrElse lv.IsDisposed Then Exit Sub
                If Not form.InvokeRequired Then
                    Try
                        rst_agr = New ADODB.Recordset
                        ' Four queries cover the filter combinations: a non-empty client text
                        ' limits by account, and a positive est_num_opr limits by station.
                        ' Example: empty text with est_num_opr 3 reads every ingreso row of
                        ' station 3, newest fecha first.
                        If cliente.Text <> "" Then
                            If est_num_opr > 0 Then
                                ' The account key is the last four characters of the combo text;
                                ' for text ending in 0123 the filter is cuenta_mst = '0123'.
                                rst_agr.Open("select * from ingreso where cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' and estacion = '" & est_num_opr & "' order by fecha desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Else
                                rst_agr.Open("select * from ingreso where cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' order by fecha desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            End If
                        Else
                            If est_num_opr > 0 Then
                                rst_agr.Open("select * from ingreso where estacion = '" & est_num_opr & "' order by fecha desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Else
                                ' With no filters the whole table is read, and each row still
                                ' costs a search of the list for its id.
                                rst_agr.Open("select * from ingreso order by fecha desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            End If
                        End If
                        Do While Not rst_agr.EOF()
                            ' The id is taken as text so it can be compared with the text of
                            ' column 6.
                            indice = rst_agr.Fields("id").Value.ToString()
                            ' A row is added only when no list item holds its id in the id column.
                            ' An empty list skips the search.
                            If lv.Items.Count <= 0 OrElse Not lv.Items.Cast(Of ListViewItem)().Any(Function(x) x.SubItems(6).Text = indice) Then
                                color1 = Color.Green
                                color2 = Color.AliceBlue
                                ' Add returns the new item, whose own text is column 0. Each
                                ' SubItems.Add appends the next column, and the number passed is
                                ' only initial text that is overwritten at once, so column
                                ' positions come from call order.
                                agrega = lv.Items.Add(rst_agr.Fields("fecha").Value.ToString())
                                agrega.SubItems.Add(1).Text = rst_agr.Fields("cliente").Value.ToString()
                                agrega.SubItems.Add(2).Text = rst_agr.Fields("vigilante").Value.ToString()
                                agrega.SubItems.Add(3).Text = rst_agr.Fields("empresa").Value.ToString()
                                agrega.SubItems.Add(4).Text = rst_agr.Fields("turno").Value.ToString()
                                agrega.SubItems.Add(5).Text = rst_agr.Fields("puestos").Value.ToString()
                                ' Column 6 must hold the id, because both the duplicate search
                                ' above and this namespace's elimina routine read SubItems(6).
                                agrega.SubItems.Add(6).Text = rst_agr.Fields("id").Value.ToString()
                                If Not IsDBNull(rst_agr.Fields("evento").Value.ToString()) Then
                                    agrega.SubItems.Add(7).Text = rst_agr.Fields("evento").Value.ToString()
                                End If
                                ' Only newly added rows get green text on AliceBlue; existing
                                ' items keep their colours.
                                agrega.ForeColor = color1
                                agrega.BackColor = color2
                                agrega = Nothing
                            End If
                            ' New rows are appended after the current items in query order.
                            rst_agr.MoveNext()
                        Loop
                        rst_agr.Close()
                        rst_agr = Nothing
                    Catch ex As Exception
                        ' A failed query or a missing field stops the fill. Rows added before the
                        ' failure stay, and the recordset is closed only if it is still open.
                        Err.Clear()
                        If rst_agr IsNot Nothing Then
                            If rst_agr.State > 0 Then rst_agr.Close()
                            rst_agr = Nothing
                        End If
                        Err.Clear()
                    End Try
                Else
                    ' Off the UI thread the call is marshalled through form.Invoke with the same
                    ' three arguments.
                    Del_rst_agr = New Delegate_lv_ingreso_agr(AddressOf appendtext_agr_lv)
                    form.Invoke(Del_rst_agr, New Object() {form, lv, cliente})
                End If
            Catch ex As Exception
                Err.Clear()
                Return
            End Try
        End Sub
    End Module

    ''' <summary>
    ''' Removes ingreso list items whose id, read from column 6, no longer matches a row under the
    ''' current client and station filters.
    ''' </summary>
    Public Module elimina_lv
        Dim rst_eli As ADODB.Recordset
        Private Delegate Sub DELappendText_lv_ingreso_elim(ByVal form As Form, ByVal lv1 As ListView, ByVal cliente As ComboBox)
        Sub apendtext_elimina_lv(ByVal form As Form, ByVal lv1 As ListView, ByVal cliente As ComboBox)
            Dim Del_rst_eli As DELappendText_lv_ingreso_elim
            Dim rst_eli As ADODB.Recordset
            Try
                If form Is Nothing OrElse form.IsDisposed Then Return
                If lv1 Is Nothing OrElse lv1.IsDisposed Then Return
                If Not form.InvokeRequired Then
                    Try
                        If lv1.Items.Count > 0 Then
                            Dim i As Integer = 0
                            ' This is the same index walk as the temporales version: a removal
                            ' steps i back, and the guard ends the loop once i passes the
                            ' shrinking count.
                            For i = 0 To lv1.Items.Count - 1
                                If i >= lv1.Items.Count Then Exit For
                                rst_eli = New ADODB.Recordset
                                ' The filters mirror the add routine, so changing the client
                                ' selection and running this pass drops items of other accounts.
                                ' Example: with cliente ending in 0456, an item whose row has
                                ' cuenta_mst 0123 returns no row and is removed.
                                If cliente.Text <> "" Then
                                    If est_num_opr > 0 Then
                                        rst_eli.Open("select id,cuenta_mst,estacion from ingreso where id = '" & Replace(lv1.Items(i).SubItems(6).Text(), "'", "''") & "' and cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    Else
                                        rst_eli.Open("select id,cuenta_mst from ingreso where id = '" & Replace(lv1.Items(i).SubItems(6).Text(), "'", "''") & "'  and cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    End If
                                Else
                                    If est_num_opr > 0 Then
                                        rst_eli.Open("select id,estacion from ingreso where id = '" & Replace(lv1.Items(i).SubItems(6).Text(), "'", "''") & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    Else
                                        ' With neither filter set, an item is dropped only when
                                        ' its id has disappeared from ingreso.
                                        rst_eli.Open("select id from ingreso where id = '" & Replace(lv1.Items(i).SubItems(6).Text(), "'", "''") & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    End If
                                End If
                                ' EOF right after Open means the query returned no row.
                                If rst_eli.EOF Then
                                    lv1.Items(i).Remove()
                                    i = i - 1
                                End If
                                ' The recordset is closed and cleared on each iteration, so the
                                ' catch below only closes one left open by a failing Open or
                                ' Remove.
                                rst_eli.Close()
                                rst_eli = Nothing
                            Next
                        End If
                    Catch ex As Exception
                        ' Err.Clear comes after cleanup here; either way the exception ends the
                        ' pass without reaching the caller.
                        If rst_eli IsNot Nothing Then
                            If rst_eli.State > 0 Then rst_eli.Close()
                            rst_eli = Nothing
                        End If
                        Err.Clear()
                    End Try
                Else
                    Del_rst_eli = New DELappendText_lv_ingreso_elim(AddressOf apendtext_elimina_lv)
                    form.Invoke(Del_rst_eli, New Object() {form, lv1, cliente})
                End If
            Catch ex As Exception
                Err.Clear()
            End Try
        End Sub
    End Module
End Namespace

Namespace delegates_vigilancia.lv_faltos
    ''' <summary>
    ''' Uses the same fill as the ingreso list, but from no_ingreso, with columns fecha, cliente,
    ''' turno, empresa, puesto and id. The id goes in column 5 and rows are drawn in cyan on
    ''' AliceBlue.
    ''' </summary>
    Public Module lv_faltos_agr
        Private Delegate Sub Delegate_lv_faltos_agr(ByVal form As Form, ByVal lv As ListView, ByVal cliente As ComboBox)
        Sub appendtext_agr_lv(ByVal form As Form, ByVal lv As ListView, ByVal cliente As ComboBox)
            Dim Del_rst_agr As Delegate_lv_faltos_agr
            Dim rst_agr As ADODB.Recordset
            Dim color1 As System.Drawing.Color
            Dim color2 As System.Drawing.Color
            Dim agrega As ListViewItem
            Dim indice As String
            Try
                If form Is Nothing OrElse form.IsDisposed Then Exit Sub
                If lv Is Nothing OrElse lv.IsDisposed Then Exit Sub
                If Not form.InvokeRequired Then
                    Try
                        rst_agr = New ADODB.Recordset
                        ' These are the same four filter combinations as the ingreso list, newest
                        ' fecha first.
                        If cliente.Text <> "" Then
                            If est_num_opr > 0 Then
                                rst_agr.Open("select * from no_ingreso where cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' and estacion = '" & est_num_opr & "' order by fecha desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Else
                                rst_agr.Open("select * from no_ingreso where cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' order by fecha desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            End If
                        Else
                            If est_num_opr > 0 Then
                                rst_agr.Open("select * from no_ingreso where estacion = '" & est_num_opr & "' order by fecha desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Else
                                rst_agr.Open("select * from no_ingreso order by fecha desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            End If
                        End If
                        Do While Not rst_agr.EOF()
                            indice = rst_agr.Fields("id").Value.ToString()
                            ' An empty list skips the search. Otherwise a row is added only when
                            ' no item holds its id in the id column.
                            If lv.Items.Count <= 0 OrElse Not lv.Items.Cast(Of ListViewItem)().Any(Function(x) x.SubItems(5).Text = indice) Then
                                color1 = Color.Cyan
                                color2 = Color.AliceBlue
                                agrega = lv.Items.Add(rst_agr.Fields("fecha").Value.ToString())
                                agrega.SubItems.Add(1).Text = rst_agr.Fields("cliente").Value.ToString()
                                agrega.SubItems.Add(2).Text = rst_agr.Fields("turno").Value.ToString()
                                agrega.SubItems.Add(3).Text = rst_agr.Fields("empresa").Value.ToString()
                                agrega.SubItems.Add(4).Text = rst_agr.Fields("puesto").Value.ToString()
                                ' Column 5 holds the id. The search above and this namespace's
                                ' elimina routine both compare against SubItems(5), so moving it
                                ' would break duplicate detection and removal.
                                agrega.SubItems.Add(5).Text = rst_agr.Fields("id").Value.ToString()
                                agrega.ForeColor = color1
                                agrega.BackColor = color2
                            End If
                            rst_agr.MoveNext()
                        Loop
                        rst_agr.Close()
                        rst_agr = Nothing
                    Catch ex As Exception
                        Err.Clear()
                        If rst_agr IsNot Nothing Then
                            If rst_agr.State > 0 Then rst_agr.Close()
                            rst_agr = Nothing
                        End If
                    End Try
                Else
                    Del_rst_agr = New Delegate_lv_faltos_agr(AddressOf appendtext_agr_lv)
                    form.Invoke(Del_rst_agr, New Object() {form, lv, cliente})
                End If
            Catch ex As Exception
                Err.Clear()
                Return
            End Try
        End Sub
    End Module

    ''' <summary>
    ''' Removal counterpart for the no_ingreso list, reading the id from column 5 with the same four
    ''' filter combinations as its add routine.
    ''' </summary>
    Public Module elimina_lv
        Dim rst_eli As ADODB.Recordset
        Private Delegate Sub DELappendText_lv_faltos_elim(ByVal form As Form, ByVal lv1 As ListView, ByVal cliente As ComboBox)
        Sub apendtext_elimina_lv(ByVal form As Form, ByVal lv1 As ListView, ByVal cliente As ComboBox)
            Dim Del_rst_eli As DELappendText_lv_faltos_elim
            Dim rst_eli As ADODB.Recordset
            Try
                If form Is Nothing OrElse form.IsDisposed Then Return
                If lv1 Is Nothing OrElse lv1.IsDisposed Then Return
                If Not form.InvokeRequired Then
                    Try
                        If lv1.Items.Count > 0 Then
                            Dim i As Integer = 0
                            ' Index walk with step-back on removal, as in the ingreso list.
                            For i = 0 To lv1.Items.Count - 1
                                If i >= lv1.Items.Count Then Exit For
                                rst_eli = New ADODB.Recordset
                                If cliente.Text <> "" Then
                                    If est_num_opr > 0 Then
                                        rst_eli.Open("select id,cuenta_mst, estacion from no_ingreso where id = '" & Replace(lv1.Items(i).SubItems(5).Text(), "'", "''") & "' and cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    Else
                                        rst_eli.Open("select id,cuenta_mst from no_ingreso where id = '" & Replace(lv1.Items(i).SubItems(5).Text(), "'", "''") & "' and cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    End If
                                Else
                                    If est_num_opr > 0 Then
                                        rst_eli.Open("select id, estacion from no_ingreso where id = '" & Replace(lv1.Items(i).SubItems(5).Text(), "'", "''") & "' and estacion = '" & est_num_opr & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    Else
                                        rst_eli.Open("select id from no_ingreso where id = '" & Replace(lv1.Items(i).SubItems(5).Text(), "'", "''") & "'", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    End If
                                End If
                                ' The item is removed when no no_ingreso row matches it under the
                                ' current filters.
                                If rst_eli.EOF Then
                                    lv1.Items(i).Remove()
                                    i = i - 1
                                End If
                                rst_eli.Close()
                                rst_eli = Nothing
                            Next
                        End If
                    Catch ex As Exception
                        If rst_eli IsNot Nothing Then
                            If rst_eli.State > 0 Then rst_eli.Close()
                            rst_eli = Nothing
                        End If
                        Err.Clear()
                    End Try
                Else
                    ' Re-enters on the UI thread through form.Invoke.
                    Del_rst_eli = New DELappendText_lv_faltos_elim(AddressOf apendtext_elimina_lv)
                    form.Invoke(Del_rst_eli, New Object() {form, lv1, cliente})
                End If
            Catch ex As Exception
                Err.Clear()
            End Try
        End Sub
    End Module
End Namespace

Namespace delegates_vigilancia.lv_reportes
    ''' <summary>
    ''' Fills a list from no_reportes with cliente in column 0, then empresa and puesto, and the id
    ''' in column 3, skipping ids already listed. Rows come ordered by cliente descending, not by
    ''' date.
    ''' </summary>
    Public Module lv_reportes_agr
        Private Delegate Sub Delegate_lv_reportess_agr(ByVal form As Form, ByVal lv As ListView, ByVal cliente As ComboBox)
        Sub appendtext_agr_lv(ByVal form As Form, ByVal lv As ListView, ByVal cliente As ComboBox)
            Dim Del_rst_agr As Delegate_lv_reportess_agr
            Dim rst_agr As ADODB.Recordset
            Dim color1 As System.Drawing.Color
            Dim color2 As System.Drawing.Color
            Dim agrega As ListViewItem
            Dim indice As String
            Try
                If form Is Nothing OrElse form.IsDisposed Then Exit Sub
                If lv Is Nothing OrElse lv.IsDisposed Then Exit Sub
                If Not form.InvokeRequired Then
                    Try
                        rst_agr = New ADODB.Recordset
                        If cliente.Text <> "" Then
                            If est_num_opr > 0 Then
                                ' The filters match the other lists: the last four characters of
                                ' the client text as cuenta_mst, and a positive est_num_opr as
                                ' estacion.
                                rst_agr.Open("select * from no_reportes where cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' and estacion = '" & est_num_opr & "' order by cliente desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Else
                                rst_agr.Open("select * from no_reportes where cuenta_mst = '" & Replace(Microsoft.VisualBasic.Right(cliente.Text, 4), "'", "''") & "' order by cliente desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            End If
                        Else
                            If est_num_opr > 0 Then
                                rst_agr.Open("select * from no_reportes where estacion = '" & est_num_opr & "' order by cliente desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            Else
                                rst_agr.Open("select * from no_reportes order by cliente desc", dbs_vigilancia, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                            End If
                        End If
                        Do While Not rst_agr.EOF()
                            indice = rst_agr.Fields("id").Value.ToString()
                            ' The duplicate check reads column 3, where the id is written below;
                            ' an empty list skips the search.
                            If lv.Items.Count <= 0 OrElse Not lv.Items.Cast(Of ListViewItem)().Any(Function(x) x.SubItems(3).Text = indice) Then
                                color1 = Color.Cyan
                                color2 = Color.AliceBlue
                                agrega = lv.Items.Add(rst_agr.Fields("cliente").Value.ToString())
                                agrega.SubItems.Add(1).Text = rst_agr.Fields("empresa").Value.ToString()
                                agrega.SubItems.Add(2).Text = rst_agr.Fields("puesto").Value.ToString()
                                agrega.SubItems.Add(3).Text = rst_agr.Fields("id").Value.ToString()
                                ' New rows get cyan text on AliceBlue.
                                agrega.ForeColor = color1
                                agrega.BackColor = color2
                            End If
                            rst_agr.MoveNext()
                        Loop
                        rst_agr.Close()
                        rst_agr = Nothing
                    Catch ex As Exception
                        Err.Clear()
                        If rst_agr IsNot Nothing Then
                            If rst_agr.State > 0 Then rst_agr.Close()
                            rst_agr = Nothing
                        End If
                    End Try
                Else
                    ' Off the UI thread the call is marshalled through form.Invoke.
                    Del_rst_agr = New Delegate_lv_reportess_agr(AddressOf appendtext_agr_lv)
                    form.Invoke(Del_rst_agr, New Object() {form, lv, cliente})
                End If
            Catch ex As Exception
                ' Errors from the guards or from Invoke are discarded.
                Err.Clear()
                Return
            End Try
        End Sub
    End Module
End Namespace
