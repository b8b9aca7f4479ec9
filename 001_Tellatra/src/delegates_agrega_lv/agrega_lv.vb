' Fills a WinForms ListView with rows from the temporales table and colours each row by its
' prioridad value. apendtext first moves onto the form's UI thread through Invoke, then queries up
' to 300 rows ordered by priority, filtered by colour and, when filtrar_evento is set, by tipo. A
' row is skipped if its indice is already shown in subitem 9 or any needed column is NULL;
' otherwise tipo_prio1 appends it with colours chosen by priority. texto_sql escapes each text
' value spliced into the SQL, and errors are cleared and swallowed rather than reported.
Imports System.IO.Ports
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports ADODB


Namespace delegates_agrega_lv
Namespace agrega_lv
Public Module agrega_lv
    ''' <summary>
    ''' Module-level, so one instance is shared by every call; apendtext assigns a fresh Recordset
    ''' to it at the start of each load.
    ''' </summary>
    Dim rst_99 As ADODB.Recordset

    ''' <summary>
    ''' Signature mirrors apendtext so the same routine can be queued onto the UI thread with its
    ''' original arguments.
    ''' </summary>
    Private Delegate Sub DELappendText(ByVal form As Form, ByVal lv1 As ListView, estacion As String)
    ''' <summary>
    ''' Appends to lv1 each qualifying temporales row it does not already show, matching estacion
    ''' against the color column; stale rows are removed separately by elimina_lv.apendtext.
    ''' </summary>
    Public Sub apendtext(ByVal form As Form, ByVal lv1 As ListView, estacion As String)
        Try
            ' A missing or disposed form or list ends the call quietly, since touching a disposed
            ' control would throw; the checks run again after the Invoke hop.
            If form Is Nothing Then Return
            If form.IsDisposed Then Return
            If lv1 Is Nothing Then Return
            If lv1.IsDisposed Then Return
            ' From a worker thread, Invoke blocks until the UI thread has run this same method, so
            ' the ListView is only changed on the thread that owns it.
            If form.InvokeRequired Then
                Dim d As New DELappendText(AddressOf apendtext)
                form.Invoke(d, New Object() {form, lv1, estacion})
            Else

                Try

                    rst_99 = New ADODB.Recordset

                        ' Three queries: with no event filter, a positive estacion limits by
                        ' colour and anything else loads all colours; with a filter, both tipo and
                        ' colour must match.
                        If filtrar_evento = "" Then
                        ' Val reads the leading number, so "3" gives 3 and filters on color '3',
                        ' while "abc" gives 0 and drops the colour condition.
                        If Val(estacion) > 0 Then
                            rst99.Open("select * from temporales where color = '" & texto_sql(estacion) & "' ORDER BY prioridad ASC limit 0,300", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                        Else
                            rst99.Open("select * from temporales  ORDER BY prioridad ASC limit 0,300", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                        End If
                        Else
                            ' Unlike the unfiltered branch, the colour condition is kept here
                            ' whatever the value of estacion.
                            rst99.Open("select * from temporales where tipo = '" & texto_sql(filtrar_evento) & "' and color = '" & texto_sql(estacion) & "' ORDER BY prioridad ASC limit 0,300", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                        End If
                    ' Rows arrive lowest prioridad first, so within one call they are appended in
                    ' that order, at most 300 rows per query.
                    Do Until rst99.EOF
                        ' indice is read before the NULL checks because it is the key for the
                        ' duplicate test below; a NULL indice converts to an empty string and the
                        ' row is skipped later anyway.
                        Dim frst_temporal As String = rst99.Fields("indice").Value.ToString
                        If lv1.Items.Count > 0 Then
                            ' Once the list holds 301 or more items the load stops at once,
                            ' closing the recordset; rows already added in this call stay.
                            If lv1.Items.Count > 300 Then
                                rst99.Close()
                                Exit Sub
                            End If
                            Dim lvit As ListViewItem = Nothing
                            ' Linear search of subitem 9, where tipo_prio1 stores indice; items
                            ' with fewer than ten subitems are never treated as matches. With
                            ' about 300 items this is about 300 comparisons per row.
                            For Each it As ListViewItem In lv1.Items
                                If it.SubItems.Count > 9 AndAlso it.SubItems(9).Text = frst_temporal Then lvit = it : Exit For
                            Next
                            ' A row whose indice is already listed is skipped, so repeated calls
                            ' add only new rows.
                            If Not lvit Is Nothing Then
                                GoTo l1 : Else : lvit = Nothing
                            End If
                        End If

                        ' A NULL in any of the twelve columns used below skips the row without
                        ' adding it.
                        If IsDBNull(rst99.Fields("hora").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("cuenta_mst").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("nom_cuenta").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("particion").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("num_part").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("prioridad").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("codigo").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("tipo").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("descripcion").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("receptor").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("linea").Value) Then GoTo l1
                        If IsDBNull(rst99.Fields("indice").Value) Then GoTo l1

                        ' The conversions run before tipo_prio1 is entered, so a value that CDate,
                        ' CInt or CLng cannot convert raises here and the row is dropped before
                        ' any item is created.
                        Try
                            tipo_prio1(CDate(rst99.Fields("hora").Value), CStr(rst99.Fields("cuenta_mst").Value), CStr(rst99.Fields("nom_cuenta").Value), CStr(rst99.Fields("particion").Value), CStr(rst99.Fields("num_part").Value), CInt(rst99.Fields("prioridad").Value), CStr(rst99.Fields("codigo").Value), CStr(rst99.Fields("tipo").Value), CStr(rst99.Fields("descripcion").Value), CLng(rst99.Fields("indice").Value), lv1, CStr(rst99.Fields("receptor").Value), CStr(rst99.Fields("linea").Value))
                        Catch ex As Exception
                            Err.Clear()
                        End Try
' Skipped and added rows both end here so the cursor advances; jumping past MoveNext would loop
' forever on the same row.
l1:
                        rst99.MoveNext()
                    Loop

                    rst99.Close()
                Catch ex2 As Exception
                    ' State above zero means the recordset is still open, so it is closed before
                    ' the error is discarded; the list keeps whatever was added before the
                    ' failure.
                    If rst99.State > 0 Then rst99.Close()
                    Err.Clear()
                End Try


            End If
        Catch ex3 As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a value for a single-quoted SQL literal: backslashes are doubled first, then single
    ''' quotes, so a\b becomes a\\b and it's becomes it''s.
    ''' </summary>
    Private Function texto_sql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Appends one ListView row for an event: the item text is the priority, and subitems 1 to 11
    ''' hold hora, cuenta_mst, nom_cuenta, particion, num_part, codigo, tipo, descripcion, indice,
    ''' receptor and linea in that order.
    ''' </summary>
    Private Function tipo_prio1(ByVal hora As Date, ByVal cuenta_mst As String, ByVal nom_cuenta As String, ByVal particion As String, ByVal num_part As String, ByVal prioridad As Integer, ByVal codigo As String, ByVal tipo As String, ByVal descripcion As String, ByVal indice As Long, ByVal lv1 As ListView, ByVal receptor As String, ByVal linea As String) As Boolean
        Try
            Dim bcolor As Color
            Dim color_letra As Color
            ' Priorities 1 to 9 all share this background and differ only in text colour.
            bcolor = Color.AliceBlue
            ' Select Case True runs the first Case whose condition is true; priorities outside 0
            ' to 9 match none, so such rows are not added at all.
            Select Case True
                Case prioridad = 1
                    color_letra = Color.Red
                    With lv1.Items.Add(prioridad.ToString)
                        ' Add appends the subitem and the number passed is only its temporary
                        ' text, overwritten at once; positions come from call order, which puts
                        ' indice at index 9 where apendtext and elimina_lv look for it.
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                        .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                Case prioridad = 2
                    color_letra = Color.Green
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                Case prioridad = 3
                    color_letra = Color.Orange
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                Case prioridad = 4
                    color_letra = Color.Blue
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                Case prioridad = 5
                    color_letra = Color.SlateBlue
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                Case prioridad = 6
                    color_letra = Color.Violet
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                Case prioridad = 7
                    color_letra = Color.OliveDrab
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                Case prioridad = 8
                    color_letra = Color.Gold
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                Case prioridad = 9
                    color_letra = Color.Gray
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .ForeColor = color_letra
                        .BackColor = bcolor
                    End With
                ' Priority 0 is the only case that changes the background, to black, and it leaves
                ' the text colour at the ListView default.
                Case prioridad = 0
                    bcolor = Color.Black
                    With lv1.Items.Add(prioridad.ToString)
                        .SubItems.Add(1).Text = Format(hora, "HH:mm:ss")
                        .SubItems.Add(2).Text = cuenta_mst
                        .SubItems.Add(3).Text = nom_cuenta
                        .SubItems.Add(4).Text = particion
                        .SubItems.Add(5).Text = num_part
                        .SubItems.Add(6).Text = codigo
                        .SubItems.Add(7).Text = tipo
                        .SubItems.Add(8).Text = descripcion
                        .SubItems.Add(9).Text = indice.ToString
                        .SubItems.Add(10).Text = receptor
                         .SubItems.Add(11).Text = linea
                        .BackColor = bcolor
                    End With
            End Select
        Catch ex As Exception
            ' Errors are discarded and the caller's loop goes on to the next row.
            Err.Clear()
        End Try
    End Function

End Module
End Namespace
End Namespace
