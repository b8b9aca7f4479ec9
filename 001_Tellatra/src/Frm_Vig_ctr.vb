Imports ADODB

''' <summary>
''' Screen that keeps the control_ingreso table in step with the controls above the list: loaders
''' fill the combo boxes and the list, a double-click copies a row into the controls, and Guardar
''' writes those controls back as a new row or over the row named by ind_vig.
''' </summary>
Public Class Frm_Vig_ctr
    ''' <summary>
    ''' Row id being edited; 0 means Guardar inserts a new row. It is set by a double-click on the
    ''' list and put back to 0 after every save that gets past validation.
    ''' </summary>
    Dim ind_vig As Integer = 0

    ''' <summary>
    ''' Doubles each single quote so a value fits inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil; every text value built into this form's SQL goes through it.
    ''' </summary>
    Private Function sql_txt(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Fills the list from control_ingreso. The cliente argument is compared with cuenta_mst, so
    ''' callers pass the account code, not the full combo text; an empty string lists every row.
    ''' </summary>
    Private Sub carga_lv1(cliente As String)
        Try
            ListView1.Items.Clear()

            Dim rec As New ADODB.Recordset
            ' The four branches cover each mix of client filter and station filter.
            If cliente <> "" Then
                ' Val reads the leading number of the label text, so an empty or non-numeric label
                ' gives 0 and no station filter, while "3" limits rows to estacion 3.
                If Val(Frmmon.Label12.Text) > 0 Then
                    rec.Open("select * from control_ingreso where cuenta_mst = '" & sql_txt(cliente) & "' and estacion = " & Val(Frmmon.Label12.Text), dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                Else
                    rec.Open("select * from control_ingreso where cuenta_mst = '" & sql_txt(cliente) & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                End If
            Else
                If Val(Frmmon.Label12.Text) > 0 Then
                    rec.Open("select * from control_ingreso where estacion = " & Val(Frmmon.Label12.Text), dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                Else
                    rec.Open("select * from control_ingreso", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                End If
            End If


            ' Builds the day text from the seven flag columns. Each day after Monday is added with
            ' a leading comma, so a row with only Tuesday and Friday set shows ",Martes,Viernes".
            While Not rec.EOF
                Dim dias_t As String = ""
                ' A null flag is treated like an unset day. A set day is one whose value prints as
                ' "True", which is the text Guardar stores.
                If Not IsDBNull(rec.Fields("lunes").Value) Then
                    If rec.Fields("lunes").Value.ToString = "True" Then

                        If idioma = "English" Then
                            dias_t = "Monday"
                        Else
                            dias_t = "Lunes"
                        End If

                    End If
                End If
                If Not IsDBNull(rec.Fields("martes").Value) Then
                    If rec.Fields("martes").Value.ToString = "True" Then
                        If idioma = "English" Then
                            dias_t = dias_t & ",Tuesday"
                        Else
                            dias_t = dias_t & ",Martes"
                        End If
                    End If
                End If
                If Not IsDBNull(rec.Fields("miercoles").Value) Then
                    If rec.Fields("miercoles").Value.ToString = "True" Then
                        If idioma = "English" Then
                            dias_t = dias_t & ",Wednesday"
                        Else
                            dias_t = dias_t & ",Miercoles"
                        End If
                    End If
                End If
                If Not IsDBNull(rec.Fields("jueves").Value) Then
                    If rec.Fields("jueves").Value.ToString = "True" Then
                        If idioma = "English" Then
                            dias_t = dias_t & ",Thursday"
                        Else
                            dias_t = dias_t & ",Jueves"
                        End If
                    End If
                End If
                If Not IsDBNull(rec.Fields("viernes").Value) Then
                    If rec.Fields("viernes").Value.ToString = "True" Then
                        If idioma = "English" Then
                            dias_t = dias_t & ",Friday"
                        Else
                            dias_t = dias_t & ",Viernes"
                        End If
                    End If
                End If
                If Not IsDBNull(rec.Fields("sabado").Value) Then
                    If rec.Fields("sabado").Value.ToString = "True" Then
                        If idioma = "English" Then
                            dias_t = dias_t & ",Saturday"
                        Else
                            dias_t = dias_t & ",Sabado"
                        End If
                    End If
                End If
                If Not IsDBNull(rec.Fields("domingo").Value) Then
                    If rec.Fields("domingo").Value.ToString = "True" Then
                        If idioma = "English" Then
                            dias_t = dias_t & ",Sunday"
                        Else
                            dias_t = dias_t & ",Domingo"
                        End If
                    End If
                End If


                ' Sub-item order follows the column headers, so the row id lands in sub-item 6,
                ' which is what the delete button and the double-click handler read back.
                Dim lv As ListViewItem = ListView1.Items.Add(rec.Fields("cliente").Value.ToString)
                lv.SubItems.Add(1).Text = rec.Fields("hora").Value.ToString
                lv.SubItems.Add(2).Text = dias_t
                lv.SubItems.Add(3).Text = rec.Fields("empresa").Value.ToString
                lv.SubItems.Add(4).Text = rec.Fields("turno").Value.ToString
                lv.SubItems.Add(5).Text = rec.Fields("puestos").Value.ToString
                lv.SubItems.Add(6).Text = rec.Fields("id").Value.ToString
                rec.MoveNext()
            End While

            rec.Close()
            rec = Nothing
        Catch ex As Exception
            ' Any error ends the load with a message, leaving the rows added before it in the list.
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the client combo from the cliente table, sorted by name and limited by station when
    ''' one is set.
    ''' </summary>
    Private Sub cb_cliente()
        Try
            ComboBox1.Items.Clear()
            ' The blank entry comes first and, since the combo is sorted, stays first, so index 0
            ' always means no client.
            ComboBox1.Items.Add("")
            Dim rec As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                rec.Open("select cuenta, nombre from cliente  where estacion = " & Val(Frmmon.Label12.Text) & " order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Else
                rec.Open("select cuenta, nombre from cliente order by nombre asc", dbs, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            End If

            While Not rec.EOF
                ' Each entry is name, " - ", account, e.g. "Acme - 1234". Guardar and the change
                ' handler rely on the account being the last four characters.
                ComboBox1.Items.Add(rec.Fields("nombre").Value.ToString & " - " & rec.Fields("cuenta").Value.ToString)
                rec.MoveNext()
            End While

            rec.Close()
            rec = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the company combo from the empresa table as "name - id", with a blank entry first as
    ''' in the client combo.
    ''' </summary>
    Private Sub cb_empresa()
        Try
            ComboBox4.Items.Clear()
            ComboBox4.Items.Add("")
            Dim rec As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                rec.Open("select nombre_emp,id from empresa where estacion = " & Val(Frmmon.Label12.Text) & " order by nombre_emp asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Else
                rec.Open("select nombre_emp,id from empresa order by nombre_emp asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            End If

            While Not rec.EOF
                ' This full text is what Guardar stores in the empresa column and what the
                ' double-click puts back.
                ComboBox4.Items.Add(rec.Fields("nombre_emp").Value.ToString & " - " & rec.Fields("id").Value.ToString)
                rec.MoveNext()
            End While

            rec.Close()
            rec = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the shifts for one client. The turnos.cliente column is matched against the full combo
    ''' text passed in, name and account together.
    ''' </summary>
    Private Sub cb_turnos(cliente As String)
        Try
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("")
            Dim rec As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                ' Turns are filtered by station as well when a station is set.
                rec.Open("select turno from turnos where estacion = " & Val(Frmmon.Label12.Text) & " and cliente = '" & sql_txt(cliente) & "' order by turno asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Else
                rec.Open("select turno from turnos where cliente = '" & sql_txt(cliente) & "' order by turno asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            End If

            While Not rec.EOF
                ComboBox2.Items.Add(rec.Fields("turno").Value.ToString)
                rec.MoveNext()
            End While

            rec.Close()
            rec = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists posts from the puestos table, filtered by station only, with the blank entry first.
    ''' </summary>
    Private Sub cb_puestos(cliene As String)
        Try
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add("")
            Dim rec As New ADODB.Recordset
            If Val(Frmmon.Label12.Text) > 0 Then
                rec.Open("select puesto from puestos where estacion = " & Val(Frmmon.Label12.Text) & " order by puesto asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Else
                rec.Open("select puesto from puestos order by puesto asc", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            End If

            While Not rec.EOF
                ComboBox3.Items.Add(rec.Fields("puesto").Value.ToString)
                rec.MoveNext()
            End While

            rec.Close()
            rec = Nothing
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the editor to an empty state: current time, blank combos, no days. Index 0 is the
    ''' blank entry every loader adds, so each combo must already hold at least that item. An empty
    ''' combo throws here, and the error is dropped.
    ''' </summary>
    Private Sub limpia_ctr()
        Try
            DateTimePicker1.Text = Format(Now.ToUniversalTime.ToLocalTime, "HH:mm:ss")
            ' Moving the client combo to its blank entry raises its change event, which lists
            ' every row again.
            ComboBox1.SelectedIndex = 0
            ComboBox2.SelectedIndex = 0
            ComboBox3.SelectedIndex = 0
            ComboBox4.SelectedIndex = 0
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox7.Checked = False

        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the editor. Client, shift, post and company must all be chosen, checked in that order,
    ''' and only the first missing one is reported. With ind_vig 0 a new row is inserted. Otherwise
    ''' the row with that id is overwritten after the user confirms.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            If ComboBox1.Text <> "" Then
                If ComboBox2.Text <> "" Then
                    If ComboBox3.Text <> "" Then
                        If ComboBox4.Text <> "" Then
                            Dim rec As New ADODB.Recordset
                            ' Account code taken from the end of the client text, e.g. "Acme -
                            ' 1234" gives "1234".
                            Dim cta_mst As String = Microsoft.VisualBasic.Right(ComboBox1.Text, 4)
                            ' Only the time of day is kept, as HH:mm:ss text; the same format is
                            ' used for the duplicate check and for storage.
                            Dim hra As String = Format(DateTimePicker1.Value, "HH:mm:ss")
                            If (ind_vig = 0) Then
                                rec = New ADODB.Recordset
                                ' A row counts as a duplicate when account, shift, post and time
                                ' all match. The days and the company are not part of this key.
                                rec.Open("select cuenta_mst,puestos,turno,hora from control_ingreso where cuenta_mst = '" & sql_txt(cta_mst) & "' and turno = '" & sql_txt(ComboBox2.Text) & "' and puestos = '" & sql_txt(ComboBox3.Text) & "' and hora = '" & sql_txt(hra) & "'", dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                If Not rec.EOF Then
                                    If idioma = "English" Then
                                        MsgBox("The Register Already Exists")
                                    Else
                                        MsgBox("El Registro ya Existe")
                                    End If

                                    rec.Close()
                                    rec = Nothing
                                    Exit Sub
                                Else
                                    ' The day flags are written as the Boolean text True or False,
                                    ' which the list loader and the double-click read back. The
                                    ' station comes from est_num_opr rather than the label used to
                                    ' filter the lists.
                                    dbs_vigilancia.Execute("insert into control_ingreso (hora, cuenta_mst, cliente, turno, puestos, lunes, martes, miercoles, jueves, viernes, sabado, domingo, empresa, estacion)values('" & sql_txt(hra) & "','" & sql_txt(cta_mst) & "','" & sql_txt(ComboBox1.Text) & "','" & sql_txt(ComboBox2.Text) & "','" & sql_txt(ComboBox3.Text) & "','" & CheckBox1.Checked & "','" & CheckBox2.Checked & "','" & CheckBox3.Checked & "','" & CheckBox4.Checked & "','" & CheckBox5.Checked & "','" & CheckBox6.Checked & "','" & CheckBox7.Checked & "','" & sql_txt(ComboBox4.Text) & "','" & sql_txt(CStr(est_num_opr)) & "')")
                                End If

                                rec.Close()
                                rec = Nothing
                            End If

                            ' The update path runs only if the row id still exists; a row deleted
                            ' meanwhile is skipped without a message.
                            If (ind_vig > 0) Then
                                rec = New ADODB.Recordset
                                rec.Open("select id from control_ingreso where id = " & ind_vig, dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                                If Not rec.EOF Then
                                    Dim mensaje As String = ""
                                    If idioma = "English" Then
                                        mensaje = MsgBox("Do You Whant Upgrade Register", vbYesNo)
                                    Else
                                        mensaje = MsgBox("Desea Cambiar el registro??", vbYesNo)
                                    End If

                                    ' Any answer but Yes leaves the row as it was, yet the editor
                                    ' is still cleared below.
                                    If mensaje = vbYes Then
                                        ' The update leaves estacion unchanged and rewrites every
                                        ' other edited column.
                                        dbs_vigilancia.Execute("update control_ingreso set hora = '" & sql_txt(hra) & "',cuenta_mst = '" & sql_txt(cta_mst) & "', cliente = '" & sql_txt(ComboBox1.Text) & "',turno = '" & sql_txt(ComboBox2.Text) & "', puestos = '" & sql_txt(ComboBox3.Text) & "', lunes =  '" & CheckBox1.Checked & "', martes = '" & CheckBox2.Checked & "', miercoles = '" & CheckBox3.Checked & "', jueves = '" & CheckBox4.Checked & "', viernes = '" & CheckBox5.Checked & "', sabado = '" & CheckBox6.Checked & "', domingo = '" & CheckBox7.Checked & "',empresa = '" & sql_txt(ComboBox4.Text) & "' where id = " & ind_vig)
                                    End If
                                End If

                                rec.Close()
                                rec = Nothing
                            End If

                            ' Resets to insert mode and shows the full list whether or not
                            ' anything was written.
                            ind_vig = 0
                            carga_lv1("")
                            limpia_ctr()
                        Else
                            If idioma = "English" Then
                                MsgBox("Select Company ")
                            Else
                                MsgBox("Seleccione la Empresa")
                            End If

                        End If


                    Else
                        If idioma = "English" Then
                            MsgBox("Select Number of Seats ")
                        Else
                            MsgBox("Seleccione el Numero de Puestos")
                        End If

                    End If

                Else
                    If idioma = "English" Then
                        MsgBox("Select Turn ")
                    Else
                        MsgBox("Seleccione Turno")
                    End If

                End If
            Else
                If idioma = "English" Then
                    MsgBox("Select Client ")
                Else
                    MsgBox("Seleccione Cliente")
                End If

            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the focused list row after a yes/no prompt, using the id held in its sub-item 6,
    ''' then reloads the full list. Nothing happens when the list is empty.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    Dim mensaje As String = ""
                    If idioma = "English" Then
                        mensaje = MsgBox("Do You Whant Delete Register", vbYesNo)
                    Else
                        mensaje = MsgBox("Desea Eliminar el registro??", vbYesNo)
                    End If
                    If mensaje = vbYes Then
                        ' Val turns an empty or bad id into 0, so the delete then matches no row.
                        dbs_vigilancia.Execute("delete from control_ingreso where id = " & Val(ListView1.FocusedItem.SubItems(6).Text))
                        carga_lv1("")
                        ind_vig = 0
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

    ''' <summary>
    ''' Fills the client and company combos, then gives the shift and post combos only their blank
    ''' entry. limpia_ctr needs that entry to set index 0 before any client is chosen.
    ''' </summary>
    Private Sub Frm_Vig_ctr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            cb_cliente()
            cb_empresa()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox2.Items.Add("")
            ComboBox3.Items.Add("")
            limpia_ctr()
            ' Loads the full list explicitly at the end of start-up.
            carga_lv1("")
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the focused row into the editor and sets ind_vig, so the next Guardar updates that
    ''' row instead of adding one.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Try
            If ListView1.Items.Count > 0 Then
                If ListView1.SelectedItems.Count > 0 Then
                    Dim rec As New ADODB.Recordset
                    rec.Open("select * from control_ingreso where id = " & Val(ListView1.FocusedItem.SubItems(6).Text), dbs_vigilancia, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rec.EOF Then
                        ' Reading the id from the database row, not the list text, makes ind_vig 0
                        ' again only when the row is gone.
                        ind_vig = CInt(Val(rec.Fields("id").Value.ToString))
                        ' The stored HH:mm:ss text is parsed as a date with today's date and shown
                        ' as a time.
                        DateTimePicker1.Text = Format(Date.Parse(rec.Fields("hora").Value.ToString).ToUniversalTime.ToLocalTime, "HH:mm:ss")
                        ' Setting the client first raises its change event, which refills the
                        ' shift and post combos and narrows the list to this client's account.
                        ' Only then can the shift and post values below find a matching entry.
                        ComboBox1.Text = rec.Fields("cliente").Value.ToString
                        ComboBox2.Text = rec.Fields("turno").Value.ToString
                        ComboBox3.Text = rec.Fields("puestos").Value.ToString
                        ' CBool reads the stored True or False text; a null or other value throws,
                        ' and the error is reported after the fields already set.
                        CheckBox1.Checked = CBool(rec.Fields("lunes").Value.ToString)
                        CheckBox2.Checked = CBool(rec.Fields("martes").Value.ToString)
                        CheckBox3.Checked = CBool(rec.Fields("miercoles").Value.ToString)
                        CheckBox4.Checked = CBool(rec.Fields("jueves").Value.ToString)
                        CheckBox5.Checked = CBool(rec.Fields("viernes").Value.ToString)
                        CheckBox6.Checked = CBool(rec.Fields("sabado").Value.ToString)
                        CheckBox7.Checked = CBool(rec.Fields("domingo").Value.ToString)
                        ComboBox4.Text = rec.Fields("empresa").Value.ToString
                    End If
                    rec.Close()
                    rec = Nothing
                End If
            End If

        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a client is picked: reloads posts and shifts for it, then narrows the list to its
    ''' account code.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' Failures in the combo loads are reported here, so the list still reloads afterwards.
            Try
                If ComboBox1.Text <> "" Then
                    cb_puestos(ComboBox1.Text)
                    cb_turnos(ComboBox1.Text)
                End If
            Catch ex As Exception
                Err.Clear()
                MsgBox(ex.Message)
            End Try
            ' For the blank entry Right gives an empty string, so the list shows every row again.
            carga_lv1(Microsoft.VisualBasic.Right(ComboBox1.Text, 4))
        Catch ex As Exception
            Err.Clear()
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
