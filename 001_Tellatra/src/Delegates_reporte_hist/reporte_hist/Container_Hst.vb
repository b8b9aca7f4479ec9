Namespace Delegates_reporte_hist.reporte_hist
Module Container_hst
    ''' <summary>
    ''' Has the same parameters as appendText, so appendText can pass itself to Control.Invoke
    ''' through this delegate. The object array built in appendText must list all 17 arguments in
    ''' this exact order and count. If it does not, Invoke fails with a parameter mismatch, and the
    ''' outer Catch clears that error without any message.
    ''' </summary>
    Private Delegate Sub DELappendText(ByRef Frm As Form, _
                                   ByVal ComboBox1 As ComboBox, ByVal ComboBox2 As ComboBox, _
                                   ByVal ListBox1 As ListBox, ByVal ListBox2 As ListBox, _
                                   ByVal DateTimePicker1 As DateTimePicker, _
                                   ByVal DateTimePicker2 As DateTimePicker, _
                                   ByVal DateTimePicker3 As DateTimePicker, _
                                   ByVal DateTimePicker4 As DateTimePicker, _
                                   ByVal checkbox1 As CheckBox, ByVal checkbox2 As CheckBox, _
                                   ByVal SaveFileDialog1 As SaveFileDialog, _
                                   ByVal progressbar As ProgressBar, ByVal label_cta As Label, _
                                   ByVal radiobutton1 As RadioButton, ByVal radiobutton2 As RadioButton, _
                                   ByVal listview1 As ListView)

    ''' <summary>
    ''' Escapes a value that will be placed inside a single-quoted SQL literal. Each backslash is
    ''' doubled, then each single quote is doubled, so O'Neil\A becomes O''Neil\\A. A Nothing value
    ''' gives an empty literal instead of raising. Only quoted values go through this function; the
    ''' history table names and the numeric station filter are concatenated as they stand.
    ''' </summary>
    Private Function texto_sql(ByVal valor As String) As String
        If valor Is Nothing Then
            Return ""
        End If
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds the whole report. It first empties or creates reporte_hst in the hst_Tellatra
    ''' database. It then walks the chosen accounts and partitions, which it reads through dbs, and
    ''' calls one db_reports helper per partition, or per partition and event type when types are
    ''' selected in ListBox2. Last, it reads the table back and either writes it to Excel
    ''' (checkbox2) or shows it through DataReport. Most errors are cleared, so a failure can leave
    ''' a partial or empty report and show no message.
    ''' </summary>
    Public Sub appendText(ByRef Frm As Form, ByVal ComboBox1 As ComboBox, ByVal ComboBox2 As ComboBox, _
                      ByVal ListBox1 As ListBox, ByVal ListBox2 As ListBox, _
                      ByVal DateTimePicker1 As DateTimePicker, _
                      ByVal DateTimePicker2 As DateTimePicker, _
                      ByVal DateTimePicker3 As DateTimePicker, _
                      ByVal DateTimePicker4 As DateTimePicker, _
                      ByVal checkbox1 As CheckBox, ByVal checkbox2 As CheckBox, _
                      ByVal SaveFileDialog1 As SaveFileDialog, _
                      ByVal progressbar As ProgressBar, ByVal label_cta As Label, _
                      ByVal radiobutton1 As RadioButton, ByVal radiobutton2 As RadioButton, _
                      ByVal listview1 As ListView)
        ' Caption for the kind of selection, set in the UI language by each combo-box branch. No
        ' branch of the checked-list path assigns it, so there it reaches DataReport as Nothing.
        Dim tipo_cliente As String
        Dim rs As ADODB.Recordset
        Dim dbs_hist As ADODB.Connection = Nothing
        Try
            ' A missing or disposed form ends the call quietly. These checks come before
            ' InvokeRequired, so the code never tries to invoke on a control that is already gone.
            If Frm Is Nothing Then
                Return
            End If
            If Frm.IsDisposed Then
                Return
            End If
            ' When called from a worker thread, this re-enters the same method on the form's UI
            ' thread with the same arguments. Invoke blocks the caller until that run has
            ' finished. As a result, every control read and write below happens on the UI thread
            ' only.
            If Frm.InvokeRequired Then
                Dim d As New DELappendText(AddressOf appendText)
                Frm.Invoke(d, New Object() {Frm, ComboBox1, ComboBox2, ListBox1, ListBox2, DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, checkbox1, checkbox2, SaveFileDialog1, progressbar, label_cta, radiobutton1, radiobutton2, listview1})
            Else
                ' The wait cursor stays for the whole build. It is reset to Default after the
                ' filling loops and again at final, because the single-client branch can jump
                ' straight to final.
                Frm.Cursor = Cursors.WaitCursor
                ' w indexes the selected items of ListBox1 and ListBox2, and row indexes the
                ' ListView rows. cent_costos carries the client's cent_cost from cliente into each
                ' helper call.
                Dim w, row As Integer
                Dim cent_costos As String = ""
                Dim Rset, rs0, rs00 As ADODB.Recordset
                ' Two connections are involved. dbs is opened elsewhere and holds cliente,
                ' particiones and the group tables. dbs_hist holds the per-account history tables
                ' and the scratch table reporte_hst.
                dbs_hist = New ADODB.Connection
                ' All reading and writing of history depends on this connection. When carga_db
                ' returns False, no table is touched and control goes straight to closing
                ' dbs_hist.
                If carga_db(dbs_hist, "hst_Tellatra") Then
                    label_cta.Text = "DB-OK"
                    Try
                        ' Empties the scratch table so each report starts with no rows. On the
                        ' very first run the table does not exist yet, so the delete fails. That
                        ' error is cleared so that the CREATE below can build the table.
                        dbs_hist.Execute("delete from reporte_hst")
                    Catch ex As Exception
                        Err.Clear()
                    End Try

                    Try
                        ' Creates reporte_hst only when it is missing. Every column is nullable
                        ' varchar or text, so dates and times are stored as strings, and the final
                        ' ORDER BY compares them as text. The organizacion, recepcion and despacho
                        ' pairs are filled by the helpers from fecha/hora and fecha_d/hora_d.
                        dbs_hist.Execute("CREATE TABLE if not exists reporte_hst (" & _
                                         "fecha  varchar(25)  NULL," & _
                                         "hora  varchar(25)  NULL," & _
                                         "fecha_d  varchar(25)  NULL," & _
                                         "hora_d  varchar(25)  NULL," & _
                                         "nombre  varchar(255)  NULL," & _
                                         "particion  varchar(255)  NULL," & _
                                         "tipo  varchar(255)  NULL," & _
                                         "codigo  varchar(100)  NULL," & _
                                         "descripcion  varchar(255)  NULL," & _
                                         "comentario  text  NULL," & _
                                         "num_part  varchar(10)  NULL," & _
                                         "cuenta_mst  varchar(10)  NULL," & _
                                         "prioridad  varchar(10)  NULL," & _
                                         "fecha_organizacion  varchar(25)  NULL," & _
                                         "hora_organizacion varchar(25)  NULL," & _
                                         "fecha_recepcion  varchar(25)  NULL," & _
                                         "hora_recepcion  varchar(25)  NULL," & _
                                         "fecha_despacho  varchar(25)  NULL," & _
                                         "hora_despacho  varchar(25)  NULL," & _
                                         "hora_apertura1  varchar(25)  NULL," & _
                                         "hora_apertura2  varchar(25)  NULL," & _
                                         "hora_cierre1  varchar(25)  NULL," & _
                                         "hora_cierre2  varchar(25)  NULL," & _
                                         "centro_costos  varchar(100)  NULL," & _
                                         "opr  varchar(255)  NULL," & _
                                         "id varchar(10) null," & _
                                         "linea  varchar(10)  NULL," & _
                                         "grupo  varchar(100)  NULL," & _
                                         "receptor  varchar(10)  NULL," & _
                                         "clacificar  varchar(255)  NULL" & _
                                         ")")
                    Catch ex As Exception
                        ' If the CREATE fails, the error is cleared and the inserts below are
                        ' still attempted. Each insert then fails inside its own helper.
                        Err.Clear()
                    End Try

                    ' radiobutton1 selects accounts through the combo boxes; radiobutton2 selects
                    ' them through the checked rows of listview1. If neither is checked, nothing
                    ' is inserted, the read-back finds an empty table, and no file or report is
                    ' produced.
                    If radiobutton1.Checked Then

                        ' Select Case True runs the first Case whose condition is True. Both
                        ' combos empty means all clients; only ComboBox1 filled means a group;
                        ' only ComboBox2 filled means one client. If both combos are filled, no
                        ' Case matches, reporte_hst stays empty and nothing is shown.
                        Select Case True
                            Case ComboBox1.Text = "" And ComboBox2.Text = ""
                                If idioma = "English" Then
                                    tipo_cliente = "ALL CLIENT"
                                Else
                                    tipo_cliente = "TODOS LOS CLIENTES"
                                End If
                                Try
                                    rs0 = New ADODB.Recordset
                                    ' When var_estacion is above 0, only that station's clients
                                    ' are used. The same filter is applied to the count and to the
                                    ' account list, so the progress bar's Maximum equals the
                                    ' number of loop steps.
                                    If var_estacion > 0 Then
                                        rs0 = dbs.Execute("SELECT Count(*) as Total_Filas FROM cliente where estacion = " & var_estacion, , ADODB.CommandTypeEnum.adCmdText)
                                    Else
                                        rs0 = dbs.Execute("SELECT Count(*) as Total_Filas FROM cliente", , ADODB.CommandTypeEnum.adCmdText)
                                    End If
                                    ' Val turns the count text into a number, and an empty or
                                    ' non-numeric value gives 0. The bar then advances once per
                                    ' client below, so with 250 clients it ends at 250 of 250.
                                    progressbar.Maximum = Val(rs0.Fields("total_filas").Value.ToString)
                                    progressbar.Value = 0
                                    rs0.Close()
                                    rs0 = Nothing

                                    Rset = New ADODB.Recordset
                                    If var_estacion > 0 Then
                                        Rset.Open("select cuenta,cent_cost,estacion from cliente where estacion = " & var_estacion & " order by cuenta asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    Else
                                        Rset.Open("select cuenta,cent_cost from cliente order by cuenta asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    End If

                                    ' For each client, this reads its cost centre, then reads
                                    ' every partition of its account from particiones. It copies
                                    ' the matching history rows of each partition into
                                    ' reporte_hst.
                                    Do While Not Rset.EOF
                                        progressbar.Value += 1
                                        label_cta.Text = Rset.Fields("cuenta").Value.ToString
                                        cent_costos = ""
                                        ' A NULL or empty cent_cost leaves cent_costos at "". The
                                        ' value is reset first, so one client's cost centre never
                                        ' carries over to the next.
                                        If IsDBNull(Rset.Fields("cent_cost").Value) = False Then
                                            If Rset.Fields("cent_cost").Value.ToString <> "" Then
                                                cent_costos = Rset.Fields("cent_cost").Value.ToString
                                            End If
                                        End If
                                        ' With event types selected in ListBox2, there is one
                                        ' type-filtered insert per partition per type
                                        ' (db_reports). With no types selected, there is one
                                        ' unfiltered insert per partition (db_reports1). For
                                        ' example, an account with 2 partitions and 3 selected
                                        ' types gets 6 inserts.
                                        Select Case True
                                            Case ListBox2.SelectedItems.Count > 0
                                                Try
                                                    rs00 = New ADODB.Recordset
                                                    ' The client's cuenta is matched against
                                                    ' particiones.cuenta_mst. An account with no
                                                    ' partition rows adds nothing to the report.
                                                    rs00.Open("select cuenta_mst,num_part From particiones where cuenta_mst = '" & texto_sql(Rset.Fields("cuenta").Value.ToString) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                    Do While Not rs00.EOF
                                                        ' Each selected ListBox2 item is passed as seleccion
                                                        ' and compared with the history table's tipo column.
                                                        ' The item's text must therefore equal the stored
                                                        ' type exactly, or that type adds no rows.
                                                        For w = 0 To ListBox2.SelectedItems.Count - 1
                                                            'Guardar los datos 
                                                            db_reports(rs00.Fields("cuenta_mst").Value.ToString, rs00.Fields("num_part").Value.ToString, _
                                                                       "", _
                                                                       ListBox2.SelectedItems(w), _
                                                                       DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, _
                                                                       checkbox2, cent_costos, dbs_hist)
                                                        Next
                                                        rs00.MoveNext()
                                                    Loop
                                                    rs00.Close()
                                                    rs00 = Nothing
                                                Catch ex As Exception
                                                    ' An error while reading this client's partitions is
                                                    ' cleared here. Only the current client is affected,
                                                    ' and the outer loop goes on with the next cuenta.
                                                    Err.Clear()
                                                End Try
                                            ' Written as the complement of the Case above, so
                                            ' exactly one of the two Cases runs for every client.
                                            Case ListBox2.SelectedItems.Count = 0
                                                Try
                                                    rs00 = New ADODB.Recordset

                                                    rs00.Open("select cuenta_mst,num_part From particiones where cuenta_mst = '" & texto_sql(Rset.Fields("cuenta").Value.ToString) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                    Do While Not rs00.EOF
                                                        db_reports1(rs00.Fields("cuenta_mst").Value.ToString, rs00.Fields("num_part").Value.ToString, _
                                                                    "", _
                                                                    DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, _
                                                                    checkbox2, cent_costos, dbs_hist)
                                                        rs00.MoveNext()
                                                    Loop
                                                    rs00.Close()
                                                    rs00 = Nothing
                                                Catch ex As Exception
                                                    Err.Clear()
                                                End Try
                                        End Select
                                        Rset.MoveNext()
                                    Loop
                                    Rset.Close()
                                    Rset = Nothing

                                Catch ex As Exception
                                    ' An error in the count or the client list ends the
                                    ' all-clients walk at that point. The client list is closed,
                                    ' a message is shown and no partial report is produced.
                                    If Rset IsNot Nothing AndAlso Rset.State > 0 Then
                                        Rset.Close()
                                    End If
                                    Rset = Nothing
                                    Err.Clear()
                                    If idioma = "English" Then
                                        MsgBox("Error reading the clients, the report is incomplete", MsgBoxStyle.Exclamation)
                                    Else
                                        MsgBox("Error al leer los clientes, el reporte está incompleto", MsgBoxStyle.Exclamation)
                                    End If
                                    GoTo final
                                End Try

                            ' Group path. The bar's Maximum is the count of all clients, with no
                            ' station filter, but the bar advances once per group member. It
                            ' therefore normally stops short of full.
                            Case ComboBox1.Text <> "" And ComboBox2.Text = ""
                                If idioma = "English" Then
                                    tipo_cliente = "GROUP"
                                Else
                                    tipo_cliente = "GRUPO"
                                End If
                                rs0 = New ADODB.Recordset
                                rs0 = dbs.Execute("SELECT Count(*) as Total_Filas FROM cliente", , ADODB.CommandTypeEnum.adCmdText)
                                progressbar.Maximum = Val(rs0.Fields("total_filas").Value.ToString)
                                progressbar.Value = 0
                                rs0.Close()
                                rs0 = Nothing

                                Dim Rsetw As New ADODB.Recordset
                                ' Joins grupos to grupos1 by the group id and lists every member
                                ' account of the group named in ComboBox1. A name that matches no
                                ' group gives an empty loop and an empty report. Each member's
                                ' group nombre is handed to the helpers as grupo.
                                Rsetw.Open("select grupos1.cuenta_mst,grupos1.id_grupo,grupos.id, grupos.nombre " & _
                                           " from grupos1, grupos  where grupos.nombre = '" & texto_sql(ComboBox1.Text) & "' and grupos.id = grupos1.id_grupo", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                Do While Not Rsetw.EOF

                                    progressbar.Value += 1
                                    label_cta.Text = Rsetw.Fields("cuenta_mst").Value.ToString

                                    Try
                                        Rset = New ADODB.Recordset
                                        If var_estacion > 0 Then
                                            ' Looks up the member in cliente, with the station
                                            ' filter when var_estacion is above 0. A member
                                            ' outside the station, or missing from cliente, is
                                            ' skipped without error.
                                            Rset.Open("select cuenta,cent_cost,estacion from cliente where cuenta = '" & texto_sql(Rsetw.Fields("cuenta_mst").Value.ToString) & "' and estacion = " & var_estacion & " order by cuenta asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                        Else
                                            Rset.Open("select cuenta,cent_cost from cliente where cuenta = '" & texto_sql(Rsetw.Fields("cuenta_mst").Value.ToString) & "' order by cuenta asc", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                        End If

                                        Do While Not Rset.EOF

                                            ' The cost centre is reset for each cliente row. A
                                            ' member with a NULL or empty cent_cost therefore
                                            ' passes "".
                                            cent_costos = ""
                                            If IsDBNull(Rset.Fields("cent_cost").Value) = False Then
                                                If Rset.Fields("cent_cost").Value.ToString <> "" Then
                                                    cent_costos = Rset.Fields("cent_cost").Value.ToString
                                                End If
                                            End If
                                            Select Case True
                                                ' Same split as in the all-clients path: db_reports
                                                ' once per partition per selected type, or
                                                ' db_reports1 once per partition.
                                                Case ListBox2.SelectedItems.Count > 0
                                                    Try
                                                        rs00 = New ADODB.Recordset
                                                        rs00.Open("select cuenta_mst,num_part From particiones where cuenta_mst = '" & texto_sql(Rset.Fields("cuenta").Value.ToString) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                        Do While Not rs00.EOF
                                                            For w = 0 To ListBox2.SelectedItems.Count - 1

                                                                'Guardar los datos 
                                                                db_reports(rs00.Fields("cuenta_mst").Value.ToString, rs00.Fields("num_part").Value.ToString, _
                                                                           Rsetw.Fields("nombre").Value.ToString, _
                                                                           ListBox2.SelectedItems(w), _
                                                                           DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, _
                                                                           checkbox2, cent_costos, dbs_hist)
                                                            Next
                                                            rs00.MoveNext()
                                                        Loop
                                                        rs00.Close()
                                                        rs00 = Nothing
                                                    Catch ex As Exception
                                                        Err.Clear()
                                                    End Try

                                                Case ListBox2.SelectedItems.Count = 0
                                                    Try
                                                        rs00 = New ADODB.Recordset
                                                        rs00.Open("select cuenta_mst,num_part From particiones where cuenta_mst = '" & texto_sql(Rset.Fields("cuenta").Value.ToString) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                        Do While Not rs00.EOF

                                                            db_reports1(rs00.Fields("cuenta_mst").Value.ToString, rs00.Fields("num_part").Value.ToString, _
                                                                        Rsetw.Fields("nombre").Value.ToString, _
                                                                        DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, _
                                                                        checkbox2, cent_costos, dbs_hist)
                                                            rs00.MoveNext()
                                                        Loop
                                                        rs00.Close()
                                                        rs00 = Nothing
                                                    Catch ex As Exception
                                                        Err.Clear()
                                                    End Try

                                            End Select
                                            Rset.MoveNext()
                                        Loop
                                        Rset.Close()
                                        Rset = Nothing

                                    Catch ex As Exception
                                        ' An error for one member is cleared and the walk moves to
                                        ' the next member of the group.
                                        Err.Clear()
                                    End Try

                                    Rsetw.MoveNext()
                                Loop
                                Rsetw.Close()

                            ' Single-client path. The account is fixed by ComboBox2, and the
                            ' partitions to include must be picked in ListBox1.
                            Case ComboBox2.Text <> "" And ComboBox1.Text = ""

                                Dim Rset2 As New ADODB.Recordset
                                If idioma = "English" Then
                                    tipo_cliente = "CLIENT"
                                Else
                                    tipo_cliente = "CLIENTE"
                                End If
                                ComboBox1.Text = ""

                                ' At least one partition is required here. With none selected, a
                                ' warning is shown and GoTo jumps to final, which skips the
                                ' inserts and the report.
                                If ListBox1.SelectedItems.Count = 0 Then
                                    If idioma = "English" Then
                                        MsgBox("Choose One or More Partitions", MsgBoxStyle.Exclamation)
                                    Else
                                        MsgBox("Elija una o varias Particiones", MsgBoxStyle.Exclamation)
                                    End If
                                    GoTo final
                                End If

                                Select Case True
                                    Case ListBox2.SelectedItems.Count > 0
                                        Try

                                            For w = 0 To ListBox1.SelectedItems.Count - 1
                                                Try
                                                    rs00 = New ADODB.Recordset
                                                    ' The account is the last four characters of
                                                    ' ComboBox2, and the partition is the first three
                                                    ' characters of the ListBox1 item. For example,
                                                    ' Store 1234 gives 1234 and 001 Main door gives 001,
                                                    ' so longer numbers are cut at those widths.
                                                    rs00.Open("select cuenta_mst,num_part,nom_cuenta From particiones where cuenta_mst = '" & texto_sql(Right(ComboBox2.Text, 4)) & "' and num_part = '" & texto_sql(Left(ListBox1.SelectedItems(w), 3)) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                    ' A selected partition that is not found for this
                                                    ' account is skipped, and only the rs00 close below
                                                    ' runs.
                                                    If rs00.EOF = False Then
                                                        ' Rset2 is a single Recordset reused for every
                                                        ' selected partition. It is closed right after each
                                                        ' read because an open ADODB Recordset cannot be
                                                        ' opened again. A NULL cent_cost becomes "" through
                                                        ' ToString.
                                                        Rset2.Open("select cuenta,cent_cost From cliente where cuenta = '" & texto_sql(Right(ComboBox2.Text, 4)) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                        If Rset2.EOF = False Then
                                                            cent_costos = Rset2.Fields("cent_cost").Value.ToString
                                                        End If
                                                        Rset2.Close()
                                                        Dim nombre1 As String = rs00.Fields("cuenta_mst").Value.ToString
                                                        Dim nombre2 As String = rs00.Fields("nom_cuenta").Value.ToString
                                                        ' For each found partition, db_reports2 is called
                                                        ' once per selected event type. Unlike db_reports,
                                                        ' this insert does not carry linea, receptor or
                                                        ' centro_costos into reporte_hst.
                                                        For u As Integer = 0 To ListBox2.SelectedItems.Count - 1
                                                            'Guardar los datos 
                                                            db_reports2(rs00.Fields("cuenta_mst").Value.ToString, rs00.Fields("num_part").Value.ToString, _
                                                                       ListBox2.SelectedItems(u), _
                                                                       DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, _
                                                                       checkbox2, cent_costos, dbs_hist)
                                                        Next
                                                    End If
                                                    rs00.Close()
                                                    rs00 = Nothing
                                                Catch ex As Exception
                                                    ' An error on one selected partition is cleared and
                                                    ' the loop goes on with the next ListBox1 item.
                                                    Err.Clear()
                                                End Try
                                            Next


                                        Catch ex As Exception
                                            Err.Clear()
                                        End Try

                                    Case ListBox2.SelectedItems.Count = 0
                                        Try

                                            For w = 0 To ListBox1.SelectedItems.Count - 1
                                                Dim resp As String = ListBox1.SelectedItems(w)
                                                Try
                                                    rs00 = New ADODB.Recordset
                                                    rs00.Open("select cuenta_mst,nom_cuenta,num_part From particiones where cuenta_mst = '" & texto_sql(Right(ComboBox2.Text, 4)) & "' and num_part = '" & texto_sql(Left(ListBox1.SelectedItems(w), 3)) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                    ' When the partition exists, all its events in the
                                                    ' date and time range are copied, whatever their
                                                    ' type, through db_reports3.
                                                    If rs00.EOF = False Then
                                                        Rset2.Open("select cuenta,cent_cost From cliente where cuenta = '" & texto_sql(Right(ComboBox2.Text, 4)) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                        If Rset2.EOF = False Then
                                                            cent_costos = Rset2.Fields("cent_cost").Value.ToString
                                                        End If
                                                        Rset2.Close()
                                                        Dim g1 As String = rs00.Fields("cuenta_mst").Value.ToString
                                                        Dim h1 As String = rs00.Fields("nom_cuenta").Value.ToString
                                                        'Guardar los datos 
                                                        db_reports3(rs00.Fields("cuenta_mst").Value.ToString, rs00.Fields("num_part").Value.ToString, _
                                                                   DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, _
                                                                   checkbox2, cent_costos, dbs_hist)
                                                    End If
                                                    rs00.Close()
                                                    rs00 = Nothing
                                                Catch ex As Exception
                                                    Err.Clear()
                                                End Try
                                            Next
                                        Catch ex As Exception
                                            Err.Clear()
                                        End Try

                                End Select

                        End Select   'FIN DE LISTA DE RADIO BUTTON DE TODOS LOS CLIENTES, GRUPOS Y CLIENTES

                    ElseIf radiobutton2.Checked Then
                        ' Checked-list path. Each checked row's Text is the account, and its third
                        ' column (SubItems(2)) is the partition number. Unchecked rows are
                        ' ignored, and a row with no matching particiones entry adds nothing.
                        If listview1.Items.Count > 0 Then
                            For row = 0 To listview1.Items.Count - 1
                                If listview1.Items.Item(row).Checked = True Then
                                    cent_costos = ""
                                    Dim rs_cent_cost As New ADODB.Recordset
                                    ' cent_costos is reset and read again for every checked row,
                                    ' so each account gets its own cost centre, or "" when it has
                                    ' none in cliente.
                                    rs_cent_cost.Open("select cuenta,cent_cost From cliente where cuenta = '" & texto_sql(listview1.Items.Item(row).Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                    If rs_cent_cost.EOF = False Then
                                        cent_costos = rs_cent_cost.Fields("cent_cost").Value.ToString
                                    End If
                                    rs_cent_cost.Close()
                                    rs_cent_cost = Nothing

                                    Select Case True
                                        Case ListBox2.SelectedItems.Count > 0
                                            Try
                                                Dim rs1 As New ADODB.Recordset
                                                ' Matches exactly one partition of the account. Each
                                                ' checked row therefore adds that partition's events
                                                ' only: once per selected type through db_reports2,
                                                ' or untyped through db_reports3.
                                                rs1.Open("select cuenta_mst,num_part,nom_cuenta From particiones where cuenta_mst = '" & texto_sql(listview1.Items.Item(row).Text) & "' and num_part = '" & texto_sql(listview1.Items.Item(row).SubItems(2).Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                If rs1.EOF = False Then
                                                    Dim nombre1 As String = rs1.Fields("cuenta_mst").Value.ToString
                                                    Dim nombre2 As String = rs1.Fields("nom_cuenta").Value.ToString
                                                    For w = 0 To ListBox2.SelectedItems.Count - 1
                                                        'Guardar los datos 
                                                        db_reports2(rs1.Fields("cuenta_mst").Value.ToString, rs1.Fields("num_part").Value.ToString, _
                                                                   ListBox2.SelectedItems(w), _
                                                                   DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, _
                                                                   checkbox2, cent_costos, dbs_hist)
                                                    Next
                                                End If
                                                rs1.Close()
                                                rs1 = Nothing
                                            Catch ex As Exception
                                                ' An error on one row is cleared and the loop moves
                                                ' to the next row of listview1.
                                                Err.Clear()
                                            End Try

                                        Case ListBox2.SelectedItems.Count = 0
                                            Try

                                                Dim rs1 As New ADODB.Recordset
                                                rs1.Open("select cuenta_mst,nom_cuenta,num_part From particiones where cuenta_mst = '" & texto_sql(listview1.Items.Item(row).Text) & "' and num_part = '" & texto_sql(listview1.Items.Item(row).SubItems(2).Text) & "'", dbs, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
                                                If rs1.EOF = False Then
                                                    Dim g1 As String = rs1.Fields("cuenta_mst").Value.ToString
                                                    Dim h1 As String = rs1.Fields("nom_cuenta").Value.ToString
                                                    'Guardar los datos 
                                                    db_reports3(rs1.Fields("cuenta_mst").Value.ToString, rs1.Fields("num_part").Value.ToString, _
                                                               DateTimePicker1, DateTimePicker2, DateTimePicker3, DateTimePicker4, _
                                                               checkbox2, cent_costos, dbs_hist)
                                                End If
                                                rs1.Close()
                                                rs1 = Nothing
                                            Catch ex As Exception
                                                Err.Clear()
                                            End Try

                                    End Select
                                End If
                            Next
                        End If
                    End If
                    ' Filling is finished, so the cursor goes back to normal before the save
                    ' dialog or the report window can appear.
                    Frm.Cursor = Cursors.Default
                    rs = New ADODB.Recordset
                    ' A client-side cursor fetches the whole result, so it can be walked by
                    ' reporte_excel or copied row by row into the report's DataSet.
                    rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                    rs.CursorType = ADODB.CursorTypeEnum.adOpenDynamic
                    rs.LockType = ADODB.LockTypeEnum.adLockReadOnly
                    ' Orders the rows by account, then partition, then newest first.
                    ' fecha_organizacion and hora_organizacion hold copies of each event's fecha
                    ' and hora, compared as text.
                    rs.Open("select * from reporte_hst order by cuenta_mst asc,num_part asc,fecha_organizacion DESC,hora_organizacion DESC", dbs_hist)
                    ' If the table is empty, because nothing matched or no branch ran, no file or
                    ' report is produced and no message is shown in either output mode.
                    If rs.EOF = False Then
                        ' checkbox2 chooses the Excel file. Otherwise the rows go to the report
                        ' window through DataReport, where checkbox1 chooses the layout.
                        If checkbox2.Checked = True Then
                            Try
                                If idioma = "English" Then
                                    SaveFileDialog1.Filter = "Exel File xls|*.xls"
                                    SaveFileDialog1.Title = "Save as"
                                Else
                                    SaveFileDialog1.Filter = "Archivo de Exel xls|*.xls"
                                    SaveFileDialog1.Title = "Guardar Como"
                                End If
                                ' A cancelled dialog or an empty name gives a warning, and any
                                ' other name goes to reporte_excel with the open recordset.
                                If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                                    reporte_excel(rs, SaveFileDialog1.FileName)
                                Else
                                    If idioma = "English" Then
                                        MsgBox("No File Selected", MsgBoxStyle.Exclamation)
                                    Else
                                        MsgBox("No se Seleccionó ningún Archivo", MsgBoxStyle.Exclamation)
                                    End If
                                End If
                            Catch ex As Exception
                                Err.Clear()
                            End Try
                        Else
                            Try
                                ' Loads the ADODB recordset into the reportviewer DataSet as table
                                ' rpt_historia, each row's fields going into the columns of the
                                ' same name. carga_logo runs first on the same
                                ' DataSet.
                                Dim reportviewerds As New reportviewer
                                carga_logo(reportviewerds)
                                Dim dt As DataTable = reportviewerds.Tables("rpt_historia")
                                Do Until rs.EOF
                                    Dim fila As DataRow = dt.NewRow()
                                    For Each campo As ADODB.Field In rs.Fields
                                        If dt.Columns.Contains(campo.Name) Then fila(campo.Name) = campo.Value
                                    Next
                                    dt.Rows.Add(fila)
                                    rs.MoveNext()
                                Loop
                                ' The DataTable is passed along with its DataSet, so DataReport
                                ' can check the row count and hand the whole DataSet to the report
                                ' form.
                                DataReport(reportviewerds, dt, tipo_cliente, checkbox1, ComboBox1)
                            Catch ex As Exception
                                Err.Clear()
                            End Try
                        End If
                    End If
' Reached after the normal path and also by the GoTo from the single-client branch. In that case
' rs has never been assigned, which is why it is tested for Nothing before closing. A State above
' 0 means the recordset is open.
final:
                    If rs IsNot Nothing Then
                        If rs.State > 0 Then
                            rs.Close()
                        End If
                        rs = Nothing
                    End If
                    Frm.Cursor = Cursors.Default
                End If
                ' Runs whether or not carga_db succeeded, so the history connection is closed on
                ' every path that reaches this point.
                dbs_hist.Close()
                dbs_hist = Nothing
            End If
        Catch ex As Exception
            If dbs_hist IsNot Nothing Then
                If dbs_hist.State > 0 Then
                    dbs_hist.Close()
                End If
                dbs_hist = Nothing
                Frm.Cursor = Cursors.Default
            End If
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Copies one partition's events of one event type, within the date and time range, from the
    ''' account's own history table into reporte_hst. The table name is t_ + account + historia, so
    ''' account 1234 reads t_1234historia. First it adds, one ALTER per column, each column the
    ''' insert reads. Each ALTER has its own Try, so a failure such as a column that already exists
    ''' is cleared and the next one still runs.
    ''' </summary>
    Private Sub db_reports(ByVal cuenta_mst As String, ByVal num_part As String, _
                           ByVal grupo As String, ByVal seleccion As String, _
                           ByVal DateTimePicker1 As DateTimePicker, _
                           ByVal DateTimePicker2 As DateTimePicker, _
                           ByVal DateTimePicker3 As DateTimePicker, _
                           ByVal DateTimePicker4 As DateTimePicker, _
                           ByVal checkbox2 As CheckBox, ByVal centro_costos As String, _
                           ByVal dbs_ado As ADODB.Connection)

        Try
            ' cuenta_mst is concatenated into the table name exactly as received from particiones
            ' or the caller. The history table for every account must follow the
            ' t_<cuenta>historia naming.
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add clacificar varchar(255) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_organizacion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_organizacion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_recepcion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_recepcion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_apertura1 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_despacho varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_despacho varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_apertura2 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_cierre1 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_cierre2 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            Dim time1 As Date = FormatDateTime("00:00:00", DateFormat.LongTime)

            ' The dates are formatted as yyyy-MM-dd and the times as HH:mm:ss. These zero-padded
            ' forms make text comparison match time order, provided that fecha and hora are stored
            ' in the same forms.
            Dim desde_fecha As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
            Dim hasta_fecha As String = Format(DateTimePicker2.Value, "yyyy-MM-dd")
            Dim desde_hora As String = Format(DateTimePicker3.Value, "HH:mm:ss")
            Dim hasta_hora As String = Format(DateTimePicker4.Value, "HH:mm:ss")

            'Guardar los datos 
            dbs_ado.Execute("insert into reporte_hst " & _
                            "(fecha, hora, fecha_d, hora_d, nombre, particion, tipo, codigo, descripcion, comentario, num_part, cuenta_mst, prioridad,fecha_organizacion,hora_organizacion,fecha_recepcion,hora_recepcion,fecha_despacho,hora_despacho, hora_apertura1, hora_apertura2, hora_cierre1, hora_cierre2, opr,linea,receptor,centro_costos,grupo) " & _
                            "Select fecha,hora,fecha_d,hora_d,nombre,particion,tipo,codigo,descripcion,comentario,num_part,cuenta_mst,prioridad, " & _
                            "fecha, hora, fecha, hora, fecha_d, hora_d,hora_apertura1,hora_apertura2,hora_cierre1,hora_cierre2,opr,linea,receptor,centro_costos,'" & texto_sql(grupo) & "' " & _
                            " from t_" & cuenta_mst & "historia where cuenta_mst = '" & texto_sql(cuenta_mst) & "' and num_part = '" & texto_sql(num_part) & _
                            "' and tipo = '" & texto_sql(seleccion) & _
                            "' and concat(fecha,' ',hora) between concat('" & desde_fecha & "',' ','" & desde_hora & "') and concat('" & hasta_fecha & "',' ','" & hasta_hora & "') order by fecha, hora, cuenta_mst, num_part asc")
        Catch ex As Exception
            ' A failed insert, for example because t_<cuenta>historia does not exist, is cleared.
            ' That partition and type then add no rows, and the caller goes on.
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Same as db_reports but with no tipo filter, so every event of the partition in the range is
    ''' copied. This insert does not copy linea, receptor or centro_costos.
    ''' </summary>
    Private Sub db_reports1(ByVal cuenta_mst As String, ByVal num_part As String, _
                            ByVal grupo As String, _
                            ByVal DateTimePicker1 As DateTimePicker, _
                            ByVal DateTimePicker2 As DateTimePicker, _
                            ByVal DateTimePicker3 As DateTimePicker, _
                            ByVal DateTimePicker4 As DateTimePicker, _
                            ByVal checkbox2 As CheckBox, ByVal centro_costos As String, _
                            ByVal dbs_ado As ADODB.Connection)

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add clacificar varchar(255) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_organizacion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_organizacion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_recepcion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_recepcion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_apertura1 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_despacho varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_despacho varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_apertura2 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_cierre1 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_cierre2 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            Dim time1 As Date = FormatDateTime("00:00:00", DateFormat.LongTime)

            ' Same formats and the same continuous span as in db_reports. Both bounds are
            ' inclusive, because BETWEEN includes its ends.
            Dim desde_fecha As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
            Dim hasta_fecha As String = Format(DateTimePicker2.Value, "yyyy-MM-dd")
            Dim desde_hora As String = Format(DateTimePicker3.Value, "HH:mm:ss")
            Dim hasta_hora As String = Format(DateTimePicker4.Value, "HH:mm:ss")

            'Guardar los datos 
            dbs_ado.Execute("insert into reporte_hst(fecha,hora,fecha_d,hora_d,nombre,particion,tipo,codigo,descripcion," & _
                       "comentario,num_part,cuenta_mst,prioridad,fecha_organizacion,hora_organizacion,fecha_recepcion,hora_recepcion,fecha_despacho," & _
                            "hora_despacho,hora_apertura1,hora_apertura2,hora_cierre1,hora_cierre2,opr,grupo) " & _
                            "select fecha,hora,fecha_d,hora_d,nombre,particion,tipo,codigo,descripcion,comentario,num_part,cuenta_mst,prioridad, " & _
                            "fecha, hora, fecha, hora, fecha_d, hora_d,hora_apertura1,hora_apertura2,hora_cierre1,hora_cierre2,opr,'" & texto_sql(grupo) & "'" & _
                            " from t_" & cuenta_mst & "historia where cuenta_mst = '" & texto_sql(cuenta_mst) & "' and num_part ='" & texto_sql(num_part) & _
                      "' and concat(fecha,' ',hora) between concat('" & desde_fecha & "',' ','" & desde_hora & "') and concat('" & hasta_fecha & "',' ','" & hasta_hora & "') order by fecha, hora, cuenta_mst, num_part asc")

        Catch ex As Exception
            ' Any failure of the insert is cleared, leaving this partition without rows in the
            ' report.
            Err.Clear()
        End Try

    End Sub


    ''' <summary>
    ''' Copies one partition's events of one type, like db_reports, but the insert stops at opr and
    ''' does not copy linea, receptor or centro_costos. It is used by the single-client and
    ''' checked-list paths.
    ''' </summary>
    Private Sub db_reports2(ByVal cuenta_mst As String, ByVal num_part As String, _
                            ByVal seleccion As String, _
                           ByVal DateTimePicker1 As DateTimePicker, _
                           ByVal DateTimePicker2 As DateTimePicker, _
                           ByVal DateTimePicker3 As DateTimePicker, _
                           ByVal DateTimePicker4 As DateTimePicker, _
                           ByVal checkbox2 As CheckBox, ByVal centro_costos As String, _
                           ByVal dbs_ado As ADODB.Connection)

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add clacificar varchar(255) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_organizacion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_organizacion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_recepcion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_recepcion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_apertura1 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_despacho varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_despacho varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_apertura2 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_cierre1 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_cierre2 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            Dim time1 As Date = FormatDateTime("00:00:00", DateFormat.LongTime)

            ' The four pickers give the start date, end date, start time and end time. The start
            ' date is combined with the start time, and the end date with the end time.
            Dim desde_fecha As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
            Dim hasta_fecha As String = Format(DateTimePicker2.Value, "yyyy-MM-dd")
            Dim desde_hora As String = Format(DateTimePicker3.Value, "HH:mm:ss")
            Dim hasta_hora As String = Format(DateTimePicker4.Value, "HH:mm:ss")

            'Guardar los datos 
            dbs_ado.Execute("insert into reporte_hst(fecha, hora, fecha_d, hora_d, nombre, particion, tipo, codigo, descripcion, " & _
                            "comentario, num_part, cuenta_mst, prioridad, fecha_organizacion, hora_organizacion, fecha_recepcion, hora_recepcion," & _
                            " fecha_despacho, hora_despacho, hora_apertura1, hora_apertura2, hora_cierre1, hora_cierre2, opr) " & _
                            "select fecha,hora,fecha_d,hora_d,nombre,particion,tipo,codigo,descripcion," & _
                            "comentario,num_part,cuenta_mst,prioridad, fecha, hora, fecha, hora, fecha_d, hora_d,hora_apertura1,hora_apertura2,hora_cierre1,hora_cierre2,opr" & _
                            " from t_" & cuenta_mst & "historia where cuenta_mst = '" & texto_sql(cuenta_mst) & "' and num_part = '" & texto_sql(num_part) & _
                            "' and tipo = '" & texto_sql(seleccion) & _
                            "'  and concat(fecha,' ',hora) between concat('" & desde_fecha & "',' ','" & desde_hora & "') and concat('" & hasta_fecha & "',' ','" & hasta_hora & "') order by fecha, hora, cuenta_mst, num_part asc")


        Catch ex As Exception
            ' A failed copy, for example from a missing history table or a type with no rows, is
            ' cleared without a message.
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Copies every event of one partition in the range, with no type filter and with the same
    ''' column list as db_reports2. It is used when no event type is selected in the single-client
    ''' and checked-list paths.
    ''' </summary>
    Private Sub db_reports3(ByVal cuenta_mst As String, ByVal num_part As String, _
                           ByVal DateTimePicker1 As DateTimePicker, _
                           ByVal DateTimePicker2 As DateTimePicker, _
                           ByVal DateTimePicker3 As DateTimePicker, _
                           ByVal DateTimePicker4 As DateTimePicker, _
                           ByVal checkbox2 As CheckBox, ByVal centro_costos As String, _
                           ByVal dbs_ado As ADODB.Connection)

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add clacificar varchar(255) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_organizacion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_organizacion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_recepcion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_recepcion varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_apertura1 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_despacho varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add fecha_despacho varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_apertura2 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_cierre1 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add hora_cierre2 varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try
        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            dbs_ado.Execute("alter table t_" & cuenta_mst & "historia add centro_costos varchar(25) null")
        Catch ex As Exception
            Err.Clear()
        End Try

        Try
            Dim time1 As Date = FormatDateTime("00:00:00", DateFormat.LongTime)
            ' Formats the bounds exactly as the other helpers do, so all four produce the same
            ' range for the same pickers.
            Dim desde_fecha As String = Format(DateTimePicker1.Value, "yyyy-MM-dd")
            Dim hasta_fecha As String = Format(DateTimePicker2.Value, "yyyy-MM-dd")
            Dim desde_hora As String = Format(DateTimePicker3.Value, "HH:mm:ss")
            Dim hasta_hora As String = Format(DateTimePicker4.Value, "HH:mm:ss")

            'Guardar los datos 
            dbs_ado.Execute("insert into reporte_hst(fecha, hora, fecha_d, hora_d, nombre, particion, tipo, codigo, descripcion, " & _
                            "comentario, num_part, cuenta_mst, prioridad, fecha_organizacion, hora_organizacion, fecha_recepcion, hora_recepcion," & _
                            " fecha_despacho, hora_despacho, hora_apertura1, hora_apertura2, hora_cierre1, hora_cierre2, opr) " & _
                            "select fecha,hora,fecha_d,hora_d,nombre,particion,tipo,codigo,descripcion," & _
                            "comentario,num_part,cuenta_mst,prioridad, fecha, hora, fecha, hora, fecha_d, hora_d,hora_apertura1,hora_apertura2,hora_cierre1,hora_cierre2,opr" & _
                            " from t_" & cuenta_mst & "historia where  cuenta_mst = '" & texto_sql(cuenta_mst) & "' and num_part = '" & texto_sql(num_part) & _
                            "'  and concat(fecha,' ',hora) between concat('" & desde_fecha & "',' ','" & desde_hora & "') and concat('" & hasta_fecha & "',' ','" & hasta_hora & "') order by fecha, hora, cuenta_mst, num_part asc")

        Catch ex As Exception
            ' Errors are cleared; the caller cannot tell an empty copy from a failed one.
            Err.Clear()
        End Try

    End Sub


    ''' <summary>
    ''' Shows the filled DataSet in the shared Frm_reportes window as a modal dialog. CheckBox1
    ''' picks cargar_reporte_clicl and otherwise cargar_reporte is used. When the table has no rows,
    ''' only a message in the UI language is shown.
    ''' </summary>
    Private Sub DataReport(ByVal myds As DataSet, ByVal mydt As DataTable, _
                          ByVal detalle As String, ByVal CheckBox1 As CheckBox, _
                          ByVal ComboBox1 As ComboBox)

        Try
            If mydt.Rows.Count > 0 Then
                If CheckBox1.Checked Then
                    My.Forms.Frm_reportes.cargar_reporte_clicl(myds)
                Else
                    My.Forms.Frm_reportes.cargar_reporte(myds)
                End If

                ' TopLevel is set before ShowDialog, so the form opens as its own top-level
                ' window. ShowDialog blocks until it is closed, and only then does appendText go
                ' on to final.
                My.Forms.Frm_reportes.TopLevel = True
                My.Forms.Frm_reportes.ShowDialog()

            Else
                If idioma = "English" Then
                    MsgBox("No Records Exist of Report", MsgBoxStyle.Exclamation)
                Else
                    MsgBox("No Existen Registros del Reporte", MsgBoxStyle.Exclamation)
                End If
            End If
        Catch ex As Exception
            ' Errors while loading or showing the report are cleared, so a failure simply shows no
            ' window.
            Err.Clear()
        End Try
    End Sub

End Module
End Namespace
