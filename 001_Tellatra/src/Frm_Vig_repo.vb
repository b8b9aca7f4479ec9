Imports ADODB
''' <summary>
''' Maintains the per-client, per-post schedule of guard reports (start, end, interval and company)
''' in control_reportes, on the dbs_vigilancia connection. Load fills the company and client combos,
''' resets the inputs and lists every row. Picking a client reloads its posts and narrows the list
''' to its account. Double-clicking a row copies it into the inputs and sets indice_vig, so the next
''' save updates that row instead of inserting. Every save or delete reloads the full list and
''' resets the inputs. When Frmmon.Label12 holds a number above zero, each query is limited to that
''' station.
''' </summary>
Public Class Frm_vig_repo
    ''' <summary>
    ''' Id of the row being edited. Zero means the next save inserts a new row; the double-click
    ''' handler sets it, and a finished save resets it to zero.
    ''' </summary>
    Dim indice_vig As Integer = 0
    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL literal, e.g. O'Brien becomes
    ''' O''Brien.
    ''' </summary>
    Private Function texto_sql(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function
    ''' <summary>
    ''' Saves the input row after checking, in order, that a client, a company and a post are
    ''' chosen. Each missing choice gets its own message in the current language.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            If ComboBox1.Text <> "" Then
                If ComboBox2.Text <> "" Then
                    If ComboBox3.Text <> "" Then

                        Dim reg As New Recordset
                        ' The account is the last four characters of the client entry, e.g. "Acme
                        ' Bank - 0123" gives "0123". This relies on cb_cliente building entries as
                        ' name, dash, account.
                        Dim cuenta_ab As String = Microsoft.VisualBasic.Right(ComboBox1.Text, 4)
                        ' Insert path: a client account may hold only one row per post, so a
                        ' matching cuenta_mst and puesto blocks the insert.
                        If indice_vig = 0 Then
                            reg.Open("select cuenta_mst from control_reportes where cuenta_mst = '" & texto_sql(cuenta_ab) & "' and puesto = '" & texto_sql(ComboBox3.Text) & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                            If reg.EOF Then
                                ' Times are stored as HH:mm:ss text, so only the time part of each
                                ' picker is kept. The station comes from est_num_opr, not from the
                                ' Frmmon filter.
                                dbs_vigilancia.Execute("insert into control_reportes(cuenta_mst,cliente,hora_ini,hora_fin,intervalo,empresa,estacion,puesto) values('" & texto_sql(cuenta_ab) & "','" & texto_sql(ComboBox1.Text) & "','" & Format(DateTimePicker1.Value, "HH:mm:ss") & "','" & Format(DateTimePicker2.Value, "HH:mm:ss") & "','" & Format(DateTimePicker3.Value, "HH:mm:ss") & "','" & texto_sql(ComboBox2.Text) & "','" & est_num_opr & "','" & texto_sql(ComboBox3.Text) & "')")
                            Else
                                If idioma = "English" Then
                                    MsgBox("Register already exists!!!")
                                Else
                                    MsgBox("El Registro ya Existe")
                                End If
                            End If
                        End If
                        ' Update path: only runs if the edited id still exists, and only after the
                        ' user answers Yes.
                        If indice_vig > 0 Then
                            reg.Open("select id from control_reportes where id = " & indice_vig, dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                            If Not reg.EOF Then
                                Dim respuesta As String = ""
                                If idioma = "English" Then
                                    respuesta = MsgBox("Do You Whant Upgrade Register", MsgBoxStyle.YesNo)
                                Else
                                    respuesta = MsgBox("Desea Cambiar el registro??", MsgBoxStyle.YesNo)
                                End If

                                ' MsgBox's result was stored as its numeric text, so CDbl turns it
                                ' back into a number to compare with MsgBoxResult.Yes.
                                If CDbl(respuesta) = MsgBoxResult.Yes Then
                                    dbs_vigilancia.Execute("update control_reportes set cuenta_mst = '" & texto_sql(cuenta_ab) & "', cliente = '" & texto_sql(ComboBox1.Text) & "', hora_ini = '" & Format(DateTimePicker1.Value, "HH:mm:ss") & "', hora_fin = '" & Format(DateTimePicker2.Value, "HH:mm:ss") & "', intervalo = '" & Format(DateTimePicker3.Value, "HH:mm:ss") & "', empresa = '" & texto_sql(ComboBox2.Text) & "', puesto = '" & texto_sql(ComboBox3.Text) & "' where id = " & indice_vig)
                                End If
                            End If

                        End If
                        ' One of the two branches above always opens reg, because indice_vig is
                        ' either zero or above zero here.
                        reg.Close()
                        reg = Nothing
                        carga_lv1("")
                        limpia_ctr()
                        indice_vig = 0
                    Else
                        If idioma = "English" Then
                            MsgBox(" Must Choose the Position")
                        Else
                            MsgBox("Debe Elegir un Puesto")
                        End If
                    End If
                Else
                    If idioma = "English" Then
                        MsgBox(" Must Choose the Company")
                    Else
                        MsgBox("Debe Elegir una Empresa")
                    End If
                End If
            Else
                If idioma = "English" Then
                    MsgBox("Must Choose the Client")
                Else
                    MsgBox("Debe Elegir un Cliente")
                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the inputs to the blank first entry that each cb_ loader adds, so it must run after
    ''' those loaders. Changing ComboBox1's index can fire its handler, which reloads the list.
    ''' </summary>
    Private Sub limpia_ctr()
        Try
            ComboBox1.SelectedIndex = 0
            ComboBox2.SelectedIndex = 0
            ' ComboBox3 has no items until a client has been chosen, so index 0 may not exist yet.
            If ComboBox3.Items.Count > 0 Then ComboBox3.SelectedIndex = 0
            ' Sets the pickers to midnight; only the time part matters, since saves keep HH:mm:ss.
            DateTimePicker1.Text = Format(Date.Parse("00:00:00"), "HH:mm:ss")
            DateTimePicker2.Text = Format(Date.Parse("00:00:00"), "HH:mm:ss")
            DateTimePicker3.Text = Format(Date.Parse("00:00:00"), "HH:mm:ss")
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the list from control_reportes. An empty cliente lists every account, otherwise it
    ''' filters by cuenta_mst. Either way the Frmmon station filter is added when Label12 holds a
    ''' number above zero.
    ''' </summary>
    Private Sub carga_lv1(ByVal cliente As String)
        Try
            ListView1.Items.Clear()
            Dim carga As New ADODB.Recordset
            If cliente <> "" Then
                ' Val of an empty or non-numeric label gives 0, so the station filter is left off,
                ' e.g. "3" adds "estacion = 3".
                If Val(Frmmon.Label12.Text) > 0 Then
                    carga.Open("select * from control_reportes where cuenta_mst = '" & texto_sql(cliente) & "' and estacion = " & Frmmon.Label12.Text, dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                Else
                    carga.Open("select * from control_reportes where cuenta_mst = '" & texto_sql(cliente) & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                End If
            Else
                If Val(Frmmon.Label12.Text) > 0 Then
                    carga.Open("select * from control_reportes where estacion = " & Frmmon.Label12.Text, dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                Else
                    carga.Open("select * from control_reportes", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
                End If
            End If
            While Not carga.EOF
                ' Item text is the client, and each SubItems.Add(n) adds a subitem whose text is
                ' then overwritten. This puts hora_ini at index 1 through puesto at 5 and id at 6.
                Dim lv As ListViewItem = ListView1.Items.Add(carga.Fields("cliente").Value.ToString)
                lv.SubItems.Add(1).Text = carga.Fields("hora_ini").Value.ToString
                lv.SubItems.Add(2).Text = carga.Fields("hora_fin").Value.ToString
                lv.SubItems.Add(3).Text = carga.Fields("intervalo").Value.ToString
                lv.SubItems.Add(4).Text = carga.Fields("empresa").Value.ToString
                lv.SubItems.Add(5).Text = carga.Fields("puesto").Value.ToString
                ' Index 6 holds the row id that the delete and double-click handlers read back
                ' through FocusedItem.SubItems(6).
                lv.SubItems.Add(6).Text = carga.Fields("id").Value.ToString
                carga.MoveNext()
            End While
            carga.Close()
            carga = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Frm_vig_repo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' The combos must be filled before limpia_ctr selects their blank first entries.
            cb_empresa()
            cb_cliente()
            limpia_ctr()
            carga_lv1("")
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Entries are "name - account", with a blank entry first. The save and the client handler take
    ''' the account back from the last four characters.
    ''' </summary>
    Private Sub cb_cliente()
        Try
            ComboBox1.Items.Clear()
            ComboBox1.Items.Add("")
            Dim cargacb As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                cargacb.Open("select cuenta, nombre, estacion from cliente  where estacion = " & Frmmon.Label12.Text & " order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                cargacb.Open("select cuenta, nombre from cliente order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not cargacb.EOF
                ComboBox1.Items.Add(cargacb.Fields("nombre").Value.ToString & " - " & cargacb.Fields("cuenta").Value.ToString)
                cargacb.MoveNext()
            End While
            cargacb.Close()
            cargacb = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the posts of one client, matched on puestos.cliente against the full combo text, not
    ''' the four-character account.
    ''' </summary>
    Private Sub cb_puesto(ByVal cliente As String)
        Try
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("")

            Dim cargacb As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                cargacb.Open("select puesto, estacion,cliente from puestos where estacion = " & Frmmon.Label12.Text & " and cliente = '" & texto_sql(cliente) & "'  order by puesto asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                cargacb.Open("select puesto,cliente from puestos  where cliente = '" & texto_sql(cliente) & "' order by puesto asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not cargacb.EOF
                ComboBox3.Items.Add(cargacb.Fields("puesto").Value.ToString)
                cargacb.MoveNext()
            End While
            cargacb.Close()
            cargacb = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)


        End Try
    End Sub
    ''' <summary>
    ''' Entries are "name - id", with a blank entry first; save stores the whole entry text as
    ''' empresa.
    ''' </summary>
    Private Sub cb_empresa()
        Try
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            Dim cargacb As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                cargacb.Open("select nombre_emp, estacion,id from empresa where estacion = " & Frmmon.Label12.Text & " order by nombre_emp asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            Else
                cargacb.Open("select nombre_emp,id from empresa order by nombre_emp asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)
            End If
            While Not cargacb.EOF
                ComboBox2.Items.Add(cargacb.Fields("nombre_emp").Value.ToString & " - " & cargacb.Fields("id").Value.ToString)
                cargacb.MoveNext()
            End While
            cargacb.Close()
            cargacb = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the focused row after the user confirms, then reloads the full list and resets the
    ''' inputs. With an empty list it does nothing and shows no message.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Try
            If ListView1.Items.Count > 0 Then

                If ListView1.SelectedItems.Count > 0 Then
                    Dim respuesta As String = ""
                    If idioma = "English" Then
                        respuesta = MsgBox("Do You Whant Delete Register", MsgBoxStyle.YesNo)
                    Else
                        respuesta = MsgBox("Desea Eliminar el registro??", MsgBoxStyle.YesNo)
                    End If

                    If CDbl(respuesta) = MsgBoxResult.Yes Then
                        ' The id comes from subitem 6, which carga_lv1 fills.
                        dbs_vigilancia.Execute("delete from control_reportes where id = " & ListView1.FocusedItem.SubItems(6).Text)

                        carga_lv1("")
                        limpia_ctr()
                        indice_vig = 0
                    End If
                Else
                    If idioma = "English" Then
                        MsgBox("You Must Choose a Register ")
                    Else
                        MsgBox("Debes Elegir un Registro")
                    End If
                End If
            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Loads the focused row into the inputs and arms indice_vig, so the next Guardar updates that
    ''' row.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        Try
            If ListView1.Items.Count > 0 Then

                If ListView1.SelectedItems.Count > 0 Then
                    Dim carga As New ADODB.Recordset
                    carga.Open("select * from control_reportes where id = " & ListView1.FocusedItem.SubItems(6).Text, dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockReadOnly)

                    If carga.EOF = False Then
                        indice_vig = Val(carga.Fields("id").Value.ToString)
                        ' The combos are drop-down lists, so setting Text selects the matching
                        ' entry. Setting ComboBox1 fires its handler, which reloads the posts and
                        ' filters the list to this client.
                        ComboBox1.Text = carga.Fields("cliente").Value.ToString
                        ComboBox2.Text = carga.Fields("empresa").Value.ToString
                        DateTimePicker1.Text = Format(Date.Parse(carga.Fields("hora_ini").Value.ToString), "HH:mm:ss")
                        DateTimePicker2.Text = Format(Date.Parse(carga.Fields("hora_fin").Value.ToString), "HH:mm:ss")
                        DateTimePicker3.Text = Format(Date.Parse(carga.Fields("intervalo").Value.ToString), "HH:mm:ss")
                        ' Set last because ComboBox3's items for this client exist only after the
                        ' ComboBox1 handler has run.
                        ComboBox3.Text = carga.Fields("puesto").Value.ToString
                    End If
                    carga.Close()
                    carga = Nothing


                End If
            End If
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the posts and list for the chosen client. The blank entry leaves the posts as they
    ''' were and lists all rows, since Right of "" is "".
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' Inner Try so a failure loading posts still lets the list reload below.
            Try
                If ComboBox1.Text <> "" Then
                    cb_puesto(ComboBox1.Text)
                End If
            Catch ex As Exception
                Err.Clear()
                MsgBox(ex.Message)
            End Try
            ' Filters by the four-character account, matching what the save stores in cuenta_mst.
            carga_lv1(Microsoft.VisualBasic.Right(ComboBox1.Text, 4))
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
